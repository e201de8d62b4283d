using System;
using System.Drawing;
using System.Threading;
using fenvavik.Splash;
using fenvavik.utils;

namespace SplashExample
{
    /// <summary>
    /// Shows a splash from a SplashAppearance, then one from a SplashAppearanceColor, each with a
    /// few status texts. Usage: SplashExample.exe FOLDER IMAGE, where IMAGE lies in FOLDER.
    /// DoEvents after each text lets Mono map and paint the label while the program sleeps.
    /// </summary>
    static class Program
    {
        static readonly string[] Steps = { "Cargando...", "Conectando...", "Listo" };

        [STAThread]
        static void Main(string[] args)
        {
            SplashAppearance appearance = new SplashAppearance();
            appearance.ImagePath = args[1];
            appearance.ViewSize = new Size(400, 250);
            appearance.LabelLocation = new Point(20, 200);
            appearance.LabelSize = new Size(360, 30);
            appearance.LabelAligment = ContentAlignment.MiddleCenter;
            appearance.LabelSerializableFont = new SerializableFont(new Font(FontFamily.GenericSansSerif, 12));
            appearance.BackColor = new SerializableColor(Color.White);
            appearance.TransparencyKey = new SerializableColor(Color.Magenta);

            SplashControler splash = new SplashControler(args[0], appearance);
            ShowSteps(splash.ShowSplash, splash.setText, splash.HideSplash, splash.Dispose);

            SplashAppearanceColor colorAppearance = new SplashAppearanceColor();
            colorAppearance.ImagePath = args[1];
            colorAppearance.ViewSize = appearance.ViewSize;
            colorAppearance.LabelLocation = appearance.LabelLocation;
            colorAppearance.LabelSize = appearance.LabelSize;
            colorAppearance.LabelAligment = ContentAlignment.MiddleLeft;
            colorAppearance.LabelSerializableFont = appearance.LabelSerializableFont;
            colorAppearance.Forecolor = new SerializableColor(Color.DarkBlue);

            SplashControlerColor colorSplash = new SplashControlerColor(args[0], colorAppearance);
            ShowSteps(colorSplash.ShowSplash, colorSplash.setText, colorSplash.HideSplash, colorSplash.Dispose);
        }

        /// <summary>
        /// The two controllers share no interface for these calls, so each hands them in.
        /// </summary>
        static void ShowSteps(Action show, Action<string> setText, Action hide, Action dispose)
        {
            show();
            foreach (string step in Steps)
            {
                setText(step);
                System.Windows.Forms.Application.DoEvents();
                Thread.Sleep(1000);
            }
            hide();
            dispose();
        }
    }
}
