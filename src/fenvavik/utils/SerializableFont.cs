using System;
using System.Drawing;

namespace fenvavik.utils
{
    /// <summary>
    /// A font kept as plain values, so a serializer can store it.
    /// </summary>
    [Serializable]
    public class SerializableFont
    {
        private string familyName;
        private float size;
        private FontStyle style;

        public SerializableFont(Font font)
        {
            this.familyName = font.FontFamily.Name;
            this.size = font.Size;
            this.style = font.Style;
        }

        public Font getFont()
        {
            return new Font(familyName, size, style);
        }
    }
}
