using System;
using System.ComponentModel;
using System.IO;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace fenvavik.utils
{
    /// <summary>
    /// Property grid editor for an image path. The chosen file is given relative to the program's
    /// folder when it lies beneath it, else as its full path, which then replaces the controller's
    /// images base path.
    /// </summary>
    public class RelativeFileNameEditor : FileNameEditor
    {
        public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            object chosen = base.EditValue(context, provider, value);
            if (chosen == value)
            {
                return value;
            }
            return ToRelative((string)chosen, Application.StartupPath);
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
