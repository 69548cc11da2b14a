// Remplaçant de DevExpress.Utils / DevExpress.LookAndFeel / DevExpress.Data (DevExpress non servi) :
// les membres de style ne font que garder leur valeur ; ImageCollection tient vraiment ses images.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    /// <summary>
    /// Stands in for the DevExpress utility, look-and-feel, data and skin namespaces.
    /// ImageCollection keeps its images in a Windows Forms ImageList. It is filled by AddImage or
    /// by assigning ImageStream. That ImageCollectionStreamer is built by the type converter from
    /// resx text, or from a strip bitmap cut into squares as wide as it is high. Setting
    /// ImageStream adds the streamer's images to those already held.
    /// </summary>
    public enum DefaultBoolean { True = 0, False = 1, Default = 2 }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum Trimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum HKeyPrefix { Default, None, Show, Hide }
    public enum GroupElementLocation { Default, BeforeText, AfterText }
    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }

    public enum FormatType { None, Numeric, DateTime, Custom }

    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
    }

    public class AppearanceOptions
    {
        public bool UseFont { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseTextOptions { get; set; }
        public bool UseImage { get; set; }
        public bool UseImageAlign { get; set; }
    }

    public class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public VertAlignment VAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
        public Trimming Trimming { get; set; }
        public HKeyPrefix HotkeyPrefix { get; set; }
    }

    public class AppearanceObject
    {
        private readonly AppearanceOptions m_Options = new AppearanceOptions();
        private readonly TextOptions m_TextOptions = new TextOptions();
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color BorderColor { get; set; }
        public System.Drawing.Drawing2D.LinearGradientMode GradientMode { get; set; }
        public Image Image { get; set; }
        public ContentAlignment ImageAlign { get; set; }
        public AppearanceOptions Options { get { return m_Options; } }
        public TextOptions TextOptions { get { return m_TextOptions; } }
        /// <summary>
        /// Reset has an empty body here, unlike DevExpress, where it restores the appearance's
        /// default settings.
        /// </summary>
        public virtual void Reset() { }
    }

    public class AppearanceObjectEx : AppearanceObject { }

    /// <summary>Ensemble d'apparences nommées (GridView.Appearance.Row, …) : chaque nom rend toujours le même objet.</summary>
    public class BaseAppearanceCollection
    {
        private readonly Dictionary<string, AppearanceObject> m_dic = new Dictionary<string, AppearanceObject>();
        protected AppearanceObject Get(string str_Nom)
        {
            AppearanceObject app;
            if (!m_dic.TryGetValue(str_Nom, out app)) { app = new AppearanceObject(); m_dic[str_Nom] = app; }
            return app;
        }
    }

    public class SuperToolTip
    {
        public List<object> Items { get; } = new List<object>();
    }

    /// <summary>
    /// This controller only stores its settings and shows no hint, unlike DevExpress, which
    /// displays tooltips for the controls that use it.
    /// </summary>
    public class ToolTipController : Component
    {
        public ToolTipController() { }
        public ToolTipController(IContainer container) { container?.Add(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public int InitialDelay { get; set; }
        public int AutoPopDelay { get; set; }
        public bool Rounded { get; set; }
        public bool ShowBeak { get; set; }
        public ToolTipIconType IconType { get; set; }
    }

    /// <summary>Liste d'images (ImageCollection) : les images sont vraiment tenues et rendues par index.</summary>
    public class ImageCollection : Component, ISupportInitialize
    {
        private readonly ImageList.ImageCollection m_Images;
        private readonly ImageList m_ImageList = new ImageList();
        private ImageCollectionStreamer m_Stream;

        public ImageCollection() { m_Images = m_ImageList.Images; }
        public ImageCollection(IContainer container) : this() { container?.Add(this); }

        public ImageList.ImageCollection Images { get { return m_Images; } }
        public Size ImageSize { get { return m_ImageList.ImageSize; } set { m_ImageList.ImageSize = value; } }
        public Color TransparentColor { get { return m_ImageList.TransparentColor; } set { m_ImageList.TransparentColor = value; } }
        public ImageList ImageList { get { return m_ImageList; } }

        /// <summary>Flux d'images du concepteur : les images qu'il porte sont ajoutées à la liste.</summary>
        public ImageCollectionStreamer ImageStream
        {
            get { return m_Stream; }
            set
            {
                m_Stream = value;
                if (value != null)
                    foreach (Image img in value.Images) m_Images.Add(img);
            }
        }

        public void AddImage(Image image) { m_Images.Add(image); }
        public void AddImage(Image image, string key) { m_Images.Add(key, image); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Flux d'images sérialisé dans le .resx : porte une liste d'images.</summary>
    [Serializable]
    [TypeConverter(typeof(ImageCollectionStreamerConverter))]
    public class ImageCollectionStreamer
    {
        public List<Image> Images { get; } = new List<Image>();
        public ImageCollectionStreamer() { }
        public ImageCollectionStreamer(ImageCollection owner) { }

        /// <summary>Bande d'images lue d'un flux (fichier image du .resx) : chaque carré de la hauteur est une image.</summary>
        public ImageCollectionStreamer(System.IO.Stream flux)
        {
            using (Bitmap bande = new Bitmap(flux))
                for (int x = 0; x + bande.Height <= bande.Width; x += bande.Height)
                    Images.Add(bande.Clone(new Rectangle(x, 0, bande.Height, bande.Height), bande.PixelFormat));
        }
    }
}

namespace DevExpress.Utils
{
    /// <summary>
    /// Lit le flux d'images écrit dans un .resx sous forme de texte : les images PNG en base64,
    /// séparées par des points-virgules.
    /// </summary>
    public class ImageCollectionStreamerConverter : TypeConverter
    {
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
        {
            return sourceType == typeof(string) || base.CanConvertFrom(context, sourceType);
        }

        public override object ConvertFrom(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value)
        {
            string str_Texte = value as string;
            if (str_Texte == null) return base.ConvertFrom(context, culture, value);
            ImageCollectionStreamer flux = new ImageCollectionStreamer();
            foreach (string str_Image in str_Texte.Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries))
                using (System.IO.MemoryStream ms = new System.IO.MemoryStream(Convert.FromBase64String(str_Image.Trim())))
                    flux.Images.Add(new Bitmap(Image.FromStream(ms)));
            return flux;
        }
    }
}

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, Skin }

    public class UserLookAndFeel
    {
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel();
        public string SkinName { get; set; } = "";
        public LookAndFeelStyle Style { get; set; } = LookAndFeelStyle.Skin;
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public bool UseWindowsXPTheme { get; set; }
        public string ActiveSkinName { get { return SkinName; } }
        /// <summary>
        /// SetSkinStyle only records the name here; DevExpress also applies the skin to the
        /// controls that follow the default look and feel.
        /// </summary>
        public void SetSkinStyle(string skinName) { SkinName = skinName; }
        public void SetDefaultStyle() { SkinName = ""; }
        public void SetStyle(LookAndFeelStyle style, bool useWindowsXPTheme, bool useDefaultLookAndFeel) { Style = style; UseWindowsXPTheme = useWindowsXPTheme; UseDefaultLookAndFeel = useDefaultLookAndFeel; }
    }

    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel { get { return UserLookAndFeel.Default; } }
    }
}

namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }

    /// <summary>Détection des appels entre fils : le drapeau ne fait que garder sa valeur.</summary>
    public class CurrencyDataController
    {
        public static bool DisableThreadingProblemsDetection { get; set; }
    }
}

namespace DevExpress.Skins
{
    public class SkinManager
    {
        /// <summary>
        /// Both methods have empty bodies here, unlike DevExpress, where they turn on skin painting
        /// for form frames.
        /// </summary>
        public static void EnableFormSkins() { }
        public static void EnableMdiFormSkins() { }
    }
}

namespace DevExpress.UserSkins
{
    public class BonusSkins
    {
        /// <summary>
        /// Empty here; DevExpress registers its extra skins so that they can be chosen by name.
        /// </summary>
        public static void Register() { }
    }
}
