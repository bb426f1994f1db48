using System.Drawing;

namespace TextEditor.Objects
{
    /// <summary>
    /// A font offered in the font combo: the preview font, the name shown and the ID written to ABML
    /// (an M-series font code such as "A", or a font name).
    /// </summary>
    public class GardevanFont
    {
        public GardevanFont(Font font, string displayName, string id, bool isMseriesFont)
        {
            this.font = font;
            DisplayName = displayName;
            ID = id;
            this.isMseriesFont = isMseriesFont;
        }

        public Font font { get; set; }

        public string DisplayName { get; set; }

        public string ID { get; set; }

        public bool isMseriesFont { get; set; }
    }
}
