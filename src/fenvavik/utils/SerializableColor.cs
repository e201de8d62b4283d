using System;
using System.Drawing;

namespace fenvavik.utils
{
    /// <summary>
    /// A colour kept as its ARGB value, so a serializer can store it.
    /// </summary>
    [Serializable]
    public class SerializableColor
    {
        private int argb;

        public SerializableColor(Color color)
        {
            this.argb = color.ToArgb();
        }

        public Color getColor()
        {
            return Color.FromArgb(argb);
        }
    }
}
