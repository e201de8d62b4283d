/*
 * Follows the same controller flow as SplashControler but takes a SplashAppearanceColor. It builds
 * a topmost splash form, applies the appearance, shows or hides the form, and puts status text in
 * its label. It sets the label's text color rather than the form's back and transparency colors,
 * so the form keeps its designer colors. It owns the form and its background bitmap until Dispose.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using fenvavik.ViewInterfaces;
using fenvavik.utils;

namespace fenvavik.Splash
{
    public class SplashControlerColor : IViewControlerBase
    {
        private SplashView mSplashView;
        private SplashAppearanceColor mAppearance;
        private string imagesBasePath;

        public SplashControlerColor(string imagesBasePath, SplashAppearanceColor appearance)
        {
            this.mSplashView = new SplashView();
            this.mSplashView.TopMost = true;


            // Set first so that the Appearance setter below resolves ImagePath against it.
            this.ImagesBasePath = imagesBasePath;
            this.Appearance = appearance;
        }

        public void ShowSplash()
        {
            this.mSplashView.Show();
            // Repaints at once, so the splash is drawn before the caller goes on with its work.
            this.mSplashView.Refresh();
        }

        public void HideSplash()
        {
            try
            {
                mSplashView.Hide();
            }
            catch (Exception ex)
            {
                Console.WriteLine(ex.StackTrace);
            }
        }

        public Boolean Visible
        {
            get { return mSplashView.Visible; }
        }

        public void setText(string info)
        {
            // The label is hidden by each Appearance assignment and shown again by the next
            // message.
            this.mSplashView.mLbInfo.Visible = true;
            this.mSplashView.mLbInfo.Text = info;
            this.mSplashView.Refresh();
        }

        public void Dispose()
        {
            // The view does not dispose its background image, which holds the image file open.
            Image image = mSplashView.BackgroundImage;
            mSplashView.Dispose();
            if (image != null)
            {
                image.Dispose();
            }
        }



        public IAppearanceBase Appearance
        {
            set
            {
                // Only a SplashAppearanceColor is accepted; any other type fails the cast.
                this.mAppearance = (SplashAppearanceColor)value;
                this.mSplashView.Size = this.mAppearance.ViewSize;

                // Kept until the new bitmap is in place and then disposed, so the form never shows
                // a released image and the old file is freed.
                Image oldImage = this.mSplashView.BackgroundImage;
                this.mSplashView.BackgroundImage = TryLoadBitmap(this.mAppearance.ImagePath);
                if (oldImage != null)
                {
                    oldImage.Dispose();
                }

                this.mSplashView.mLbInfo.Location = this.mAppearance.LabelLocation;
                this.mSplashView.mLbInfo.Size = this.mAppearance.LabelSize;
                this.mSplashView.mLbInfo.Font = this.mAppearance.LabelSerializableFont.getFont();
                this.mSplashView.mLbInfo.TextAlign = this.mAppearance.LabelAligment;
                this.mSplashView.mLbInfo.Visible = false;
                this.mSplashView.AutoScale = false;
                // The label's BackColor is Transparent, so only this text color and the background
                // image decide how the text looks.
                this.mSplashView.mLbInfo.ForeColor = this.mAppearance.Forecolor.getColor();
                this.mSplashView.Refresh();

            }
            get { return mAppearance; }
        }

        public ContainerControl Control
        {
            get { return this.mSplashView; }
        }

        public string ImagesBasePath
        {
            get { return imagesBasePath; }
            set { imagesBasePath = value; }
        }

        internal Bitmap TryLoadBitmap(String path)
        {
            String actualPath = path;

            if (this.imagesBasePath != null && path != null)
            {
                // A relative ImagePath such as logo.png is joined to the base; a rooted one is
                // used as it stands.
                actualPath = Path.Combine(this.imagesBasePath, path);
            }

            if (File.Exists(actualPath))
            {
                try
                {
                    // The bitmap keeps its file open until it is disposed, so Dispose and the
                    // Appearance setter release it; load failures return null.
                    return new Bitmap(actualPath);
                }
                catch
                {
                }
            }
            return null;
        }

    }
}
