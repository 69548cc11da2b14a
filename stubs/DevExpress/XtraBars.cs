// Remplaçant de DevExpress.XtraBars / XtraBars.Ribbon (ruban, éléments de barre, barre d'état, menu surgissant ;
// DevExpress non servi) : le ruban est une barre d'outils Windows Forms qui montre les éléments des groupes visibles,
// la barre d'état une StatusStrip ; un clic sur un élément lève ItemClick, un double-clic ItemDoubleClick.
// Les membres de style (images, peinture, options d'affichage) ne font que garder leur valeur.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraBars
{
    /// <summary>
    /// Ribbon groups, pages and link collections raise internal change events that climb up to
    /// RibbonControl. It then rebuilds its ToolStrip from the links of each visible group of each
    /// page, then from the page-header links, and then has its status bar rebuild. Between
    /// BeginInit and EndInit no rebuild happens. Views come from BarItem.CreerVue, and each BarItem
    /// pushes later caption, enabled and visibility changes onto the views it still tracks.
    /// </summary>
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarItemLinkAlignment { Default, Left, Right }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    public enum BarButtonStyle { Default, Check, DropDown, CheckDropDown }
    public enum MenuDrawMode { Default, LargeImagesText, SmallImagesText, LargeImagesTextDescription }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; private set; }
        public BarItemLink Link { get; private set; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class BarItemImageOptions
    {
        public Image Image { get; set; }
        public Image LargeImage { get; set; }
        public int ImageIndex { get; set; } = -1;
        public int LargeImageIndex { get; set; } = -1;
    }

    /// <summary>Elément de barre : ses vues (boutons de la barre d'outils ou de la barre d'état) suivent ses propriétés.</summary>
    public class BarItem : Component
    {
        private string m_str_Caption = "";
        private bool m_bln_Enabled = true;
        private BarItemVisibility m_Visibility = BarItemVisibility.Always;
        private readonly List<ToolStripItem> m_Vues = new List<ToolStripItem>();

        public string Name { get; set; }
        public int Id { get; set; }
        public string Description { get; set; }
        public object Tag { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public BarItemImageOptions ImageOptions { get; } = new BarItemImageOptions();
        public int LargeImageIndex { get { return ImageOptions.LargeImageIndex; } set { ImageOptions.LargeImageIndex = value; } }
        public BarItemLinkAlignment Alignment { get; set; }
        public BarItemPaintStyle PaintStyle { get; set; }

        public string Caption { get { return m_str_Caption; } set { m_str_Caption = value ?? ""; MettreAJourVues(); } }
        public bool Enabled { get { return m_bln_Enabled; } set { m_bln_Enabled = value; MettreAJourVues(); } }
        public BarItemVisibility Visibility { get { return m_Visibility; } set { m_Visibility = value; MettreAJourVues(); } }

        public event ItemClickEventHandler ItemClick;
        public event ItemClickEventHandler ItemDoubleClick;

        /// <summary>Clic sur l'élément : lève ItemClick s'il est actif.</summary>
        public void PerformClick()
        {
            if (m_bln_Enabled) ItemClick?.Invoke(this, new ItemClickEventArgs(this, null));
        }

        /// <summary>Double-clic sur l'élément : lève ItemDoubleClick s'il est actif.</summary>
        public void PerformDoubleClick()
        {
            if (m_bln_Enabled) ItemDoubleClick?.Invoke(this, new ItemClickEventArgs(this, null));
        }

        /// <summary>Nouvelle vue de l'élément dans une barre.</summary>
        internal ToolStripItem CreerVue(bool bln_Etat)
        {
            ToolStripItem vue = bln_Etat ? (ToolStripItem)new ToolStripStatusLabel() : new ToolStripButton();
            vue.Click += (s, e) => PerformClick();
            vue.DoubleClickEnabled = true;
            vue.DoubleClick += (s, e) => PerformDoubleClick();
            if (Alignment == BarItemLinkAlignment.Right) vue.Alignment = ToolStripItemAlignment.Right;
            m_Vues.Add(vue);
            MettreAJourVue(vue);
            return vue;
        }

        internal void OublierVues() { m_Vues.Clear(); }

        private void MettreAJourVues() { foreach (ToolStripItem vue in m_Vues) MettreAJourVue(vue); }

        private void MettreAJourVue(ToolStripItem vue)
        {
            vue.Text = m_str_Caption;
            vue.Enabled = m_bln_Enabled;
            // Only Never hides the view here; DevExpress also hides OnlyInCustomizing items at run
            // time.
            vue.Visible = m_Visibility != BarItemVisibility.Never;
            // Only ImageOptions.Image reaches the view; ImageIndex and LargeImageIndex are
            // ignored, whereas DevExpress takes the image at that index from the ribbon's image
            // collection.
            vue.Image = ImageOptions.Image;
            // SuperTip is never shown here, unlike DevExpress, which uses it as the item's hint.
            vue.ToolTipText = Description;
        }
    }

    public class BarButtonItem : BarItem
    {
        public BarButtonStyle ButtonStyle { get; set; }
        public object DropDownControl { get; set; }
    }

    public class BarStaticItem : BarItem { }

    public class BarItemLink
    {
        public BarItemLink(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; private set; }
        public bool BeginGroup { get; set; }
    }

    /// <summary>Liens vers des éléments ; prévient son propriétaire de chaque ajout.</summary>
    public class BarItemLinkCollection : List<BarItemLink>
    {
        internal event EventHandler Modifiee;
        public BarItemLink Add(BarItem item) { return Add(item, false); }
        public BarItemLink Add(BarItem item, bool beginGroup)
        {
            BarItemLink lien = new BarItemLink(item, beginGroup);
            base.Add(lien);
            Modifiee?.Invoke(this, EventArgs.Empty);
            return lien;
        }
    }

    public class BarItemCollection : List<BarItem>
    {
        public void AddRange(BarItem[] items) { base.AddRange(items); }
    }

    /// <summary>Menu surgissant : ses éléments sont montrés dans un menu contextuel par ShowPopup.</summary>
    public class PopupMenu : Component, ISupportInitialize
    {
        public PopupMenu() { }
        public PopupMenu(IContainer container) { container?.Add(this); }
        public string Name { get; set; }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public MenuDrawMode MenuDrawMode { get; set; }
        public Ribbon.RibbonControl Ribbon { get; set; }

        public void ShowPopup(Point position)
        {
            ContextMenuStrip menu = new ContextMenuStrip();
            foreach (BarItemLink lien in ItemLinks) menu.Items.Add(lien.Item.CreerVue(false));
            menu.Show(position);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraBars.Ribbon
{
    public enum RibbonPageGroupState { Auto, Expanded, Collapsed }
    public enum ShowPageHeadersMode { Default, Show, Hide, ShowOnMultiplePages }

    public class RibbonCustomizationMenuEventArgs : EventArgs
    {
        public bool ShowCustomizationMenu { get; set; } = true;
    }
    public delegate void RibbonCustomizationMenuEventHandler(object sender, RibbonCustomizationMenuEventArgs e);

    /// <summary>Fenêtre à ruban : une XtraForm qui tient son ruban et sa barre d'état.</summary>
    public class RibbonForm : XtraEditors.XtraForm
    {
        public RibbonControl Ribbon { get; set; }
        public RibbonStatusBar StatusBar { get; set; }
    }

    public class RibbonPageGroup : Component
    {
        private bool m_bln_Visible = true;
        internal event EventHandler Modifie;
        public RibbonPageGroup() { ItemLinks.Modifiee += (s, e) => Modifie?.Invoke(this, EventArgs.Empty); }
        public string Name { get; set; }
        public string Text { get; set; }
        public bool ShowCaptionButton { get; set; } = true;
        public RibbonPageGroupState State { get; set; }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public bool Visible { get { return m_bln_Visible; } set { m_bln_Visible = value; Modifie?.Invoke(this, EventArgs.Empty); } }
    }

    public class RibbonPageGroupCollection : List<RibbonPageGroup>
    {
        internal event EventHandler Modifiee;
        public void AddRange(RibbonPageGroup[] groupes)
        {
            base.AddRange(groupes);
            foreach (RibbonPageGroup g in groupes) g.Modifie += (s, e) => Modifiee?.Invoke(this, EventArgs.Empty);
            Modifiee?.Invoke(this, EventArgs.Empty);
        }
    }

    public class RibbonPage : Component
    {
        internal event EventHandler Modifiee;
        public RibbonPage() { Groups.Modifiee += (s, e) => Modifiee?.Invoke(this, EventArgs.Empty); }
        public string Name { get; set; }
        public string Text { get; set; }
        public RibbonPageGroupCollection Groups { get; } = new RibbonPageGroupCollection();
    }

    public class RibbonPageCollection : List<RibbonPage>
    {
        internal event EventHandler Modifiee;
        public void AddRange(RibbonPage[] pages)
        {
            base.AddRange(pages);
            foreach (RibbonPage p in pages) p.Modifiee += (s, e) => Modifiee?.Invoke(this, EventArgs.Empty);
            Modifiee?.Invoke(this, EventArgs.Empty);
        }
    }

    public class RibbonQuickAccessToolbar
    {
        public bool ShowCustomizeItem { get; set; } = true;
    }

    /// <summary>Ruban : une barre d'outils en haut de la fenêtre avec les éléments des groupes visibles de ses pages.</summary>
    public class RibbonControl : Control, ISupportInitialize
    {
        private readonly ToolStrip m_Barre = new ToolStrip();
        private bool m_bln_Init;

        public RibbonControl()
        {
            Dock = DockStyle.Top;
            m_Barre.Dock = DockStyle.Fill;
            m_Barre.GripStyle = ToolStripGripStyle.Hidden;
            // Whatever a handler sets in ShowCustomizationMenu is ignored here, as no menu
            // follows. In DevExpress, setting it to false suppresses the customization menu.
            m_Barre.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right) ShowCustomizationMenu?.Invoke(this, new RibbonCustomizationMenuEventArgs()); };
            Controls.Add(m_Barre);
            Height = 50;
            Pages.Modifiee += (s, e) => Reconstruire();
            PageHeaderItemLinks.Modifiee += (s, e) => Reconstruire();
        }

        public BarItemCollection Items { get; } = new BarItemCollection();
        public BarButtonItem ExpandCollapseItem { get; } = new BarButtonItem();
        public RibbonPageCollection Pages { get; } = new RibbonPageCollection();
        public BarItemLinkCollection PageHeaderItemLinks { get; } = new BarItemLinkCollection();
        public RibbonQuickAccessToolbar Toolbar { get; } = new RibbonQuickAccessToolbar();
        public RibbonStatusBar StatusBar { get; set; }
        public object LargeImages { get; set; }
        public object Images { get; set; }
        public int MaxItemId { get; set; }
        public bool AllowMinimizeRibbon { get; set; } = true;
        public string ApplicationButtonText { get; set; }
        public DefaultBoolean ShowApplicationButton { get; set; }
        public bool ShowCategoryInCaption { get; set; } = true;
        public DefaultBoolean ShowDisplayOptionsMenuButton { get; set; }
        public DefaultBoolean ShowExpandCollapseButton { get; set; }
        public DefaultBoolean ShowPageHeadersInFormCaption { get; set; }
        public ShowPageHeadersMode ShowPageHeadersMode { get; set; }
        public bool ShowQatLocationSelector { get; set; } = true;
        public bool ShowToolbarCustomizeItem { get; set; } = true;

        public event RibbonCustomizationMenuEventHandler ShowCustomizationMenu;

        /// <summary>Remet dans la barre les éléments des groupes visibles, puis ceux de l'en-tête de page.</summary>
        private void Reconstruire()
        {
            if (m_bln_Init) return;
            m_Barre.Items.Clear();
            foreach (BarItem item in Items) item.OublierVues();
            // Every page's visible groups go into one bar here; DevExpress shows one tab per page
            // with only the selected page's groups.
            foreach (RibbonPage page in Pages)
                foreach (RibbonPageGroup groupe in page.Groups)
                {
                    if (!groupe.Visible) continue;
                    if (m_Barre.Items.Count > 0) m_Barre.Items.Add(new ToolStripSeparator());
                    // A link's BeginGroup adds no separator here, unlike DevExpress, which draws
                    // one before that link.
                    foreach (BarItemLink lien in groupe.ItemLinks) m_Barre.Items.Add(lien.Item.CreerVue(false));
                }
            foreach (BarItemLink lien in PageHeaderItemLinks)
            {
                ToolStripItem vue = lien.Item.CreerVue(false);
                vue.Alignment = ToolStripItemAlignment.Right;
                m_Barre.Items.Add(vue);
            }
            if (StatusBar != null) StatusBar.Reconstruire();
        }

        public void BeginInit() { m_bln_Init = true; }
        public void EndInit() { m_bln_Init = false; Reconstruire(); }
    }

    /// <summary>Barre d'état du ruban : une StatusStrip en bas de la fenêtre.</summary>
    public class RibbonStatusBar : Control
    {
        private readonly StatusStrip m_Barre = new StatusStrip();

        public RibbonStatusBar()
        {
            Dock = DockStyle.Bottom;
            m_Barre.Dock = DockStyle.Fill;
            m_Barre.SizingGrip = false;
            Controls.Add(m_Barre);
            Height = 24;
            ItemLinks.Modifiee += (s, e) => Reconstruire();
        }

        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public RibbonControl Ribbon { get; set; }
        public bool ShowSizeGrip { get { return m_Barre.SizingGrip; } set { m_Barre.SizingGrip = value; } }

        internal void Reconstruire()
        {
            m_Barre.Items.Clear();
            foreach (BarItemLink lien in ItemLinks) m_Barre.Items.Add(lien.Item.CreerVue(true));
        }
    }
}
