// Remplaçant de DevExpress.XtraEditors.ProgressBarControl et de son RepositoryItemProgressBar
// (DevExpress non servi) : une ProgressBar de Windows Forms ; EditValue est la position, bornée par
// Properties.Minimum / Maximum. ShowTitle et les apparences ne font que garder leur valeur.
using System;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>Barre de progression : EditValue (ou Position) règle la barre.</summary>
    public class ProgressBarControl : ProgressBar
    {
        private readonly RepositoryItemProgressBar m_Properties = new RepositoryItemProgressBar();

        public ProgressBarControl()
        {
            m_Properties.Proprietaire = this;
            m_Properties.Maximum = 100;
        }

        public RepositoryItemProgressBar Properties { get { return m_Properties; } }
        public AppearanceObject Appearance { get { return m_Properties.Appearance; } }

        /// <summary>Position, ramenée entre Minimum et Maximum.</summary>
        public int Position
        {
            get { return Value; }
            set { Value = Math.Max(Minimum, Math.Min(Maximum, value)); }
        }

        public object EditValue
        {
            get { return Position; }
            set { Position = value == null || value == DBNull.Value ? Minimum : Convert.ToInt32(value, CultureInfo.InvariantCulture); }
        }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>Propriétés de la barre de progression : Minimum et Maximum s'appliquent à la barre.</summary>
    public class RepositoryItemProgressBar : RepositoryItem
    {
        private int m_intMinimum;
        private int m_intMaximum = 100;

        public int Minimum { get { return m_intMinimum; } set { m_intMinimum = value; Appliquer(); } }
        public int Maximum { get { return m_intMaximum; } set { m_intMaximum = value; Appliquer(); } }
        public bool ShowTitle { get; set; }

        protected override void Appliquer()
        {
            ProgressBar barre = Proprietaire as ProgressBar;
            if (barre == null) return;
            barre.Minimum = Math.Min(m_intMinimum, m_intMaximum);
            barre.Maximum = m_intMaximum;
        }
    }
}
