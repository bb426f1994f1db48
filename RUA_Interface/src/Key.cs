/*
 * Holds the scan code, colours, font and caption of one key as public fields that the constructor
 * sets and that stay writable afterward.
 */
using System.Drawing;

namespace RUA_Interface
{
    class Key
    {
        public int ScanCode;
        public Color BackgroundColour;
        public Color ForegroundColour;
        public string FontName;
        public int FontSize;
        public string Text;
        public Key(int ScanCode, Color BackgroundColour, Color ForegroundColour, string FontName, int FontSize, string Text)
        {
            this.ScanCode = ScanCode;
            this.BackgroundColour = BackgroundColour;
            this.ForegroundColour = ForegroundColour;
            this.FontName = FontName;
            this.FontSize = FontSize;
            this.Text = Text;
        }
    }
}
