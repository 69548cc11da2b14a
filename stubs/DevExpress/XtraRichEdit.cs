// Remplaçant de DevExpress.XtraRichEdit (RichEditControl, DevExpress non servi) : un RichTextBox de
// Windows Forms fait la conversion entre RtfText et Text (texte brut aux fins de ligne CR LF).
using System;
using System.Windows.Forms;

namespace DevExpress.XtraRichEdit
{
    /// <summary>Éditeur de texte riche : RtfText et Text sont deux vues du même document.</summary>
    public class RichEditControl : Control
    {
        private readonly RichTextBox m_Rtb = new RichTextBox();
        private bool m_blnDepuisRtf;

        /// <summary>Document en RTF ; un texte qui n'est pas du RTF est pris comme texte brut.</summary>
        public string RtfText
        {
            get { return m_Rtb.Rtf; }
            set
            {
                string str = value ?? "";
                if (str.TrimStart().StartsWith(@"{\rtf", StringComparison.Ordinal))
                {
                    m_Rtb.Rtf = str;
                    m_blnDepuisRtf = true;
                }
                else
                    Text = str;
            }
        }

        /// <summary>Texte brut du document (sans la marque de paragraphe finale que porte le RTF).</summary>
        public override string Text
        {
            get
            {
                string str = m_Rtb.Text.Replace("\r\n", "\n");
                if (m_blnDepuisRtf && str.EndsWith("\n", StringComparison.Ordinal)) str = str.Substring(0, str.Length - 1);
                return str.Replace("\n", "\r\n");
            }
            set
            {
                m_Rtb.Text = value ?? "";
                m_blnDepuisRtf = false;
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) m_Rtb.Dispose();
            base.Dispose(disposing);
        }
    }
}
