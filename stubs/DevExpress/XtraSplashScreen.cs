// Remplaçant de DevExpress.XtraSplashScreen / XtraWaitForm (fenêtre d'attente, DevExpress non servi) :
// SplashScreenManager crée la fenêtre d'attente du type donné, la montre, lui passe titre et description, la ferme.
using System;
using System.Windows.Forms;

namespace DevExpress.XtraWaitForm
{
    /// <summary>Fenêtre d'attente : garde son titre et sa description.</summary>
    public class WaitForm : XtraEditors.XtraForm
    {
        public string Caption { get; private set; } = "";
        public string Description { get; private set; } = "";
        public virtual void SetCaption(string caption) { Caption = caption; }
        public virtual void SetDescription(string description) { Description = description; }
    }
}

namespace DevExpress.XtraSplashScreen
{
    public class SplashScreenManager : IDisposable
    {
        private readonly Form m_Parent;
        private readonly Type m_TypeFenetre;
        private XtraWaitForm.WaitForm m_Fenetre;

        public SplashScreenManager(Form parentForm, Type splashFormType, bool useFadeIn, bool useFadeOut)
        {
            m_Parent = parentForm;
            m_TypeFenetre = splashFormType;
        }

        public bool IsSplashFormVisible { get { return m_Fenetre != null && m_Fenetre.Visible; } }

        /// <summary>Crée et montre la fenêtre d'attente (sans la rendre modale).</summary>
        public void ShowWaitForm()
        {
            if (IsSplashFormVisible) return;
            m_Fenetre = (XtraWaitForm.WaitForm)Activator.CreateInstance(m_TypeFenetre);
            m_Fenetre.Show();
            m_Fenetre.Refresh();
        }

        public void SetWaitFormCaption(string caption) { if (m_Fenetre != null) { m_Fenetre.SetCaption(caption); m_Fenetre.Refresh(); } }
        public void SetWaitFormDescription(string description) { if (m_Fenetre != null) { m_Fenetre.SetDescription(description); m_Fenetre.Refresh(); } }

        public void CloseWaitForm()
        {
            if (m_Fenetre == null) return;
            m_Fenetre.Close();
            m_Fenetre.Dispose();
            m_Fenetre = null;
        }

        public void Dispose() { CloseWaitForm(); }
    }
}
