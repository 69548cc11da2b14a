// Remplaçant de DevComponents.DotNetBar BubbleBar / BubbleBarTab / BubbleButton et de
// DevComponents.DotNetBar.Controls.ReflectionImage (DotNetBar non servi) : la barre dessine les boutons
// visibles de son onglet choisi ; un clic sur un bouton (souris ou PerformClick) lève son Click puis le
// ButtonClick de la barre. ReflectionImage montre son image. Les membres de style gardent leur valeur.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    #region "Enumérations"
    public enum eBubbleButtonAlignment { Top, Bottom }
    public enum eTabItemColor { Default, Blue, Yellow, Green, Red, Purple, Cyan, Orange, Magenta, BlueMist, PurpleMist, Tan, Lemon, Apple, Teal, Silver }
    public enum eStyleTextAlignment { Near, Center, Far }
    public enum eEventSource { Mouse, Keyboard, Code }
    #endregion

    #region "Evénement de clic"
    public class ClickEventArgs : EventArgs
    {
        public ClickEventArgs(string name, MouseEventArgs e, eEventSource source)
        {
            Name = name;
            MouseEventArgs = e;
            EventSource = source;
        }
        public string Name { get; }
        public MouseEventArgs MouseEventArgs { get; }
        public eEventSource EventSource { get; }
    }

    public delegate void ClickEventHandler(object sender, ClickEventArgs e);
    #endregion

    #region "Couleurs d'onglet (style)"
    public class TabColors
    {
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color BorderColor { get; set; }
        public Color LightBorderColor { get; set; }
        public Color DarkBorderColor { get; set; }
        public Color TextColor { get; set; }
    }
    #endregion

    #region "BubbleButton"
    /// <summary>Bouton de la barre : un clic lève son Click puis le ButtonClick de la barre.</summary>
    public class BubbleButton : Component
    {
        private bool m_bln_Visible = true;
        private Image m_Image;

        public event ClickEventHandler Click;

        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public string TooltipText { get; set; } = "";
        public Image ImageLarge { get; set; }
        public bool Enabled { get; set; } = true;
        public BubbleBarTab Parent { get; internal set; }
        internal Rectangle Bounds { get; set; }

        public Image Image
        {
            get { return m_Image; }
            set { m_Image = value; Redessiner(); }
        }

        public bool Visible
        {
            get { return m_bln_Visible; }
            set { m_bln_Visible = value; Redessiner(); }
        }

        private void Redessiner()
        {
            Parent?.Parent?.Invalidate();
        }

        /// <summary>Clic par programme : comme un clic de souris sur un bouton visible et actif.</summary>
        public void PerformClick()
        {
            Cliquer(null, eEventSource.Code);
        }

        internal void Cliquer(MouseEventArgs e, eEventSource source)
        {
            if (!m_bln_Visible || !Enabled) return;
            ClickEventArgs args = new ClickEventArgs(Name, e, source);
            Click?.Invoke(this, args);
            Parent?.Parent?.LeverButtonClick(this, args);
        }
    }

    public class BubbleButtonCollection : Collection<BubbleButton>
    {
        private readonly BubbleBarTab m_Onglet;
        internal BubbleButtonCollection(BubbleBarTab onglet) { m_Onglet = onglet; }

        public void AddRange(BubbleButton[] buttons) { foreach (BubbleButton b in buttons) Add(b); }

        protected override void InsertItem(int index, BubbleButton item)
        {
            base.InsertItem(index, item);
            item.Parent = m_Onglet;
            m_Onglet.Parent?.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            this[index].Parent = null;
            base.RemoveItem(index);
            m_Onglet.Parent?.Invalidate();
        }
    }
    #endregion

    #region "BubbleBarTab"
    /// <summary>Onglet de la barre : porte ses boutons.</summary>
    public class BubbleBarTab : Component
    {
        public BubbleBarTab() { Buttons = new BubbleButtonCollection(this); }
        public BubbleBarTab(IContainer container) : this() { container?.Add(this); }

        public BubbleButtonCollection Buttons { get; }
        public BubbleBar Parent { get; internal set; }
        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color DarkBorderColor { get; set; }
        public Color LightBorderColor { get; set; }
        public Color TextColor { get; set; }
        public eTabItemColor PredefinedColor { get; set; }
    }

    public class BubbleBarTabCollection : Collection<BubbleBarTab>
    {
        private readonly BubbleBar m_Barre;
        internal BubbleBarTabCollection(BubbleBar barre) { m_Barre = barre; }

        protected override void InsertItem(int index, BubbleBarTab item)
        {
            base.InsertItem(index, item);
            item.Parent = m_Barre;
            if (m_Barre.SelectedTab == null) m_Barre.SelectedTab = item;
            m_Barre.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            this[index].Parent = null;
            base.RemoveItem(index);
            m_Barre.Invalidate();
        }
    }
    #endregion

    #region "BubbleBar"
    /// <summary>Barre de boutons : dessine les boutons visibles de l'onglet choisi et lève ButtonClick au clic.</summary>
    public class BubbleBar : Control, ISupportInitialize
    {
        private const int ECART = 4;
        private BubbleBarTab m_SelectedTab;
        private readonly ToolTip m_ToolTip = new ToolTip();
        private BubbleButton m_BoutonSurvole;

        public BubbleBar()
        {
            Tabs = new BubbleBarTabCollection(this);
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
        }

        public event ClickEventHandler ButtonClick;

        public BubbleBarTabCollection Tabs { get; }
        public eBubbleButtonAlignment Alignment { get; set; } = eBubbleButtonAlignment.Bottom;
        public bool AntiAlias { get; set; }
        public ElementStyle ButtonBackAreaStyle { get; } = new ElementStyle();
        public Size ImageSizeLarge { get; set; } = new Size(48, 48);
        public Size ImageSizeNormal { get; set; } = new Size(24, 24);
        public TabColors MouseOverTabColors { get; } = new TabColors();
        public TabColors SelectedTabColors { get; } = new TabColors();
        /// <summary>
        /// TabsVisible only keeps its value and no tab strip is ever drawn: the bar shows just the
        /// selected tab's visible buttons, unlike DotNetBar, whose BubbleBar draws its tabs when
        /// this is true.
        /// </summary>
        public bool TabsVisible { get; set; } = true;

        public BubbleBarTab SelectedTab
        {
            get { return m_SelectedTab; }
            set { m_SelectedTab = value; Invalidate(); }
        }

        internal void LeverButtonClick(BubbleButton bouton, ClickEventArgs e)
        {
            OnButtonClick(bouton, e);
        }

        protected virtual void OnButtonClick(object sender, ClickEventArgs e)
        {
            ButtonClick?.Invoke(sender, e);
        }

        /// <summary>Place les boutons visibles de l'onglet choisi, centrés, en haut ou en bas selon Alignment.</summary>
        private List<BubbleButton> Disposer()
        {
            List<BubbleButton> lst = new List<BubbleButton>();
            if (m_SelectedTab == null) return lst;
            foreach (BubbleButton b in m_SelectedTab.Buttons) if (b.Visible) lst.Add(b);
            if (lst.Count == 0) return lst;
            int intHaut = Math.Max(1, Math.Min(ImageSizeNormal.Height, ClientSize.Height - ButtonBackAreaStyle.PaddingTop - ButtonBackAreaStyle.PaddingBottom));
            int intLarge = Math.Max(1, Math.Min(ImageSizeNormal.Width, (ClientSize.Width - ECART * (lst.Count - 1)) / lst.Count));
            int intTaille = Math.Min(intHaut, intLarge);
            int x = (ClientSize.Width - (intTaille * lst.Count + ECART * (lst.Count - 1))) / 2;
            int y = Alignment == eBubbleButtonAlignment.Bottom
                ? ClientSize.Height - intTaille - ButtonBackAreaStyle.PaddingBottom
                : ButtonBackAreaStyle.PaddingTop;
            foreach (BubbleButton b in lst)
            {
                b.Bounds = new Rectangle(x, y, intTaille, intTaille);
                x += intTaille + ECART;
            }
            return lst;
        }

        private BubbleButton BoutonEn(Point pt)
        {
            foreach (BubbleButton b in Disposer()) if (b.Bounds.Contains(pt)) return b;
            return null;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (BubbleButton b in Disposer())
            {
                // The hovered button only swaps in ImageLarge inside its usual square, sized from
                // ImageSizeNormal, and ImageSizeLarge is never read, unlike DotNetBar, whose
                // BubbleBar magnifies the button under the mouse.
                Image img = b == m_BoutonSurvole && b.ImageLarge != null ? b.ImageLarge : b.Image;
                if (img != null) e.Graphics.DrawImage(img, b.Bounds);
                else e.Graphics.DrawRectangle(SystemPens.ControlDark, b.Bounds);
            }
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            BubbleButton b = BoutonEn(e.Location);
            if (b == m_BoutonSurvole) return;
            m_BoutonSurvole = b;
            m_ToolTip.SetToolTip(this, b == null ? "" : b.TooltipText);
            Cursor = b == null ? Cursors.Default : Cursors.Hand;
            Invalidate();
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            m_BoutonSurvole = null;
            Invalidate();
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (e.Button != MouseButtons.Left) return;
            BubbleButton b = BoutonEn(e.Location);
            if (b != null) b.Cliquer(e, eEventSource.Mouse);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) m_ToolTip.Dispose();
            base.Dispose(disposing);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
    #endregion
}

namespace DevComponents.DotNetBar.Controls
{
    /// <summary>Image avec reflet : montre son image (ajustée à la place du contrôle).</summary>
    public class ReflectionImage : Control
    {
        private Image m_Image;

        public ReflectionImage()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
        }

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();

        public Image Image
        {
            get { return m_Image; }
            set { m_Image = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (m_Image == null || m_Image.Width == 0 || m_Image.Height == 0) return;
            float fltEchelle = Math.Min((float)ClientSize.Width / m_Image.Width, (float)ClientSize.Height / m_Image.Height);
            int intLarge = (int)(m_Image.Width * fltEchelle);
            int intHaut = (int)(m_Image.Height * fltEchelle);
            // The image is fitted to the control and drawn from the top with nothing below it,
            // unlike DotNetBar, whose ReflectionImage also paints a mirrored, fading copy of the
            // image under it.
            e.Graphics.DrawImage(m_Image, new Rectangle((ClientSize.Width - intLarge) / 2, 0, intLarge, intHaut));
        }
    }
}
