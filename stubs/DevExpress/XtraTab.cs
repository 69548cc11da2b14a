// Remplaçant de DevExpress.XtraTab (XtraTabControl / XtraTabPage, DevExpress non servi) :
// un TabControl / TabPage de Windows Forms ; la page choisie change vraiment, ShowTabHeader = False
// cache les en-têtes ; les autres membres de style (apparences, bordure) ne font que garder leur valeur.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraTab
{
    /// <summary>Apparences d'une page (PageClient, Header, …) : chaque nom garde sa valeur.</summary>
    public class PageAppearance
    {
        public AppearanceObject PageClient { get; } = new AppearanceObject();
        public AppearanceObject Header { get; } = new AppearanceObject();
    }

    /// <summary>Onglets DevExpress : un TabControl dont SelectedTabPage est la page choisie.</summary>
    public class XtraTabControl : TabControl, ISupportInitialize
    {
        private readonly AppearanceObject m_Appearance = new AppearanceObject();
        private readonly PageAppearance m_AppearancePage = new PageAppearance();
        private XtraTabPage m_PageDemandee;

        public new AppearanceObject Appearance { get { return m_Appearance; } }
        public PageAppearance AppearancePage { get { return m_AppearancePage; } }
        public BorderStyles BorderStyle { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        private DefaultBoolean m_ShowTabHeader = DefaultBoolean.Default;

        /// <summary>False cache les en-têtes d'onglets (boutons plats de taille nulle) ; les pages restent.</summary>
        public DefaultBoolean ShowTabHeader
        {
            get { return m_ShowTabHeader; }
            set
            {
                m_ShowTabHeader = value;
                bool blnCacher = value == DefaultBoolean.False;
                base.Appearance = blnCacher ? TabAppearance.FlatButtons : TabAppearance.Normal;
                SizeMode = blnCacher ? TabSizeMode.Fixed : TabSizeMode.Normal;
                if (blnCacher) ItemSize = new System.Drawing.Size(0, 1);
            }
        }

        public XtraTabPage SelectedTabPage
        {
            get { return SelectedTab as XtraTabPage; }
            set
            {
                // Le concepteur choisit la page avant de l'ajouter : elle est choisie dès son ajout.
                if (value != null && !TabPages.Contains(value)) { m_PageDemandee = value; return; }
                m_PageDemandee = null;
                SelectedTab = value;
            }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != null && e.Control == m_PageDemandee) SelectedTabPage = m_PageDemandee;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Page d'onglet DevExpress : une TabPage.</summary>
    public class XtraTabPage : TabPage
    {
        private readonly PageAppearance m_Appearance = new PageAppearance();

        public XtraTabPage() { }
        public XtraTabPage(string text) : base(text) { }

        public PageAppearance Appearance { get { return m_Appearance; } }
    }
}
