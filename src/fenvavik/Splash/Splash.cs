/*
 * Two appearance records hold the splash screen settings that the controllers in this namespace
 * copy onto the form. SplashControler takes SplashAppearance and applies its back and transparency
 * colors, while SplashControlerColor takes SplashAppearanceColor and applies its Forecolor to the
 * label instead. Each property only wraps a field, with no validation. The attributes group the
 * properties under one category in a property grid, with custom editors for the image path and the
 * font. Values take effect only when an instance is assigned to a controller's Appearance, so
 * changing one afterwards leaves the form as it is.
 */
using fenvavik.utils;
using System.ComponentModel;
using System.Drawing.Design;

namespace fenvavik.Splash
{
    /// <summary>
    /// Read by SplashControler, whose Appearance setter casts to this exact type, so the color
    /// variant below cannot be given to it.
    /// </summary>
    public class SplashAppearance : ViewInterfaces.IAppearanceBase
    {
        /// <summary>
        /// Resolved against the controller's images base path with Path.Combine; a missing, null or
        /// unloadable file leaves the splash without a background image instead of failing.
        /// </summary>
        private string imagePath;
        [DescriptionAttribute("Path de la imagen")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        [BindableAttribute(true)]
        [Editor(typeof(fenvavik.utils.RelativeFileNameEditor), typeof(UITypeEditor))]
        public string ImagePath
        {
            get { return imagePath; }
            set { imagePath = value; }
        }

        /// <summary>
        /// Copied to the form's outer Size; since the form has no border, this is its whole visible
        /// area.
        /// </summary>
        private System.Drawing.Size viewSize;
        [BindableAttribute(true)]
        [DescriptionAttribute("Tamaño del Splash")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public System.Drawing.Size ViewSize
        {
            get { return viewSize; }
            set { viewSize = value; }
        }

        /// <summary>
        /// Must be non-null before the instance reaches a controller, whose Appearance setter calls
        /// getFont on it without a check.
        /// </summary>
        private SerializableFont lbFont;
        [BindableAttribute(true)]
        [Editor(typeof(fenvavik.utils.SerializeFontEditor), typeof(UITypeEditor))]
        [DescriptionAttribute("Fuente del texto")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public SerializableFont LabelSerializableFont
        {
            get { return lbFont; }
            set { lbFont = value; }
        }

        /// <summary>
        /// In pixels, relative to the form's client area; the label stays hidden until the
        /// controller's setText is first called.
        /// </summary>
        private System.Drawing.Point lbLocation;
        [BindableAttribute(true)]
        [DescriptionAttribute("Posicion del texto")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public System.Drawing.Point LabelLocation
        {
            get { return lbLocation; }
            set { lbLocation = value; }
        }

        private System.Drawing.Size lbSize;
        [BindableAttribute(true)]
        [DescriptionAttribute("Size del texto")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public System.Drawing.Size LabelSize
        {
            get { return lbSize; }
            set { lbSize = value; }
        }

        /// <summary>
        /// Becomes the label's TextAlign and places the text inside the LabelSize box, e.g.
        /// MiddleCenter centers it both ways.
        /// </summary>
        private System.Drawing.ContentAlignment lbAligment;
        [BindableAttribute(true)]
        [DescriptionAttribute("Alineacion del texto")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public System.Drawing.ContentAlignment LabelAligment
        {
            get { return lbAligment; }
            set { lbAligment = value; }
        }

        /// <summary>
        /// Must be non-null, like TransparencyKey, because the controller calls getColor on it.
        /// </summary>
        private SerializableColor formBackColor;
        [BindableAttribute(true)]
        [DescriptionAttribute("Color del fondo")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public SerializableColor BackColor
        {
            get { return formBackColor; }
            set { formBackColor = value; }
        }

        /// <summary>
        /// Areas painted in this color, in the background or in the image, show what lies behind
        /// the form; making it equal to BackColor lets a shaped image float without a rectangle
        /// around it.
        /// </summary>
        private SerializableColor formTransparencyKey;
        [BindableAttribute(true)]
        [DescriptionAttribute("Color de transparecia")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public SerializableColor TransparencyKey
        {
            get { return formTransparencyKey; }
            set { formTransparencyKey = value; }
        }
    }

    /// <summary>
    /// Read by SplashControlerColor; it drops the back and transparency colors and adds a text
    /// color, so the form keeps its designer colors.
    /// </summary>
    public class SplashAppearanceColor : ViewInterfaces.IAppearanceBase
    {
        private string imagePath;
        [BindableAttribute(true)]
        [DescriptionAttribute("Path de la imagen")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        [Editor(typeof(fenvavik.utils.RelativeFileNameEditor), typeof(UITypeEditor))]
        public string ImagePath
        {
            get { return imagePath; }
            set { imagePath = value; }
        }

        private System.Drawing.Size viewSize;
        [BindableAttribute(true)]
        [DescriptionAttribute("Tamaño del Splash")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public System.Drawing.Size ViewSize
        {
            get { return viewSize; }
            set { viewSize = value; }
        }

        private SerializableFont lbFont;
        [BindableAttribute(true)]
        [DescriptionAttribute("Fuente del texto")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        [Editor(typeof(fenvavik.utils.SerializeFontEditor), typeof(UITypeEditor))]
        public SerializableFont LabelSerializableFont
        {
            get { return lbFont; }
            set { lbFont = value; }
        }

        private System.Drawing.Point lbLocation;
        [BindableAttribute(true)]
        [DescriptionAttribute("Posicion del texto")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public System.Drawing.Point LabelLocation
        {
            get { return lbLocation; }
            set { lbLocation = value; }
        }

        private System.Drawing.Size lbSize;
        [BindableAttribute(true)]
        [DescriptionAttribute("Size del texto")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public System.Drawing.Size LabelSize
        {
            get { return lbSize; }
            set { lbSize = value; }
        }

        private System.Drawing.ContentAlignment lbAligment;
        [BindableAttribute(true)]
        [DescriptionAttribute("Alineacion del texto")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public System.Drawing.ContentAlignment LabelAligment
        {
            get { return lbAligment; }
            set { lbAligment = value; }
        }

        /// <summary>
        /// Applied as the label's ForeColor; must be non-null, since the controller calls getColor
        /// on it unchecked.
        /// </summary>
        private SerializableColor lbForeColor;
        [BindableAttribute(true)]
        [DescriptionAttribute("Color del texto")]
        [CategoryAttribute("Splash")]
        [BrowsableAttribute(true)]
        public SerializableColor Forecolor
        {
            get { return lbForeColor; }
            set { lbForeColor = value; }
        }

    }
}
