// Remplaçant de DevExpress.XtraEditors (DevExpress non servi) : chaque contrôle dérive du contrôle
// Windows Forms le plus proche ; les membres de style ne font que garder leur valeur.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    #region "Enumérations"
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }
    public enum LineLocation { Default, Top, Bottom, Center, Left, Right }
    public enum LabelLineOrientation { Default, Horizontal, Vertical }
    public enum ImageAlignToText { None, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom, TopLeft, TopCenter, TopRight, BottomLeft, BottomCenter, BottomRight }
    public enum ImageLocation { Default, TopCenter, TopLeft, TopRight, MiddleCenter, MiddleLeft, MiddleRight, BottomCenter, BottomLeft, BottomRight }
    #endregion

    #region "XtraMessageBox"
    /// <summary>Paramètres d'un appel de XtraMessageBox.Show.</summary>
    public class XtraMessageBoxArgs
    {
        public IWin32Window Owner { get; set; }
        public string Text { get; set; }
        public string Caption { get; set; }
        public MessageBoxButtons Buttons { get; set; }
        public MessageBoxIcon Icon { get; set; }
        public MessageBoxDefaultButton DefaultButton { get; set; }
    }

    /// <summary>Boîte de message : montre une vraie MessageBox et rend la réponse.</summary>
    public class XtraMessageBox
    {
        /// <summary>
        /// Réservé aux tests : s'il est posé, il reçoit l'appel et rend la réponse à la place de la boîte.
        /// Rien d'autre ne le pose.
        /// </summary>
        public static Func<XtraMessageBoxArgs, DialogResult> Gestionnaire { get; set; }

        public static bool AllowCustomLookAndFeel { get; set; }
        /// <summary>
        /// AllowHtmlText is only stored: the text always goes to a standard MessageBox as plain
        /// text, while DevExpress formats HTML tags in it when this is on.
        /// </summary>
        public static bool AllowHtmlText { get; set; }

        public static DialogResult Show(string text) { return Show(null, text, "", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(string text, string caption) { return Show(null, text, caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) { return Show(null, text, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return Show(null, text, caption, buttons, icon, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) { return Show(null, text, caption, buttons, icon, defaultButton); }
        public static DialogResult Show(IWin32Window owner, string text) { return Show(owner, text, "", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(IWin32Window owner, string text, string caption) { return Show(owner, text, caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) { return Show(owner, text, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return Show(owner, text, caption, buttons, icon, MessageBoxDefaultButton.Button1); }
        /// <summary>
        /// The look-and-feel argument is dropped here, whereas DevExpress XtraMessageBox uses it to
        /// skin the box.
        /// </summary>
        public static DialogResult Show(UserLookAndFeel lookAndFeel, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return Show(null, text, caption, buttons, icon, MessageBoxDefaultButton.Button1); }

        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
        {
            Func<XtraMessageBoxArgs, DialogResult> gestionnaire = Gestionnaire;
            if (gestionnaire != null)
                return gestionnaire(new XtraMessageBoxArgs { Owner = owner, Text = text, Caption = caption, Buttons = buttons, Icon = icon, DefaultButton = defaultButton });
            if (owner == null)
                return MessageBox.Show(text, caption, buttons, icon, defaultButton);
            return MessageBox.Show(owner, text, caption, buttons, icon, defaultButton);
        }
    }
    #endregion

    #region "Formulaires et conteneurs"
    public class XtraForm : Form
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public bool AllowFormSkin { get; set; } = true;
    }

    public class XtraUserControl : UserControl
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }

    public class PanelControl : Panel
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public new BorderStyles BorderStyle { get; set; } = BorderStyles.Default;
        public Image ContentImage { get; set; }
        public ContentAlignment ContentImageAlignment { get; set; }
    }

    public class GroupControl : GroupBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public BorderStyles BorderStyle { get; set; } = BorderStyles.Default;
        public bool ShowCaption { get; set; } = true;
        public GroupElementLocation CaptionImageLocation { get; set; }
        public Image CaptionImage { get; set; }
        public GroupCaptionImageOptions CaptionImageOptions { get; } = new GroupCaptionImageOptions();
    }

    public class GroupCaptionImageOptions
    {
        public Image Image { get; set; }
        public GroupElementLocation Location { get; set; }
        public Padding Padding { get; set; }
    }
    #endregion

    #region "Boutons et étiquettes"
    public class SimpleButton : Button
    {
        private object m_ImageList;
        private int m_ImageIndex = -1;

        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public BorderStyles ButtonStyle { get; set; } = BorderStyles.Default;
        public ImageLocation ImageLocation { get; set; }
        public bool AllowFocus { get; set; } = true;
        public bool ShowFocus { get; set; } = true;
        public string ToolTip { get; set; }
        /// <summary>
        /// AllowHtmlDraw is only stored, so the caption is drawn as plain text, unlike DevExpress
        /// SimpleButton, which renders HTML tags when it is on.
        /// </summary>
        public DefaultBoolean AllowHtmlDraw { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public SimpleButtonImageOptions ImageOptions { get; }

        public SimpleButton() { ImageOptions = new SimpleButtonImageOptions(this); }

        /// <summary>Image du bouton : celle du Button.</summary>
        public class SimpleButtonImageOptions
        {
            private readonly Button m_Bouton;
            internal SimpleButtonImageOptions(Button bouton) { m_Bouton = bouton; }
            public Image Image { get { return m_Bouton.Image; } set { m_Bouton.Image = value; } }
        }

        /// <summary>Liste d'images : une ImageCollection ou une ImageList.</summary>
        public new object ImageList
        {
            get { return m_ImageList; }
            set { m_ImageList = value; AppliquerImage(); }
        }

        /// <summary>Index de l'image prise dans ImageList.</summary>
        public new int ImageIndex
        {
            get { return m_ImageIndex; }
            set { m_ImageIndex = value; AppliquerImage(); }
        }

        private void AppliquerImage()
        {
            ImageList.ImageCollection images = null;
            if (m_ImageList is ImageCollection) images = ((ImageCollection)m_ImageList).Images;
            else if (m_ImageList is ImageList) images = ((ImageList)m_ImageList).Images;
            if (images != null && m_ImageIndex >= 0 && m_ImageIndex < images.Count)
                base.Image = images[m_ImageIndex];
        }
    }

    public class LabelControl : Label
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public LabelAutoSizeMode AutoSizeMode { get; set; }
        public LineLocation LineLocation { get; set; }
        public bool LineVisible { get; set; }
        public LabelLineOrientation LineOrientation { get; set; }
        public ImageAlignToText ImageAlignToText { get; set; }
        public bool AllowHtmlString { get; set; }
        public bool ShowLineShadow { get; set; }
        public new BorderStyles BorderStyle { get; set; } = BorderStyles.Default;
        public string ToolTip { get; set; }
    }
    #endregion

    #region "Editeurs de texte"
    public class TextEdit : TextBox
    {
        private RepositoryItemTextEdit m_Properties;

        public TextEdit() { m_Properties = CreerProperties(); m_Properties.Proprietaire = this; }
        protected virtual RepositoryItemTextEdit CreerProperties() { return new RepositoryItemTextEdit(); }

        public RepositoryItemTextEdit Properties { get { return m_Properties; } }
        public AppearanceObject Appearance { get { return m_Properties.Appearance; } }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public string ToolTip { get; set; }
        public object MenuManager { get; set; }
        public DevExpress.XtraEditors.DXErrorProvider.ErrorType ErrorIconAlignment { get; set; }

        /// <summary>Valeur éditée : le texte du contrôle.</summary>
        public virtual object EditValue
        {
            // The getter always gives back the text, so a number put in EditValue is read back as
            // a string (5 becomes "5", and null or DBNull becomes ""). DevExpress TextEdit keeps
            // the object that was set until the user edits it.
            get { return Text; }
            set { Text = value == null || value is DBNull ? "" : Convert.ToString(value); }
        }
        public string ErrorText { get; set; }

        /// <summary>Levé à chaque changement de la valeur éditée (le texte).</summary>
        public event EventHandler EditValueChanged;
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); EditValueChanged?.Invoke(this, e); }
    }

    public class ButtonEdit : TextEdit
    {
        private readonly Button m_Bouton = new Button();

        public ButtonEdit()
        {
            m_Bouton.Dock = DockStyle.Right;
            m_Bouton.Width = 20;
            m_Bouton.Text = "...";
            m_Bouton.Cursor = Cursors.Default;
            // One "..." button is always shown, whatever Properties.Buttons holds. Its click
            // reports the first EditorButton, or a new Ellipsis one when the list is empty.
            // DevExpress draws one button per entry, with its Kind, and reports the one clicked.
            m_Bouton.Click += (s, e) => PerformClick(Properties.Buttons.Count > 0 ? Properties.Buttons[0] : new EditorButton());
            Controls.Add(m_Bouton);
        }
        protected override RepositoryItemTextEdit CreerProperties() { return new RepositoryItemButtonEdit(); }
        public new RepositoryItemButtonEdit Properties { get { return (RepositoryItemButtonEdit)base.Properties; } }

        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;

        public void PerformClick(EditorButton button)
        {
            ButtonPressed?.Invoke(this, new ButtonPressedEventArgs(button));
            ButtonClick?.Invoke(this, new ButtonPressedEventArgs(button));
        }
    }

    public class MemoEdit : TextEdit
    {
        public MemoEdit() { Multiline = true; ScrollBars = ScrollBars.Vertical; }
        protected override RepositoryItemTextEdit CreerProperties() { return new RepositoryItemMemoEdit(); }
        public new RepositoryItemMemoEdit Properties { get { return (RepositoryItemMemoEdit)base.Properties; } }
    }
    #endregion
}

namespace DevExpress.XtraEditors.DXErrorProvider
{
    public enum ErrorType { None, Default, Information, Warning, Critical, User1, User2, User3, User4, User5, User6, User7, User8, User9 }
}

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003, Default }
    public enum ButtonPredefines { Glyph, Close, Right, Left, Up, Down, OK, Plus, Minus, Redo, Undo, Combo, SpinUp, SpinDown, SpinRight, SpinLeft, Ellipsis, Delete, DropDown, Search, Clear }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }
    public enum PictureSizeMode { Clip, Stretch, Zoom, StretchHorizontal, StretchVertical, Squeeze }

    public class EditorButton
    {
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; Visible = true; Enabled = true; }
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft, HorzAlignment imageAlignment, Image image)
        { Kind = kind; Caption = caption; Width = width; Enabled = enabled; Visible = visible; IsLeft = isLeft; Image = image; }
        /// <summary>
        /// The shortcut and appearance arguments are not kept here, while DevExpress EditorButton
        /// stores them in its Shortcut and Appearance properties.
        /// </summary>
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft, DevExpress.XtraEditors.ImageLocation imageLocation, Image image, KeyShortcut shortcut, AppearanceObject appearance, string toolTip, object tag, SuperToolTip superTip, bool enableImageTransparency)
        { Kind = kind; Caption = caption; Width = width; Enabled = enabled; Visible = visible; IsLeft = isLeft; Image = image; ToolTip = toolTip; Tag = tag; SuperTip = superTip; }
        public SuperToolTip SuperTip { get; set; }
        public ButtonPredefines Kind { get; set; }
        public string Caption { get; set; }
        public int Width { get; set; } = -1;
        public bool Enabled { get; set; }
        public bool Visible { get; set; }
        public bool IsLeft { get; set; }
        public Image Image { get; set; }
        public object Tag { get; set; }
        public string ToolTip { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public class EditorButtonCollection : List<EditorButton>
    {
        public void AddRange(EditorButton[] buttons) { base.AddRange(buttons); }
    }

    public class ButtonPressedEventArgs : EventArgs
    {
        public ButtonPressedEventArgs(EditorButton button) { Button = button; }
        public EditorButton Button { get; private set; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    public class ImageComboBoxItem
    {
        public ImageComboBoxItem() { ImageIndex = -1; }
        public ImageComboBoxItem(string description, object value, int imageIndex) { Description = description; Value = value; ImageIndex = imageIndex; }
        public ImageComboBoxItem(string description, object value) : this(description, value, -1) { }
        public ImageComboBoxItem(object value, int imageIndex) : this(Convert.ToString(value), value, imageIndex) { }
        public string Description { get; set; }
        public object Value { get; set; }
        public int ImageIndex { get; set; }
        public override string ToString() { return Description; }
    }

    public class ImageComboBoxItemCollection : List<ImageComboBoxItem>
    {
        public void AddRange(ImageComboBoxItem[] items) { base.AddRange(items); }
        public void Add(string description, object value, int imageIndex) { Add(new ImageComboBoxItem(description, value, imageIndex)); }
        /// <summary>L'élément dont la valeur est égale à value, ou Nothing.</summary>
        public ImageComboBoxItem GetItem(object value)
        {
            foreach (ImageComboBoxItem item in this)
                if (Equals(item.Value, value) || (item.Value != null && value != null && item.Value.ToString() == value.ToString())) return item;
            return null;
        }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : Component, ISupportInitialize
    {
        private bool m_bln_ReadOnly;
        /// <summary>Contrôle qui porte ces propriétés (Nothing dans une grille).</summary>
        public Control Proprietaire { get; set; }

        public string Name { get; set; }
        public bool AutoHeight { get; set; } = true;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceReadOnly { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceFocused { get; } = new AppearanceObject();
        public BorderStyles BorderStyle { get; set; } = BorderStyles.Default;
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public object Tag { get; set; }
        public string NullText { get; set; } = "";
        public bool AllowFocused { get; set; } = true;
        public virtual bool ReadOnly
        {
            get { return m_bln_ReadOnly; }
            set { m_bln_ReadOnly = value; Appliquer(); }
        }
        /// <summary>Reporte sur le contrôle propriétaire ce qui a un effet.</summary>
        protected virtual void Appliquer() { }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        private char m_PasswordChar;
        private CharacterCasing m_CharacterCasing = CharacterCasing.Normal;
        private int m_int_MaxLength;

        public char PasswordChar { get { return m_PasswordChar; } set { m_PasswordChar = value; Appliquer(); } }
        public CharacterCasing CharacterCasing { get { return m_CharacterCasing; } set { m_CharacterCasing = value; Appliquer(); } }
        public int MaxLength { get { return m_int_MaxLength; } set { m_int_MaxLength = value; Appliquer(); } }
        /// <summary>
        /// UseSystemPasswordChar is only stored and never reaches the TextBox, so it hides nothing.
        /// In DevExpress it masks the text with the system password character.
        /// </summary>
        public bool UseSystemPasswordChar { get; set; }

        protected override void Appliquer()
        {
            TextBox txt = Proprietaire as TextBox;
            if (txt == null) return;
            txt.ReadOnly = ReadOnly;
            txt.PasswordChar = m_PasswordChar;
            txt.CharacterCasing = m_CharacterCasing;
            // A MaxLength of 0, which means no limit in DevExpress, becomes the TextBox limit of
            // 32767 characters here. For example, MaxLength 0 stops typing at 32767 characters and
            // MaxLength 10 stops it at 10.
            txt.MaxLength = m_int_MaxLength > 0 ? m_int_MaxLength : 32767;
        }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get; set; }
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        /// <summary>
        /// ScrollBars and WordWrap are only stored. The MemoEdit's TextBox keeps the vertical
        /// scroll bar set in its constructor and its own WordWrap, while DevExpress applies both
        /// settings to the memo.
        /// </summary>
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public bool WordWrap { get; set; } = true;
    }

    public class RepositoryItemImageComboBox : RepositoryItemButtonEdit
    {
        public ImageComboBoxItemCollection Items { get; } = new ImageComboBoxItemCollection();
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        public int DropDownRows { get; set; } = 7;
    }

    public class RepositoryItemCollection : List<RepositoryItem>
    {
        public void AddRange(RepositoryItem[] items) { base.AddRange(items); }
    }
}
