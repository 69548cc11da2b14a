// Remplaçant de DevComponents.DotNetBar (DotNetBar non servi) : ItemPanel montre ses éléments comme des
// boutons Windows Forms qui lèvent Click ; SuperTooltip tient les infobulles de chaque élément et les montre.
// Les membres de style ne font que garder leur valeur.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    #region "Enumérations"
    public enum eTooltipColor { Default, Blue, Yellow, Green, Red, Magenta, BlueMist, Lemon, Apple, Silver, Gray, Office2003, System }
    public enum eButtonStyle { Default, TextOnlyAlways, ImageAndText }
    public enum eCornerType { Inherit, Square, Rounded, Diagonal }
    public enum eDotNetBarStyle { OfficeXP, Office2000, Office2003, VS2005, Office2007, Windows7, Office2010, Metro, StyleManagerControlled }
    public enum eOrientation { Horizontal, Vertical }
    public enum eImagePosition { Left, Right, Top, Bottom }
    public enum eButtonColor { Default, Blue, Orange, OrangeWithBackground, BlueWithBackground, Flat, Office2007WithBackground, BlueOrb, MagentaWithBackground }
    #endregion

    #region "Style"
    /// <summary>Style d'arrière-plan : ne fait que garder ses valeurs.</summary>
    public class ElementStyle
    {
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color BorderColor { get; set; }
        public Color BorderColor2 { get; set; }
        public Color BorderTopColor { get; set; }
        public Color TextColor { get; set; }
        public string Class { get; set; } = "";
        public eCornerType CornerType { get; set; }
        public eStyleTextAlignment TextAlignment { get; set; }
        public int PaddingTop { get; set; }
        public int PaddingBottom { get; set; }
        public int PaddingLeft { get; set; }
        public int PaddingRight { get; set; }
    }
    #endregion

    #region "Eléments"
    /// <summary>Elément de base : texte, visibilité, état et événement Click.</summary>
    public class BaseItem : Component
    {
        private string m_str_Text = "";
        private bool m_bln_Visible = true;
        private bool m_bln_Enabled = true;

        /// <summary>Levé quand une propriété montrée change (le conteneur se redessine).</summary>
        internal event EventHandler ApparenceChangee;

        public event EventHandler Click;

        /// <summary>Contrôle qui montre l'élément (posé par ItemPanel).</summary>
        internal Control ControleHote { get; set; }

        public string Name { get; set; }
        public object Tag { get; set; }
        public string Tooltip { get; set; }
        /// <summary>
        /// SubItems are kept but never shown, because ItemPanel turns only its top-level items into
        /// buttons, while in DotNetBar a ButtonItem with sub items opens them in a popup.
        /// </summary>
        public SubItemsCollection SubItems { get; } = new SubItemsCollection();

        public virtual string Text
        {
            get { return m_str_Text; }
            set { m_str_Text = value ?? ""; Changer(); }
        }
        public virtual bool Visible
        {
            get { return m_bln_Visible; }
            set { m_bln_Visible = value; Changer(); }
        }
        public virtual bool Enabled
        {
            get { return m_bln_Enabled; }
            set { m_bln_Enabled = value; Changer(); }
        }

        protected void Changer() { ApparenceChangee?.Invoke(this, EventArgs.Empty); }

        /// <summary>Lève Click si l'élément est actif.</summary>
        public virtual void RaiseClick()
        {
            if (m_bln_Enabled) OnClick(EventArgs.Empty);
        }
        protected virtual void OnClick(EventArgs e) { Click?.Invoke(this, e); }
    }

    public class ButtonItem : BaseItem
    {
        private Image m_Image;

        public ButtonItem() { }
        public ButtonItem(string sName) { Name = sName; }
        public ButtonItem(string sName, string ItemText) { Name = sName; Text = ItemText; }

        public eButtonStyle ButtonStyle { get; set; }
        public eImagePosition ImagePosition { get; set; }
        public eButtonColor ColorTable { get; set; }
        public Image Image
        {
            get { return m_Image; }
            set { m_Image = value; Changer(); }
        }
        public void PerformClick() { RaiseClick(); }
    }

    public class SubItemsCollection : List<BaseItem>
    {
        internal event EventHandler Modifiee;
        public new void Add(BaseItem item) { base.Add(item); Modifiee?.Invoke(this, EventArgs.Empty); }
        public void AddRange(BaseItem[] items) { base.AddRange(items); Modifiee?.Invoke(this, EventArgs.Empty); }
        public new void Remove(BaseItem item) { base.Remove(item); Modifiee?.Invoke(this, EventArgs.Empty); }
        public new void Clear() { base.Clear(); Modifiee?.Invoke(this, EventArgs.Empty); }
        public BaseItem this[string name] { get { return Find(i => i.Name == name); } }
    }
    #endregion

    #region "ItemPanel"
    /// <summary>Panneau d'éléments : chaque élément visible est montré par un bouton qui lève son Click.</summary>
    public class ItemPanel : FlowLayoutPanel
    {
        private readonly SubItemsCollection m_Items = new SubItemsCollection();
        private readonly Dictionary<BaseItem, Button> m_dicBoutons = new Dictionary<BaseItem, Button>();
        private eOrientation m_Orientation = eOrientation.Horizontal;

        public ItemPanel()
        {
            m_Items.Modifiee += (s, e) => Reconstruire();
        }

        public SubItemsCollection Items { get { return m_Items; } }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public bool ContainerControlProcessDialogKey { get; set; }
        public bool FitButtonsToContainerWidth { get; set; }
        public int ItemSpacing { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public eOrientation LayoutOrientation
        {
            get { return m_Orientation; }
            set
            {
                m_Orientation = value;
                FlowDirection = value == eOrientation.Vertical ? FlowDirection.TopDown : FlowDirection.LeftToRight;
                WrapContents = value != eOrientation.Vertical;
            }
        }

        /// <summary>Le bouton qui montre l'élément (Nothing s'il n'est pas dans ce panneau).</summary>
        public Control GetItemControl(BaseItem item)
        {
            Button btn;
            return m_dicBoutons.TryGetValue(item, out btn) ? btn : null;
        }

        private void Reconstruire()
        {
            foreach (Button btn in m_dicBoutons.Values) { Controls.Remove(btn); btn.Dispose(); }
            m_dicBoutons.Clear();
            foreach (BaseItem item in m_Items)
            {
                BaseItem element = item;
                // Each item becomes a flat Windows Forms Button, so items are real child controls
                // here, unlike DotNetBar, where items are components painted by their container.
                Button btn = new Button();
                btn.FlatStyle = FlatStyle.Flat;
                btn.FlatAppearance.BorderSize = 0;
                btn.TextAlign = ContentAlignment.MiddleLeft;
                // The image always comes before the text whatever ImagePosition, ButtonStyle or
                // ColorTable hold, since those only keep their value, whereas DotNetBar lays out
                // and colours the item from them.
                btn.TextImageRelation = TextImageRelation.ImageBeforeText;
                btn.ImageAlign = ContentAlignment.MiddleLeft;
                btn.Margin = new Padding(0, 0, 0, ItemSpacing);
                btn.Click += (s, e) => element.RaiseClick();
                element.ApparenceChangee += (s, e) => Appliquer(element, btn);
                m_dicBoutons[element] = btn;
                Appliquer(element, btn);
                element.ControleHote = btn;
                Controls.Add(btn);
            }
        }

        private void Appliquer(BaseItem item, Button btn)
        {
            // Le texte DotNetBar porte un balisage (<div>, <font>) : on montre le texte sans balises.
            btn.Text = Regex.Replace(item.Text, "<[^>]+>", "");
            btn.Visible = item.Visible;
            btn.Enabled = item.Enabled;
            ButtonItem bi = item as ButtonItem;
            if (bi != null) btn.Image = bi.Image;
            int intLargeur = ClientSize.Width - Padding.Horizontal - btn.Margin.Horizontal;
            int intLargeurTexte = Math.Max(intLargeur, 100) - (btn.Image != null ? btn.Image.Width : 0) - 16;
            int intHauteurTexte = TextRenderer.MeasureText(btn.Text, btn.Font, new Size(Math.Max(intLargeurTexte, 10), 0), TextFormatFlags.WordBreak).Height + 10;
            btn.Size = new Size(Math.Max(intLargeur, 100), Math.Max(intHauteurTexte, btn.Image != null ? btn.Image.Height + 8 : 40));
        }

        protected override void OnResize(EventArgs eventargs)
        {
            base.OnResize(eventargs);
            foreach (KeyValuePair<BaseItem, Button> kv in m_dicBoutons) Appliquer(kv.Key, kv.Value);
        }
    }
    #endregion

    #region "SuperTooltip"
    public class SuperTooltipInfo
    {
        public SuperTooltipInfo() { }
        public SuperTooltipInfo(string headerText, string footerText, string bodyText, Image bodyImage, Image footerImage, eTooltipColor color)
        {
            HeaderText = headerText; FooterText = footerText; BodyText = bodyText;
            BodyImage = bodyImage; FooterImage = footerImage; Color = color;
        }
        public SuperTooltipInfo(string headerText, string footerText, string bodyText, Image bodyImage, Image footerImage, eTooltipColor color, bool headerVisible, bool footerVisible, Size customSize)
            : this(headerText, footerText, bodyText, bodyImage, footerImage, color)
        { HeaderVisible = headerVisible; FooterVisible = footerVisible; CustomSize = customSize; }

        public string HeaderText { get; set; }
        public string FooterText { get; set; }
        public string BodyText { get; set; }
        public Image BodyImage { get; set; }
        public Image FooterImage { get; set; }
        public eTooltipColor Color { get; set; }
        public bool HeaderVisible { get; set; } = true;
        public bool FooterVisible { get; set; } = true;
        public Size CustomSize { get; set; }
    }

    /// <summary>Infobulles riches : une SuperTooltipInfo par élément ou contrôle, montrée par une ToolTip Windows Forms.</summary>
    public class SuperTooltip : Component
    {
        private readonly Dictionary<object, SuperTooltipInfo> m_dicInfos = new Dictionary<object, SuperTooltipInfo>();
        private readonly ToolTip m_ToolTip = new ToolTip();

        public SuperTooltip() { }
        public SuperTooltip(IContainer container) : this() { container?.Add(this); }

        public Font DefaultFont { get; set; }
        public int DelayTooltipHideDuration { get; set; }
        public Size MinimumTooltipSize { get; set; }
        public bool PositionBelowControl { get; set; } = true;
        /// <summary>
        /// TooltipDuration, DelayTooltipHideDuration, PositionBelowControl and MinimumTooltipSize
        /// only keep their value, and the ToolTip used keeps its own timing, place and size,
        /// whereas DotNetBar's SuperTooltip applies them.
        /// </summary>
        public int TooltipDuration { get; set; }
        public bool CheckTooltipPosition { get; set; } = true;

        public void SetSuperTooltip(object item, SuperTooltipInfo info)
        {
            if (info == null) m_dicInfos.Remove(item); else m_dicInfos[item] = info;
            // Un élément d'ItemPanel est montré par son bouton : l'infobulle y est posée.
            Control ctl = item is BaseItem ? ((BaseItem)item).ControleHote : item as Control;
            if (ctl != null) Montrer(ctl, info);
        }

        public SuperTooltipInfo GetSuperTooltip(object item)
        {
            SuperTooltipInfo info;
            return m_dicInfos.TryGetValue(item, out info) ? info : null;
        }

        private void Montrer(Control ctl, SuperTooltipInfo info)
        {
            // Only the header and body are shown, as plain text on two lines, while footer,
            // images, colour and CustomSize are dropped and HeaderVisible is not checked, unlike
            // DotNetBar, which draws all of these in its own rich tooltip window.
            m_ToolTip.SetToolTip(ctl, info == null ? null : (info.HeaderText + Environment.NewLine + info.BodyText).Trim());
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) m_ToolTip.Dispose();
            base.Dispose(disposing);
        }
    }
    #endregion
}
