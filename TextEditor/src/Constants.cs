using System;
using System.Drawing;

namespace TextEditor
{
    /// <summary>
    /// ABML markers, scale names, fonts, zoom limits and highlight colours shared by the editor.
    /// </summary>
    public static class Constants
    {
        // ABML elements are ESC<...>; substitution codes are %%+ID%%
        public const string ESC_BEGIN = "\u001B<";
        public const string ESC_END = ">";
        public const string SUBSTITUTION_CODE_BEGIN = "%%+";
        public const string SUBSTITUTION_CODE_END = "%%";
        public const string FONT_BEGIN = "F";
        public const string ABML_CODE_REGEX_TAG_STRIP = "^\u001B<(.*)>$";

        public const string ALIGN_LEFT = "L";
        public const string ALIGN_CENTER = "C";
        public const string ALIGN_RIGHT = "R";
        public const string SOFT_LINEFEED = "S";
        public const string ABML_LINEFEED_LEFT = ESC_BEGIN + ALIGN_LEFT + ESC_END;
        public const string ABML_LINEFEED_CENTRALISED = ESC_BEGIN + ALIGN_CENTER + ESC_END;

        // prefixes of the printer (font file) name handed in by the host
        public const string SCALE_TYPE_PLAINTEXT = "PlainText";
        public const string SCALE_TYPE_MSERIES = "MSERIES";
        public const string SCALE_TYPE_XSSERIES = "XS";

        public static readonly string APPLICATION_LOCATION = AppDomain.CurrentDomain.BaseDirectory;

        // the "no font" entry: the default font of a new RichTextBox, for which no font tags are written
        public const string NO_FONT_FAMILY = "Microsoft Sans Serif";
        public const float NO_FONT_SIZE = 8.25f;
        public const string NO_FONT_DISPLAYNAME = "Default";

        public const string XTRA_FONT_DEJAVU_SANS_AB = "DejaVu Sans AB";
        public const string XTRA_FONT_STEELFISH_AB = "Steelfish AB";
        public const string XTRA_FONT_GNUOLANE_FREE = "Gnuolane Free";
        public const string XTRA_FONT_GNUOLANE_FREE_AB = "Gnuolane Free AB";

        public static readonly string[] XS_GARDEVAN_FONTS_AVAILABLE =
        {
            "1", "2", "3", "4", "5", "6", "7", "8", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L",
            "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X"
        };

        // ascending, as Scale.getNearestPointSize expects
        public static readonly string[] XTRA_GARDEVAN_POINTSIZE_AVAILABLE =
        {
            "8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"
        };

        public const float ZOOM_RESET = 1.0f;
        public const float ZOOM_INCREMENT = 0.25f;
        public const float ZOOM_MINIMUM = 0.5f;
        public const float ZOOM_MAXIMUM = 4.0f;

        public static readonly Color INVERSE_COLOR_FORE = Color.White;
        public static readonly Color INVERSE_COLOR_BACK = Color.Black;
        public static readonly Color SUBSTITUTIONCODE_COLOR_FORE = Color.Blue;
        public static readonly Color SUBSTITUTIONCODE_COLOR_BACK = Color.LightGray;
        public static readonly Color SUBSTITUTIONCODE_COLOR_INVERSE_FORE = Color.LightGray;
        public static readonly Color SUBSTITUTIONCODE_COLOR_INVERSE_BACK = Color.Blue;
    }
}
