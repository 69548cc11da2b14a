// Remplaçant de DevExpress.XtraWizard (assistant à pages, DevExpress non servi) : les pages sont montrées une à la
// fois ; Suivant lève NextClick puis passe à la page suivante si la page le permet (AllowNext) et que l'événement
// n'est pas traité, Précédent revient, Terminé lève FinishClick ; chaque changement lève SelectedPageChanged.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraWizard
{
    public enum Direction { Forward, Backward }

    /// <summary>Page d'un assistant : un panneau ; AllowNext et AllowBack règlent les boutons.</summary>
    public class BaseWizardPage : Panel
    {
        private bool m_bln_AllowNext = true;
        private bool m_bln_AllowBack = true;
        internal WizardControl Assistant { get; set; }

        public bool AllowNext { get { return m_bln_AllowNext; } set { m_bln_AllowNext = value; Assistant?.MettreAJourBoutons(); } }
        public bool AllowBack { get { return m_bln_AllowBack; } set { m_bln_AllowBack = value; Assistant?.MettreAJourBoutons(); } }
        private string m_str_Description;
        public string DescriptionText { get { return m_str_Description; } set { m_str_Description = value; Assistant?.MettreAJourBoutons(); } }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Assistant?.MettreAJourBoutons(); }
    }

    public class WizardPage : BaseWizardPage { }

    /// <summary>Page d'accueil : montre son texte d'introduction puis celui qui invite à continuer.</summary>
    public class WelcomeWizardPage : BaseWizardPage
    {
        private readonly Label m_Texte = new Label { Dock = DockStyle.Fill, Padding = new Padding(8) };
        private string m_str_Introduction = "", m_str_Suite = "";
        public WelcomeWizardPage() { Controls.Add(m_Texte); }
        public string IntroductionText { get { return m_str_Introduction; } set { m_str_Introduction = value ?? ""; Afficher(); } }
        public string ProceedText { get { return m_str_Suite; } set { m_str_Suite = value ?? ""; Afficher(); } }
        private void Afficher() { m_Texte.Text = m_str_Introduction + "\r\n\r\n" + m_str_Suite; }
    }

    public class CompletionWizardPage : BaseWizardPage
    {
        /// <summary>
        /// FinishText and ProceedText are only stored here and nothing shows them on the page,
        /// unlike WelcomeWizardPage in this stub and unlike a DevExpress completion page, which
        /// displays both texts.
        /// </summary>
        public string FinishText { get; set; }
        public string ProceedText { get; set; }
    }

    public class WizardPageEventArgs : EventArgs
    {
        public WizardPageEventArgs(BaseWizardPage page) { Page = page; }
        public BaseWizardPage Page { get; private set; }
    }

    public class WizardCommandButtonClickEventArgs : WizardPageEventArgs
    {
        public WizardCommandButtonClickEventArgs(BaseWizardPage page) : base(page) { }
        public bool Handled { get; set; }
    }
    public delegate void WizardCommandButtonClickEventHandler(object sender, WizardCommandButtonClickEventArgs e);

    public class WizardPageChangedEventArgs : WizardPageEventArgs
    {
        public WizardPageChangedEventArgs(BaseWizardPage prevPage, BaseWizardPage page, Direction direction) : base(page) { PrevPage = prevPage; Direction = direction; }
        public BaseWizardPage PrevPage { get; private set; }
        public Direction Direction { get; private set; }
    }
    public delegate void WizardPageChangedEventHandler(object sender, WizardPageChangedEventArgs e);

    public class WizardPageCollection : List<BaseWizardPage>
    {
        internal event EventHandler Modifiee;
        public void AddRange(BaseWizardPage[] pages) { base.AddRange(pages); Modifiee?.Invoke(this, EventArgs.Empty); }
    }

    /// <summary>Assistant : la page choisie au-dessus de la barre des boutons Précédent / Suivant / Annuler.</summary>
    public class WizardControl : Control, ISupportInitialize
    {
        private readonly Label m_Entete = new Label();
        private readonly Panel m_Boutons = new Panel();
        private readonly Button m_btn_Precedent = new Button();
        private readonly Button m_btn_Suivant = new Button();
        private readonly Button m_btn_Annuler = new Button();
        private BaseWizardPage m_PageCourante;

        public WizardControl()
        {
            m_Boutons.Dock = DockStyle.Bottom;
            m_Boutons.Height = 40;
            m_btn_Annuler.Name = "btn_Annuler";
            m_btn_Suivant.Name = "btn_Suivant";
            m_btn_Precedent.Name = "btn_Precedent";
            m_Entete.Dock = DockStyle.Top;
            m_Entete.Height = 48;
            m_Entete.Padding = new Padding(8, 4, 8, 4);
            m_Entete.Font = new Font(m_Entete.Font, FontStyle.Bold);
            m_Entete.BackColor = SystemColors.Window;
            Controls.Add(m_Entete);
            foreach (Button b in new[] { m_btn_Precedent, m_btn_Suivant, m_btn_Annuler })
            {
                b.Dock = DockStyle.Right;
                b.Width = 100;
                m_Boutons.Controls.Add(b);
            }
            m_btn_Precedent.Click += (s, e) => SetPreviousPage();
            m_btn_Suivant.Click += (s, e) => Suivant();
            m_btn_Annuler.Click += (s, e) => Annuler();
            Controls.Add(m_Boutons);
            Pages.Modifiee += (s, e) => { foreach (BaseWizardPage p in Pages) p.Assistant = this; if (m_PageCourante == null && Pages.Count > 0) Montrer(Pages[0]); };
            MettreAJourBoutons();
        }

        public WizardPageCollection Pages { get; } = new WizardPageCollection();
        public string CancelText { get { return m_btn_Annuler.Text; } set { m_btn_Annuler.Text = value; } }
        /// <summary>
        /// NextText and FinishText only store the value, so the Next button's label changes only at
        /// the next MettreAJourBoutons call, whereas in DevExpress setting the property changes the
        /// button caption.
        /// </summary>
        public string NextText { get; set; } = "Suivant >";
        public string PreviousText { get { return m_btn_Precedent.Text; } set { m_btn_Precedent.Text = value; } }
        public string FinishText { get; set; } = "Terminer";
        /// <summary>
        /// Image and ImageLayout only keep their values and nothing paints them in this stub,
        /// unlike the DevExpress wizard, which draws the image on its pages.
        /// </summary>
        public Image Image { get; set; }
        public ImageLayout ImageLayout { get; set; }

        public BaseWizardPage SelectedPage
        {
            get { return m_PageCourante; }
            set { if (value != null && value != m_PageCourante) Changer(value, Pages.IndexOf(value) >= Pages.IndexOf(m_PageCourante) ? Direction.Forward : Direction.Backward); }
        }

        public event WizardCommandButtonClickEventHandler NextClick;
        public event WizardCommandButtonClickEventHandler PrevClick;
        public event CancelEventHandler FinishClick;
        public event CancelEventHandler CancelClick;
        public event WizardPageChangedEventHandler SelectedPageChanged;

        private bool EstDernierePage { get { return m_PageCourante != null && Pages.IndexOf(m_PageCourante) == Pages.Count - 1; } }

        /// <summary>Bouton Annuler : CancelClick, puis la fenêtre se ferme si l'annulation n'est pas refusée.</summary>
        private void Annuler()
        {
            CancelEventArgs e = new CancelEventArgs();
            CancelClick?.Invoke(this, e);
            if (!e.Cancel) FindForm()?.Close();
        }

        /// <summary>Bouton Suivant (Terminé sur la dernière page).</summary>
        private void Suivant()
        {
            if (EstDernierePage) { FinishClick?.Invoke(this, new CancelEventArgs()); return; }
            SetNextPage();
        }

        /// <summary>Page suivante : NextClick d'abord ; la page change si l'événement n'est pas traité et que la page le permet.</summary>
        public void SetNextPage()
        {
            if (m_PageCourante == null || EstDernierePage || !m_PageCourante.AllowNext) return;
            WizardCommandButtonClickEventArgs e = new WizardCommandButtonClickEventArgs(m_PageCourante);
            NextClick?.Invoke(this, e);
            if (!e.Handled) Changer(Pages[Pages.IndexOf(m_PageCourante) + 1], Direction.Forward);
        }

        public void SetPreviousPage()
        {
            int i = Pages.IndexOf(m_PageCourante);
            if (i <= 0 || !m_PageCourante.AllowBack) return;
            WizardCommandButtonClickEventArgs e = new WizardCommandButtonClickEventArgs(m_PageCourante);
            PrevClick?.Invoke(this, e);
            if (!e.Handled) Changer(Pages[i - 1], Direction.Backward);
        }

        private void Changer(BaseWizardPage page, Direction direction)
        {
            BaseWizardPage ancienne = m_PageCourante;
            Montrer(page);
            SelectedPageChanged?.Invoke(this, new WizardPageChangedEventArgs(ancienne, page, direction));
        }

        private void Montrer(BaseWizardPage page)
        {
            m_PageCourante = page;
            foreach (BaseWizardPage p in Pages) { p.Visible = p == page; if (p == page) { p.Dock = DockStyle.Fill; p.BringToFront(); } }
            MettreAJourBoutons();
        }

        /// <summary>En-tête (titre et description de la page) et boutons selon la page choisie.</summary>
        internal void MettreAJourBoutons()
        {
            if (m_PageCourante != null)
                m_Entete.Text = m_PageCourante.Text + (string.IsNullOrEmpty(m_PageCourante.DescriptionText) ? "" : "\r\n" + m_PageCourante.DescriptionText);
            m_btn_Suivant.Text = EstDernierePage ? FinishText : NextText;
            m_btn_Suivant.Enabled = m_PageCourante == null || EstDernierePage || m_PageCourante.AllowNext;
            m_btn_Precedent.Enabled = m_PageCourante != null && Pages.IndexOf(m_PageCourante) > 0 && m_PageCourante.AllowBack;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
