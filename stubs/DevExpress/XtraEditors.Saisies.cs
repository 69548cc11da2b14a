// Remplaçant de contrôles de DevExpress.XtraEditors (liste à images, image, groupe d'options, séparateur de panneaux ;
// DevExpress non servi) : chacun dérive du contrôle Windows Forms le plus proche ; le choix fait vraiment changer
// la valeur et lève l'événement, les membres de style ne font que garder leur valeur.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum SplitPanelVisibility { Both, Panel1, Panel2 }

    /// <summary>Liste déroulante d'éléments (description, valeur) : EditValue est la valeur de l'élément choisi.</summary>
    public class ImageComboBoxEdit : ComboBox
    {
        private readonly RepositoryItemImageComboBox m_Properties = new RepositoryItemImageComboBox();

        public ImageComboBoxEdit()
        {
            DropDownStyle = ComboBoxStyle.DropDownList;
            m_Properties.Proprietaire = this;
        }

        public RepositoryItemImageComboBox Properties { get { return m_Properties; } }
        public object MenuManager { get; set; }

        /// <summary>Reprend dans la liste les éléments de Properties.Items.</summary>
        private void Synchroniser()
        {
            if (Items.Count == m_Properties.Items.Count) return;
            Items.Clear();
            foreach (ImageComboBoxItem item in m_Properties.Items) Items.Add(item);
        }

        public new int SelectedIndex
        {
            get { return base.SelectedIndex; }
            set { Synchroniser(); base.SelectedIndex = value; }
        }

        /// <summary>Valeur de l'élément choisi ; en poser une choisit l'élément qui la porte.</summary>
        public object EditValue
        {
            get { ImageComboBoxItem item = SelectedItem as ImageComboBoxItem; return item == null ? null : item.Value; }
            set { Synchroniser(); ImageComboBoxItem item = m_Properties.Items.GetItem(value); base.SelectedIndex = item == null ? -1 : m_Properties.Items.IndexOf(item); }
        }

        public new event EventHandler SelectedValueChanged;

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            SelectedValueChanged?.Invoke(this, e);
        }

        protected override void OnDropDown(EventArgs e) { Synchroniser(); base.OnDropDown(e); }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); Synchroniser(); }
    }

    /// <summary>Image : une PictureBox.</summary>
    public class PictureEdit : PictureBox
    {
        public RepositoryItemPictureEdit Properties { get; } = new RepositoryItemPictureEdit();
        public object MenuManager { get; set; }
    }

    /// <summary>Groupe d'options : un bouton radio par élément ; SelectedIndex suit le bouton coché (-1 sans choix).</summary>
    public class RadioGroup : Panel
    {
        private readonly RepositoryItemRadioGroup m_Properties = new RepositoryItemRadioGroup();
        private int m_int_Index = -1;

        public RadioGroup()
        {
            m_Properties.Items.Modifiee += (s, e) => Construire();
        }

        public RepositoryItemRadioGroup Properties { get { return m_Properties; } }
        public event EventHandler SelectedIndexChanged;

        public int SelectedIndex
        {
            get { return m_int_Index; }
            set
            {
                if (value == m_int_Index) return;
                m_int_Index = value;
                for (int i = 0; i < Controls.Count; i++) ((RadioButton)Controls[i]).Checked = i == value;
                SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public object EditValue
        {
            // EditValue can only be read here, giving the Value of the checked item or null. In
            // DevExpress RadioGroup, EditValue can also be set to check the item that holds that
            // value.
            get { return m_int_Index < 0 ? null : m_Properties.Items[m_int_Index].Value; }
        }

        private void Construire()
        {
            Controls.Clear();
            for (int i = 0; i < m_Properties.Items.Count; i++)
            {
                int index = i;
                RadioButton bouton = new RadioButton { Text = m_Properties.Items[i].Description, AutoSize = true, Location = new Point(4, 4 + 26 * i) };
                bouton.CheckedChanged += (s, e) => { if (((RadioButton)s).Checked) SelectedIndex = index; };
                Controls.Add(bouton);
            }
        }
    }

    /// <summary>Deux panneaux séparés : un SplitContainer ; PanelVisibility replie l'un des deux.</summary>
    public class SplitContainerControl : SplitContainer, ISupportInitialize
    {
        private SplitPanelVisibility m_Visibilite = SplitPanelVisibility.Both;

        public SplitPanelVisibility PanelVisibility
        {
            get { return m_Visibilite; }
            set { m_Visibilite = value; Panel1Collapsed = value == SplitPanelVisibility.Panel2; Panel2Collapsed = value == SplitPanelVisibility.Panel1; }
        }

        public int SplitterPosition
        {
            get { return SplitterDistance; }
            set { try { SplitterDistance = value; } catch (Exception) { } }
        }

        public new void BeginInit() { }
        public new void EndInit() { }
    }
}

namespace DevExpress.XtraEditors.Controls
{
    public class RadioGroupItem
    {
        public RadioGroupItem() { }
        public RadioGroupItem(object value, string description) { Value = value; Description = description; }
        public object Value { get; set; }
        public string Description { get; set; }
    }

    public class RadioGroupItemCollection : List<RadioGroupItem>
    {
        internal event EventHandler Modifiee;
        /// <summary>
        /// Only this AddRange rebuilds the buttons. Add, Insert, Remove or Clear, inherited from
        /// List, change the items without changing the buttons shown, whereas DevExpress updates
        /// the group on any change to Items.
        /// </summary>
        public void AddRange(RadioGroupItem[] items) { base.AddRange(items); Modifiee?.Invoke(this, EventArgs.Empty); }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItemPictureEdit : RepositoryItem
    {
        public bool ShowMenu { get; set; } = true;
        /// <summary>
        /// SizeMode is only stored and does not change how the PictureBox scales its image, unlike
        /// DevExpress PictureEdit, where it sets the scaling.
        /// </summary>
        public PictureSizeMode SizeMode { get; set; }
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();
    }
}
