/*
 * A scale whose fonts come from a fixed set of single-character codes rather than from installed
 * font names. It supports italic, underline, strikeout, inverse, font name and alignment, but not
 * bold or point size. initFontNameCombo fills gardevanComboBoxFonts with one preview entry per
 * code in Constants.XS_GARDEVAN_FONTS_AVAILABLE, in that list's order. The font-table, point-size
 * and size-combo overrides do nothing here, and BuildXtraFontTableIndex always returns an empty
 * string.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Localisation;

namespace TextEditor.Objects.Scales
{
	internal class XSSeriesScale: Scale
	{
    public Dictionary<string, string> XtraFont2ABML { get; set; }

    /// <summary>
    /// Point size is off because each font code fixes its own size and style in its preview font,
    /// as the table in initFontNameCombo shows.
    /// </summary>
    public XSSeriesScale(string text, List<string> additonalFonts) : base(text, additonalFonts)
    {
      isBoldSupported = false;
      isItalicSupported = true;
      isUnderlineSupported = true;
      isStrikeoutSupported = true;
      isInverseSupported = true;

      isFontNameSupported = true;
      isPointSizeSupported = false;

      isAlignmentSupported = true;
    }

    /// <summary>
    /// No font table index is produced for this scale, whatever font is passed in.
    /// </summary>
    protected override string BuildXtraFontTableIndex(Font cf)
    {
      return "";
    }

    /// <summary>
    /// Font table tags read from ABML are ignored, so no code-to-font entries are recorded.
    /// </summary>
    protected override void BuildXtraFontTableList(System.String abmlformat)
    {

    }

    /// <summary>
    /// Point size tags have no effect on the RTF for this scale.
    /// </summary>
    protected override void SetRTFPointSize(string abmlformat)
    {
    }

    /// <summary>
    /// The size combo is left empty, matching isPointSizeSupported being false.
    /// </summary>
    protected override void initFontSizeCombo()
    {
    }

    /// <summary>
    /// Each code is turned into a preview Font by the switch, and the code is stored as the entry's
    /// ID so ABML refers to fonts by code alone.
    /// </summary>
    protected override void initFontNameCombo()
    {
      // Every switch branch assigns fSize, including default, so the value added below is never
      // the initial null.
      Font fSize = null;
      foreach (string fontAvailable in Constants.XS_GARDEVAN_FONTS_AVAILABLE)
      {
        // Codes match exactly and are case-sensitive. For example "C" gives a 9-point bold
        // preview, while a code not listed, such as "a", falls to the default 8-point regular
        // preview.
        switch (fontAvailable)
        {
          case "1": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 3, FontStyle.Regular); break;
          case "2": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 4, FontStyle.Regular); break;
          case "3": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 4, FontStyle.Bold); break;
          case "4": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 5, FontStyle.Regular); break;
          case "5": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 6, FontStyle.Regular); break;
          case "6": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 8, FontStyle.Regular); break;
          case "7": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 8, FontStyle.Bold); break;
          case "8": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 9, FontStyle.Regular); break;
          case "A": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 6, FontStyle.Regular); break;
          case "B": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 7, FontStyle.Regular); break;
          case "C": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 9, FontStyle.Bold); break;
          case "D": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 8, FontStyle.Regular); break;
          case "E": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 12, FontStyle.Regular); break;
          case "F": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 14, FontStyle.Regular); break;
          case "G": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 15, FontStyle.Regular); break;
          case "H": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 10, FontStyle.Regular); break;
          case "I": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 14, FontStyle.Regular); break;
          case "J": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 28, FontStyle.Regular); break;
          case "K": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 30, FontStyle.Regular); break;
          case "L": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 26, FontStyle.Regular); break;
          case "M": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 13, FontStyle.Regular); break;
          case "N": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 15, FontStyle.Regular); break;
          case "O": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 15, FontStyle.Bold); break;
          case "P": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 17, FontStyle.Regular); break;
          case "Q": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 24, FontStyle.Regular); break;
          case "R": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 30, FontStyle.Regular); break;
          case "S": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 30, FontStyle.Bold); break;
          case "T": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 34, FontStyle.Regular); break;
          // Codes "U" to "X" use a third family at the largest sizes, 50 to 62 points.
          case "U": fSize = new Font(Constants.XTRA_FONT_STEELFISH_AB, 50, FontStyle.Regular); break;
          case "V": fSize = new Font(Constants.XTRA_FONT_STEELFISH_AB, 56, FontStyle.Regular); break;
          case "W": fSize = new Font(Constants.XTRA_FONT_STEELFISH_AB, 50, FontStyle.Bold); break;
          case "X": fSize = new Font(Constants.XTRA_FONT_STEELFISH_AB, 62, FontStyle.Regular); break;
          default: fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 8, FontStyle.Regular); break;
        }
        // The ID stored is the bare code, such as "A", while the shown name reads "Gardevan Font
        // A".
        gardevanComboBoxFonts.Add(new GardevanFont(fSize, string.Format("Gardevan Font {0}", fontAvailable), fontAvailable, true));
      }

    }

	}
}
