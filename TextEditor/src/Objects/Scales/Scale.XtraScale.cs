/*
 * A scale with the fullest formatting of the three: bold, italic, underline, strikeout, font
 * names, point sizes and alignment, but not inverse. The font combo holds the caller's additional
 * fonts followed by the fixed single-character font codes, and the size combo comes from
 * Constants.XTRA_GARDEVAN_POINTSIZE_AVAILABLE. Font tables round-trip through XtraFontTableIndex,
 * which maps a number to a font ID. BuildXtraFontTableList fills it from an ABML tag, and
 * BuildXtraFontTableIndex writes back only the entries whose numbers are in UsedFonts. The font
 * combo must be filled before BuildXtraFontTableList runs, because only IDs already in the combo
 * are accepted.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Localisation;

namespace TextEditor.Objects.Scales
{
	internal class XtraScale : Scale
	{
    /// <summary>
    /// Everything is supported except inverse.
    /// </summary>
    public XtraScale(string text, List<string> additonalFonts) : base(text, additonalFonts)
    {
      isBoldSupported = true;
      isItalicSupported = true;
      isUnderlineSupported = true;
      isStrikeoutSupported = true;
      isInverseSupported = false ;

      isFontNameSupported = true;
      isPointSizeSupported = true;

      isAlignmentSupported = true;
    }

    /// <summary>
    /// Entries are added in a fixed order: additional fonts first, then the coded fonts.
    /// </summary>
    protected override void initFontNameCombo()
    {
      Font fSize = null;
      // A null additional-font list is skipped, leaving only the coded fonts.
      if (m_AdditonalFonts !=null)
      {
        foreach (string font in m_AdditonalFonts)
        {
          // Additional fonts use their own name as both shown name and ID, with a 12-point
          // preview, and are added with false where coded fonts pass true.
          fSize = new Font(font, 12f);
          gardevanComboBoxFonts.Add(new GardevanFont(fSize,font,font, false));
        }
      }
      foreach (string fontAvailable in Constants.XS_GARDEVAN_FONTS_AVAILABLE)
      {
        // A code that is not listed falls to the default 8-point regular preview, so every code
        // still gets an entry.
        switch (fontAvailable)
        {
          case "1": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 3, FontStyle.Regular);  break;
          case "2": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 4, FontStyle.Regular);  break;
          case "3": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 4, FontStyle.Bold);     break;
          case "4": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 5, FontStyle.Regular);  break;
          case "5": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 6, FontStyle.Regular); break;
          case "6": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 8, FontStyle.Regular); break;
          case "7": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 8, FontStyle.Bold);    break;
          case "8": fSize = new Font(Constants.XTRA_FONT_GNUOLANE_FREE_AB, 9, FontStyle.Regular); break;
          case "A": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 6, FontStyle.Regular);  break;
          case "B": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 7, FontStyle.Regular);  break;
          case "C": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 9, FontStyle.Bold);     break;
          case "D": fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 8, FontStyle.Regular);  break;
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
          case "U": fSize = new Font(Constants.XTRA_FONT_STEELFISH_AB, 50, FontStyle.Regular); break;
          case "V": fSize = new Font(Constants.XTRA_FONT_STEELFISH_AB, 56, FontStyle.Regular); break;
          case "W": fSize = new Font(Constants.XTRA_FONT_STEELFISH_AB, 50, FontStyle.Bold); break;
          case "X": fSize = new Font(Constants.XTRA_FONT_STEELFISH_AB, 62, FontStyle.Regular); break;
          default: fSize = new Font(Constants.XTRA_FONT_DEJAVU_SANS_AB, 8, FontStyle.Regular); break;
        }
        gardevanComboBoxFonts.Add(new GardevanFont(fSize, string.Format("Gardevan Font {0}", fontAvailable), fontAvailable, true));
      }
    }

    protected override void initFontSizeCombo()
    {
      // Sizes are added as strings, in the constant list's order.
      foreach (string s in Constants.XTRA_GARDEVAN_POINTSIZE_AVAILABLE)
      {
        gardevanComboBoxFontSizes.Add(s);
      }
    }

    protected override void SetRTFPointSize(string abmlformat)
    {
      // The caret moves to the end with an empty selection, so only text appended afterwards takes
      // the new size.
      int caretPosition = RTFText.Text.Length;

      RTFText.SelectionStart = caretPosition;
      RTFText.SelectionLength = 0;

      // The first run of one to three digits is taken: for "12" the size is 12, and for "1234"
      // only "123" matches. A format with no digits gives an empty Value, and float.Parse then
      // throws FormatException.
      Regex ptRegex = new Regex(@"\d{1,3}");
      Match ptMatch = ptRegex.Match(abmlformat);

      float fontSize = float.Parse(ptMatch.Value.ToString());
      // Family and style come from the current selection font, so only the size changes.
      Font pointFont = new System.Drawing.Font(RTFText.SelectionFont.FontFamily, fontSize, RTFText.SelectionFont.Style);
      RTFText.SelectionFont = pointFont;
    }

    protected override string BuildXtraFontTableIndex(Font cf)
    {
      // The output is ESC_BEGIN, FontTableTag and ";", then "number, id;" for each used entry,
      // then ESC_END. For example, with entries 1→"A" and 2→"B" and only 2 in UsedFonts, the body
      // is "2, B;".
      StringBuilder sb = new StringBuilder();
      sb.AppendFormat("{0}{1}{2}", Constants.ESC_BEGIN, FontTableTag, ";");
      Boolean found = false;

      foreach (KeyValuePair<int, String> kvp in XtraFontTableIndex)
      {
        if (UsedFonts.Contains(kvp.Key))
        {
          sb.AppendFormat("{0}, {1}{2}", kvp.Key, kvp.Value, ";");
          found = true;
        }
      }
      sb.AppendFormat("{0}", Constants.ESC_END);

      // When no entry is in use, an empty string is returned instead of a table with no entries.
      if (!found)
      {
        return "";
      }

      return sb.ToString();
    }

    protected override void BuildXtraFontTableList(System.String abmlformat)
    {
      // Element 0 holds the text before the first ";", the tag itself in the layout
      // BuildXtraFontTableIndex writes, so the loop starts at 1.
      String[] Groups = abmlformat.Split(';');

      // The pattern needs digits, a comma and one whitespace character before the ID, so "2, B"
      // gives number 2 and ID "B", while "2,B" does not match and is skipped.
      Regex FontRegex = new Regex(@"(\d+),\s(.+)");

      for (Int32 index = 1; index < Groups.Length; index++)
      {
        Match ItemsRegexMatch = FontRegex.Match(Groups[index]);
        
         if (ItemsRegexMatch.Success)
         {
           // The set of IDs is rebuilt from the current combo entries for each matching group.
           HashSet<string> availableFonts = new HashSet<string>();
           foreach (GardevanFont gardevanFont in gardevanComboBoxFonts)
           {
             availableFonts.Add(gardevanFont.ID);
           }

           // The first entry for a number wins and later ones with the same number are ignored.
           // IDs not present in the combo are dropped. A digit run too large for Int32 makes Parse
           // throw OverflowException.
           if (!XtraFontTableIndex.ContainsKey(Int32.Parse(ItemsRegexMatch.Groups[1].ToString())) && availableFonts.Contains(ItemsRegexMatch.Groups[2].ToString()))
           {
             XtraFontTableIndex.Add(Int32.Parse(ItemsRegexMatch.Groups[1].ToString()), ItemsRegexMatch.Groups[2].ToString());
           }
         }
	   }
    }


  }
}
