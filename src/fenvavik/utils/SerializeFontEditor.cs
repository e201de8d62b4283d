using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms.Design;

namespace fenvavik.utils
{
    /// <summary>
    /// Property grid editor for a SerializableFont: a font dialog on the wrapped font. A new
    /// SerializableFont is returned for the chosen font, the old value when cancelled or outside a
    /// property grid (Mono's FontEditor opens its dialog even there).
    /// </summary>
    public class SerializeFontEditor : FontEditor
    {
        public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            if (provider == null || provider.GetService(typeof(IWindowsFormsEditorService)) == null)
            {
                return value;
            }
            SerializableFont old = value as SerializableFont;
            Font font = old == null ? null : old.getFont();
            Font chosen = base.EditValue(context, provider, font) as Font;
            if (chosen == null || chosen == font)
            {
                return value;
            }
            return new SerializableFont(chosen);
        }
    }
}
