/*
 * Tests the two splash controllers and the editors against a temporary folder that holds a real
 * 8×8 PNG and a text file named as a PNG. Each controller test builds an appearance and passes it,
 * with the folder, to a controller. It then checks the view's size, background image, label and
 * colours, and walks through the call order show, setText, hide, dispose. Other tests check that
 * an appearance of the wrong class is refused, how image paths resolve, and how both property
 * editors behave without a dialog. xUnit builds a fresh instance for each test, so every test gets
 * its own folder.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.IO;
using System.Windows.Forms;
using fenvavik.Splash;
using fenvavik.utils;
using Xunit;

namespace fenvavik.Tests
{
    public class SplashTests : IDisposable
    {
        /// <summary>
        /// A GUID name keeps repeated or parallel runs from sharing files, and Dispose removes the
        /// folder with everything in it.
        /// </summary>
        private readonly string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString());

        public SplashTests()
        {
            Directory.CreateDirectory(folder);
            // A real image, so the background image can load; broken.png is plain text, so loading
            // it yields no image at all (checked in the image path test).
            new Bitmap(8, 8).Save(Path.Combine(folder, "splash.png"));
            File.WriteAllText(Path.Combine(folder, "broken.png"), "not an image");
        }

        public void Dispose()
        {
            Directory.Delete(folder, true);
        }

        /// <summary>
        /// Every value set here is read back, one by one, in ShowsTextsAndHidesTheSplash.
        /// </summary>
        private static SplashAppearance Appearance(string imagePath)
        {
            SplashAppearance appearance = new SplashAppearance();
            appearance.ImagePath = imagePath;
            appearance.ViewSize = new Size(300, 200);
            appearance.LabelLocation = new Point(10, 150);
            appearance.LabelSize = new Size(280, 30);
            appearance.LabelAligment = ContentAlignment.MiddleRight;
            appearance.LabelSerializableFont = new SerializableFont(new Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold));
            appearance.BackColor = new SerializableColor(Color.Navy);
            appearance.TransparencyKey = new SerializableColor(Color.Magenta);
            return appearance;
        }

        /// <summary>
        /// Leaves label location, label size, back colour and transparency key unset; the colour
        /// test relies on the back colour staying that of a fresh SplashView.
        /// </summary>
        private static SplashAppearanceColor ColorAppearance()
        {
            SplashAppearanceColor appearance = new SplashAppearanceColor();
            appearance.ImagePath = "splash.png";
            appearance.ViewSize = new Size(320, 180);
            appearance.LabelAligment = ContentAlignment.TopLeft;
            appearance.LabelSerializableFont = new SerializableFont(new Font(FontFamily.GenericSansSerif, 9));
            appearance.Forecolor = new SerializableColor(Color.Red);
            return appearance;
        }

        [Fact]
        public void ShowsTextsAndHidesTheSplash()
        {
            SplashControler splash = new SplashControler(folder, Appearance("splash.png"));
            SplashView view = (SplashView)splash.Control;
            Assert.Equal(new Size(300, 200), view.Size);
            Assert.NotNull(view.BackgroundImage);
            Assert.Equal(new Point(10, 150), view.mLbInfo.Location);
            Assert.Equal(new Size(280, 30), view.mLbInfo.Size);
            Assert.Equal(14, view.mLbInfo.Font.Size);
            Assert.True(view.mLbInfo.Font.Bold);
            Assert.Equal(ContentAlignment.MiddleRight, view.mLbInfo.TextAlign);
            Assert.Equal(Color.Navy.ToArgb(), view.BackColor.ToArgb());
            Assert.Equal(Color.Magenta.ToArgb(), view.TransparencyKey.ToArgb());

            splash.ShowSplash();
            Assert.True(splash.Visible);
            // The label stays hidden after ShowSplash until the first setText makes it visible.
            Assert.False(view.mLbInfo.Visible);
            splash.setText("Cargando");
            Assert.True(view.mLbInfo.Visible);
            Assert.Equal("Cargando", view.mLbInfo.Text);
            splash.HideSplash();
            Assert.False(splash.Visible);
            // The test passes only if HideSplash after Dispose returns without throwing.
            splash.Dispose();
            splash.HideSplash();
        }

        [Fact]
        public void ColourVariantSetsTheTextColourOnly()
        {
            SplashControlerColor splash = new SplashControlerColor(folder, ColorAppearance());
            SplashView view = (SplashView)splash.Control;
            Assert.Equal(new Size(320, 180), view.Size);
            Assert.NotNull(view.BackgroundImage);
            Assert.Equal(Color.Red.ToArgb(), view.mLbInfo.ForeColor.ToArgb());
            Assert.Equal(new SplashView().BackColor, view.BackColor);
            splash.ShowSplash();
            splash.setText("Listo");
            Assert.Equal("Listo", view.mLbInfo.Text);
            splash.Dispose();
        }

        [Fact]
        public void NewAppearanceRelaysTheSplashAndOtherClassesAreRefused()
        {
            SplashControler splash = new SplashControler(folder, Appearance("splash.png"));
            SplashAppearance bigger = Appearance("splash.png");
            bigger.ViewSize = new Size(500, 400);
            splash.Appearance = bigger;
            Assert.Equal(new Size(500, 400), splash.Control.Size);
            // Each controller casts the new appearance to its own appearance class, so assigning
            // the other class throws InvalidCastException.
            Assert.Throws<InvalidCastException>(() => splash.Appearance = ColorAppearance());

            SplashControlerColor colorSplash = new SplashControlerColor(folder, ColorAppearance());
            Assert.Throws<InvalidCastException>(() => colorSplash.Appearance = Appearance("splash.png"));
        }

        [Fact]
        public void ImagePathIsRelativeToTheBaseUnlessAbsoluteAndMayBeMissing()
        {
            // An absolute image path loads even when the base folder "elsewhere" does not exist.
            Assert.NotNull(new SplashControler("elsewhere", Appearance(Path.Combine(folder, "splash.png"))).Control.BackgroundImage);
            // A missing file and a file that is not an image both leave BackgroundImage null
            // instead of throwing.
            Assert.Null(new SplashControler(folder, Appearance("missing.png")).Control.BackgroundImage);
            Assert.Null(new SplashControler(folder, Appearance("broken.png")).Control.BackgroundImage);
        }

        [Fact]
        public void AppearancesAreEditedUnderSplashWithTheirEditors()
        {
            foreach (object appearance in new object[] { new SplashAppearance(), new SplashAppearanceColor() })
            {
                PropertyDescriptorCollection properties = TypeDescriptor.GetProperties(appearance);
                foreach (PropertyDescriptor property in properties)
                {
                    // Every property of both appearance classes must lie in the Splash category.
                    Assert.Equal("Splash", property.Category);
                }
                Assert.IsType<RelativeFileNameEditor>(properties["ImagePath"].GetEditor(typeof(UITypeEditor)));
                Assert.IsType<SerializeFontEditor>(properties["LabelSerializableFont"].GetEditor(typeof(UITypeEditor)));
            }
        }

        [Fact]
        public void EditorsKeepTheOldValueWithoutADialog()
        {
            SerializableFont font = new SerializableFont(SystemFonts.DefaultFont);
            // With a null provider no dialog opens, so the test runs without a screen; the font
            // editor returns the very same instance.
            Assert.Same(font, new SerializeFontEditor().EditValue(null, null, font));
            Assert.Equal("splash.png", new RelativeFileNameEditor().EditValue(null, null, "splash.png"));
        }

        [Fact]
        public void ChosenFileIsRelativeOnlyBeneathTheFolder()
        {
            // Folder "/t/x" becomes "/t/x/", and "/t/x/images/splash.png" starts with it, so the
            // prefix is cut, leaving "images/splash.png".
            Assert.Equal(Path.Combine("images", "splash.png"), RelativeFileNameEditor.ToRelative(Path.Combine(folder, "images", "splash.png"), folder));
            string outside = Path.Combine(Path.GetTempPath(), "splash.png");
            // A path outside the folder comes back as its full path, which here equals the input.
            Assert.Equal(outside, RelativeFileNameEditor.ToRelative(outside, folder));
        }
    }
}
