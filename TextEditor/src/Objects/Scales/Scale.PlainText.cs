/*
 * A scale that supports no character formatting, only plain characters, alignment and soft line
 * feeds. ConvertRTFToABML walks the editor's text one character at a time on a private copy of the
 * control and builds ABMLString. ConvertABMLToRTF does the reverse: it resets RTFText to one fixed
 * 12-point font and left alignment, then replays ABMLString through a small state machine. The
 * font table, point size and combo overrides are empty, so this scale contributes no fonts or
 * sizes.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using System.Drawing;
namespace TextEditor.Objects.Scales
{
  internal class PlainText : Scale
  {
    /// <summary>
    /// All eight support flags are cleared, so no style, size, font name or alignment option is
    /// offered for this scale.
    /// </summary>
    public PlainText(string text, List<string> additonalFonts) : base(text, additonalFonts)
    {
      isBoldSupported = false;
      isItalicSupported = false;
      isUnderlineSupported = false;
      isStrikeoutSupported = false;
      isInverseSupported = false;
      isPointSizeSupported = false;
      isFontNameSupported = false;
      isAlignmentSupported = false;

    }

    public override void ConvertRTFToABML(GardevanCustomRTFControl gardevanCustomRTF)
    {

      // Selections are made on this disposable copy, so the caller's control keeps its own
      // selection and caret.
      using (GardevanCustomRTFControl localRTF = new GardevanCustomRTFControl())
      {
        // This reads the RTF into abml.
        StringBuilder sb = new StringBuilder();

        int max = gardevanCustomRTF.TextLength;
        int index = 0;
        localRTF.Rtf = gardevanCustomRTF.Rtf;
        // The loop never advances index itself, so ParseOutSubCode, which gets index by ref, must
        // move it forward on each call.
        while (index < max)
        {
          localRTF.Select(index, 1);

          string ch = localRTF.SelectedText;
          ParseOutSubCode(ref index, sb, localRTF, ref ch, this.deweyCode);

        }

        ABMLString = sb.ToString();
        // Each "\n" becomes "\r", so "a\nb" is stored as "a\rb".
        ABMLString = ABMLString.Replace("\n", "\r");
      }
    }

    protected override string BuildXtraFontTableIndex(Font cf)
    {
      return "";
    }

    protected override void BuildXtraFontTableList(System.String abmlformat)
    {

    }

    protected override void SetRTFPointSize(string abmlformat)
    {
    }

    protected override void initFontSizeCombo()
    {

    }

    protected override void initFontNameCombo()
    {

    }

    public override void ConvertABMLToRTF(bool convertSubCodes = true)
    {
      // The control is cleared and focused before the font is set, so all appended text uses that
      // font.
      RTFText.Clear();
      RTFText.Select();

      RTFText.Font = new System.Drawing.Font(Constants.XTRA_FONT_GNUOLANE_FREE, 12f, FontStyle.Regular, GraphicsUnit.Point);
      RTFText.SelectionAlignment = HorizontalAlignment.Left;

      int index = 0;
      int max = ABMLString.Length;
      int subindex = 0;
      string formatstring = "";
      // In Normal state characters are copied through. A begin element switches to StartABML,
      // where characters collect into formatstring until an end element hands it to
      // parsePlainABMLFormat.
      ParseState state = ParseState.Normal;

      while (index < max)
      {
        if (isBeginElement(index, out subindex))
        {
          state = ParseState.StartABML;
          index += subindex;
          formatstring = "";
        }
        else if (isEndElement(index, out subindex) && state == ParseState.StartABML)
        {
          parsePlainABMLFormat(formatstring);
          index += subindex;
          state = ParseState.Normal;

        }
        else if (state == ParseState.StartABML)
        {
          formatstring += ABMLString.Substring(index, 1);
          index += 1;
        }
        else if (convertSubCodes && isBeginSubstitutionCodeElement(index, out subindex))
        {
          ReadSubstitutionCode(ref index, ref max, subindex, ref formatstring);
        }
        else if (state == ParseState.Normal)
        {
          RTFText.AppendText(ABMLString.Substring(index, 1));
          index += 1;
        }

      }

    }

    /// <summary>
    /// Only the three alignment tags and the soft line feed tag are acted on; any other format
    /// string is ignored. Each test runs independently, so a string matching several tags calls
    /// setRTFLinefeed once for each match.
    /// </summary>
    private void parsePlainABMLFormat(string abmlformat)
    {
      if (isGeneralMatch(abmlformat, LeftAlignTag))
      {
        setRTFLinefeed(HorizontalAlignment.Left);
      }

      if (isGeneralMatch(abmlformat, CentreAlignTag))
      {
        setRTFLinefeed(HorizontalAlignment.Center);
      }

      if (isGeneralMatch(abmlformat, RightAlignTag))
      {
        setRTFLinefeed(HorizontalAlignment.Right);
      }

      if (isGeneralMatch(abmlformat, SoftLineFeedTag))
      {
        setRTFLinefeed(HorizontalAlignment.Left);
      }
    }

  }
}
