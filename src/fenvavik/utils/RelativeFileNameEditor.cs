using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.IO;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace fenvavik.utils
{
    /// <summary>
    /// Property grid editor for an image path: a file dialog. The chosen file is given relative to
    /// the program's folder when it lies beneath it, else as its full path, which then replaces the
    /// controller's images base path. Cancelled, or outside a property grid, the value stays.
    /// Mono's FileNameEditor is not implemented, so the dialog is opened here.
    /// </summary>
    public class RelativeFileNameEditor : UITypeEditor
    {
        public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
        {
            return UITypeEditorEditStyle.Modal;
        }

        public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            if (provider == null || provider.GetService(typeof(IWindowsFormsEditorService)) == null)
            {
                return value;
            }
            using (OpenFileDialog dialog = new OpenFileDialog())
            {
                if (dialog.ShowDialog() != DialogResult.OK)
                {
                    return value;
                }
                return ToRelative(dialog.FileName, Application.StartupPath);
            }
        }

        internal static string ToRelative(string path, string folder)
        {
            string fullPath = Path.GetFullPath(path);
            string fullFolder = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
            if (fullPath.StartsWith(fullFolder, StringComparison.OrdinalIgnoreCase))
            {
                return fullPath.Substring(fullFolder.Length);
            }
            return fullPath;
        }
    }
}
