/*
 * Converts text between an escape-tagged markup string (ABMLString) and a rich text control
 * (RTFText). Derived classes supply the font table, the font lists and point size handling through
 * the abstract members. ConvertABMLToRTF walks ABMLString one character at a time.
 * Escape-delimited elements are stripped by the regex and applied by parseABMLFormat to the end of
 * RTFText. Substitution-code blocks are looked up in deweyCode and appended as braced
 * descriptions, and other characters are appended as text. ConvertRTFToABML goes the other way: it
 * selects one character at a time in a copy of the control and writes a tag only where font, style
 * or inverse state differs from the previous character.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using TextEditor.Objects.SubstitutionCode;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Linq;
using Localisation;
using log4net;

namespace TextEditor.Objects
{
    /// <summary>
    /// Holds the shared conversion state. ABMLString is both the input of ConvertABMLToRTF and the
    /// output of ConvertRTFToABML, and RTFText is the control the markup is rendered into. The
    /// is...Supported flags are consulted by parseABMLFormat for bold and inverse handling.
    /// </summary>
    public abstract class Scale
    {
        /// <summary>
        /// Built from ABML_CODE_REGEX_TAG_STRIP in the constructor. parseABMLCode takes group 1 of
        /// its match as the tag body, so the pattern has to capture the text between the escape
        /// markers in that group.
        /// </summary>
        private readonly Regex regex;          //strips of the esctags from a abml scale string 
        /// <summary>
        /// Holds the last result of regex; it is only read straight after parseABMLCode sets it.
        /// </summary>
        private Match match;

        /// <summary>
        /// Static, because the static ParseOutSubCode writes to it.
        /// </summary>
        private static readonly ILog m_Logger =
        LogManager.GetLogger
        (System.Reflection.MethodBase.GetCurrentMethod().DeclaringType);
        /// <summary>
        /// Font family names given to the constructor. createTableIndex numbers them from 0 in list
        /// order into XtraFontTableIndex. When this is null the table stays empty.
        /// </summary>
        protected List<String> m_AdditonalFonts;

        #region properties

        /// <summary>
        /// Starts with one placeholder entry added in initFonts, then initFontNameCombo adds to it.
        /// getRtfFontFromABML, getGardevanFontFromRtf and isMSeriesFont scan it in list order, so
        /// for each of them the first matching entry wins.
        /// </summary>
        public List<GardevanFont> gardevanComboBoxFonts { get; set; }

        public List<string> gardevanComboBoxFontSizes { get; set; }

        public String SoftLineFeedTag { get; set; }
        public String LeftAlignTag { get; set; }
        public String CentreAlignTag { get; set; }
        public String RightAlignTag { get; set; }
        public String BoldONTag { get; set; }
        public String BoldOFFTag { get; set; }
        public String BoldOrHighlightONTag { get; set; }
        public String BoldOrHighlightOFFTag { get; set; }
        public String ItalicONTag { get; set; }
        public String ItalicOFFTag { get; set; }
        public String UnderlineONTag { get; set; }
        public String UnderlineOFFTag { get; set; }
        public String StrikeOutONTag { get; set; }
        public String StrikeOutOFFTag { get; set; }
        public String InverseONTag { get; set; }
        public String InverseOFFTag { get; set; }
        public String BorderONTag { get; set; }
        public String BorderOFFTag { get; set; }

        /// <summary>
        /// Maps a font number to a family name. ConvertRTFToABML rebuilds it through
        /// createTableIndex before each conversion. getXtraFont looks it up by name, and
        /// SetRTFFontFamily looks it up by number.
        /// </summary>
        public Dictionary<int, String> XtraFontTableIndex { get; set; }

        public String FontTableTag { get; set; }

        public String FontNumberTag { get; set; }

        public String CodePageTag { get; set; }

        public String PointSizeTag { get; set; }

        public FontMap DefaultFontMap { get; set; }

        public HorizontalAlignment DefaultAlignment { get; set; }

        public GardevanCustomRTFControl RTFText { get; set; }

        /// <summary>
        /// Working markup: it is read by ConvertABMLToRTF and replaced with the generated markup at
        /// the end of ConvertRTFToABML. isElement reads it directly, so it has to be set before any
        /// parse.
        /// </summary>
        public String ABMLString { get; set; }

        /// <summary>
        /// Within this class it is set only in the constructor, so it keeps the text the object was
        /// created with.
        /// </summary>
        public String ABMLStringOriginal { get; set; }

        /// <summary>
        /// Bold is currently not supported if true then may use highlight
        /// </summary>
        public bool isBoldSupported { get; set; }

        public bool isItalicSupported { get; set; }

        public bool isUnderlineSupported { get; set; }

        public bool isStrikeoutSupported { get; set; }

        public bool isInverseSupported { get; set; }

        public bool isFontNameSupported { get; set; }

        public bool isPointSizeSupported { get; set; }

        public bool isAlignmentSupported { get; set; }

        /// <summary>
        /// Must be set before any conversion that meets a substitution code, because
        /// parseSubstitutionCode and ParseOutSubCode call it directly.
        /// </summary>
        public DeweyCodeFile deweyCode { get; set; }

        #endregion

        #region abstract methods

        /// <summary>
        /// Returns the text that ConvertRTFToABML puts at the very start of the generated markup,
        /// given the font of the last character converted.
        /// </summary>
        protected abstract String BuildXtraFontTableIndex(Font cf);

        /// <summary>
        /// Called from parseABMLFormat when the tag body starts with FontTableTag followed by a
        /// semicolon; it receives the whole body.
        /// </summary>
        protected abstract void BuildXtraFontTableList(String abmlformat);

        /// <summary>
        /// This and initFontNameCombo run from the base constructor through initFonts. That is
        /// before the derived constructor body and before initABMLTags, so implementations see the
        /// tag properties still null.
        /// </summary>
        protected abstract void initFontSizeCombo();

        protected abstract void initFontNameCombo();

        /// <summary>
        /// Called from parseABMLFormat for a body that starts with PointSizeTag followed by one to
        /// three digits.
        /// </summary>
        protected abstract void SetRTFPointSize(string abmlformat);

        #endregion

        #region constructor

        /// <summary>
        /// The order of steps matters. The collections must exist before initFonts, which adds the
        /// placeholder font and calls the abstract initialisers that fill them. initABMLTags runs
        /// last.
        /// </summary>
        public Scale(string text, List<String> additonalFonts)
        {
            regex = new Regex(Constants.ABML_CODE_REGEX_TAG_STRIP);
            RTFText = new GardevanCustomRTFControl { IsLoading = true };
            ABMLString = text;
            ABMLStringOriginal = text; // make a copy of the abml text
            m_AdditonalFonts = additonalFonts;
            gardevanComboBoxFonts = new List<GardevanFont>();
            gardevanComboBoxFontSizes = new List<String>();
            XtraFontTableIndex = new Dictionary<int, string>();
            initFonts();
            initABMLTags();
        }

        #endregion//constructor

        /// <summary>
        /// Font numbers written by getXtraFont during the current RTF to ABML conversion.
        /// createTableIndex clears it. BuildXtraFontTableIndex is called after the character loop,
        /// so it sees the complete set.
        /// </summary>
        protected HashSet<Int32> UsedFonts = new HashSet<int>();

        #region Fields

        /// <summary>
        /// Assigns the tag names that parseABMLFormat and ValidateABMLFormat compare against and
        /// that the get...Style methods write back. Most OFF tags are the ON tag with a trailing o,
        /// which is why isGeneralMatch compares whole strings and not prefixes.
        /// </summary>
        private void initABMLTags()
        {
            LeftAlignTag = Constants.ALIGN_LEFT;
            CentreAlignTag = Constants.ALIGN_CENTER;
            RightAlignTag = Constants.ALIGN_RIGHT;
            SoftLineFeedTag = Constants.SOFT_LINEFEED;

            FontTableTag = "Wft";
            FontNumberTag = "Wf";
            CodePageTag = "WC";
            PointSizeTag = "Wp";

            BoldONTag = "Wb";
            BoldOFFTag = "Wbo";

            BoldOrHighlightONTag = "Wm";
            BoldOrHighlightOFFTag = "Wmo";

            ItalicONTag = "Wi";
            ItalicOFFTag = "Wio";

            UnderlineONTag = "Wu";
            UnderlineOFFTag = "Wuo";

            StrikeOutONTag = "T";
            StrikeOutOFFTag = "To";

            InverseONTag = "I";
            InverseOFFTag = "Io";

            BorderONTag = "B";
            BorderOFFTag = "Bo";
        }

        /// <summary>
        /// The placeholder font added first is the one isNOFont recognises, and text in it produces
        /// no style, size or font tags on the way back to markup.
        /// </summary>
        private void initFonts()
        {
            Font Font = new Font(Constants.NO_FONT_FAMILY, Constants.NO_FONT_SIZE);
            gardevanComboBoxFonts.Add(new GardevanFont(Font, Constants.NO_FONT_DISPLAYNAME, Constants.NO_FONT_FAMILY, false));

            initFontNameCombo();
            initFontSizeCombo();
        }

        /// <summary>
        /// These four wrappers test whether a given marker starts at chPOS in ABMLString. On
        /// success, shiftedLength is the marker length, so the caller can step over it.
        /// </summary>
        protected Boolean isBeginElement(int chPOS, out int shiftedLength)
        {
            return isElement(chPOS, out shiftedLength, Constants.ESC_BEGIN);
        }

        protected Boolean isEndElement(int chPOS, out int shiftedLength)
        {
            return isElement(chPOS, out shiftedLength, Constants.ESC_END);
        }

        protected Boolean isBeginSubstitutionCodeElement(int chPOS, out int shiftedLength)
        {
            return isElement(chPOS, out shiftedLength, Constants.SUBSTITUTION_CODE_BEGIN);
        }

        protected Boolean isEndSubstitutionCodeElement(int chPOS, out int shiftedLength)
        {
            return isElement(chPOS, out shiftedLength, Constants.SUBSTITUTION_CODE_END);
        }

        /// <summary>
        /// Compares the substring at chPOS with str. The length check comes first so Substring
        /// cannot run past the end: with a 10-character string, chPOS 9 and a 2-character marker,
        /// 10 &lt; 11 and the result is false. shiftedLength stays 0 whenever the result is false.
        /// </summary>
        private Boolean isElement(int chPOS, out int shiftedLength, String str)
        {
            Boolean retVal = false;
            shiftedLength = 0;
            if (ABMLString.Length < chPOS + str.Length)
            {
                return retVal; //not enuf string left to have a ESC <
            }
            if (ABMLString.Substring(chPOS, str.Length) == str)  // '\x1B<'
            {
                shiftedLength = str.Length;
                retVal = true;
            }
            return retVal;
        }
        #endregion//fields

        #region Caset

        /// <summary>
        /// is one string found within another, case sensitive
        /// </summary>
        /// <param name="input">input</param>
        /// <param name="patternMatch">pattern</param>
        protected static Boolean isGeneralRegexMatch(string input, String patternMatch)
        {
            // A new Regex is built on each call, and callers put tag names into the pattern
            // without escaping them, so a tag name is read as pattern syntax.
            Regex regex = new Regex(patternMatch);
            Match match = regex.Match(input);
            return match.Success;
        }

        /// <summary>
        /// True only when the flag flips between neighbouring characters, so inverse tags are
        /// written only at the edges of an inverse run.
        /// </summary>
        private static Boolean isInverseChange(Boolean previousInverse, Boolean currentInverse)
        {
            if (previousInverse != currentInverse)
                return true;

            return false;
        }

        /// <summary>
        /// Exact, case-sensitive comparison of a tag body with a tag name; a null or empty name
        /// never matches. For example the body Wbo does not match BoldONTag Wb, so the ON and OFF
        /// tags stay distinct.
        /// </summary>
        protected static Boolean isGeneralMatch(string input, String searchStr)
        {
            Boolean retVal = false;
            if (searchStr == null || searchStr.Length == 0)
                return retVal;

            if (input.Length != searchStr.Length)
                return retVal;

            if (input.Equals(searchStr))
                retVal = true;

            return retVal;
        }

        #endregion//cases

        #region ABML To RTF

        /// <summary>
        /// Appends the description wrapped in braces at the end of RTFText; for example Date
        /// becomes {Date}. With highlight set, the appended text gets the substitution-code
        /// colours, and the earlier colours are restored afterwards so that the following text
        /// keeps them. ParseOutSubCode later finds the block again by those colours or by the
        /// braces.
        /// </summary>
        protected void setRTFSubstitutionCodeDescription(string description, bool highlight)
        {
            RTFText.SelectionStart = RTFText.Text.Length;
            RTFText.SelectionLength = 0;

            Color foreColour = RTFText.SelectionColor;
            Color backColour = RTFText.SelectionBackColor;

            if (highlight == true)
            {
                RTFText.SelectionColor = Constants.SUBSTITUTIONCODE_COLOR_FORE;
                RTFText.SelectionBackColor = Constants.SUBSTITUTIONCODE_COLOR_BACK;
            }
            RTFText.AppendText(String.Format(@"{{{0}}}", description));
            if (highlight == true)
            {
                RTFText.SelectionColor = foreColour;
                RTFText.SelectionBackColor = backColour;
            }
        }

        /// <summary>
        /// Receives a tag body without its escape markers and applies it at the insertion point at
        /// the end of RTFText. Alignment tags start a new line with that alignment. When bold is
        /// unsupported, the plain bold tags are ignored and the bold-or-highlight tags switch
        /// inverse instead. The fixed tags are matched exactly, while the font, font table, point
        /// size and font number tags are matched by prefix patterns and passed on to the font
        /// methods.
        /// </summary>
        protected void parseABMLFormat(String abmlformat)
        {
            if (isGeneralMatch(abmlformat, LeftAlignTag))
                setRTFLinefeed(HorizontalAlignment.Left);
            if (isGeneralMatch(abmlformat, CentreAlignTag))
                setRTFLinefeed(HorizontalAlignment.Center);
            if (isGeneralMatch(abmlformat, RightAlignTag))
                setRTFLinefeed(HorizontalAlignment.Right);
            // SPECIAL TOSHIBA CASE
            if (isGeneralMatch(abmlformat, SoftLineFeedTag))
                setRTFLinefeed(HorizontalAlignment.Left);

            if (isBoldSupported && isGeneralMatch(abmlformat, BoldONTag))
                SetRTFStyle(FontStyle.Bold, true);
            if (isBoldSupported && isGeneralMatch(abmlformat, BoldOFFTag))
                SetRTFStyle(FontStyle.Bold, false);

            if (isBoldSupported && isGeneralMatch(abmlformat, BoldOrHighlightONTag))
                SetRTFStyle(FontStyle.Bold, true);
            else if ((!isBoldSupported) && isGeneralMatch(abmlformat, BoldOrHighlightONTag))
                SetRTFInverse(true);

            if (isBoldSupported && isGeneralMatch(abmlformat, BoldOrHighlightOFFTag))
                SetRTFStyle(FontStyle.Bold, false);
            else if ((!isBoldSupported) && isGeneralMatch(abmlformat, BoldOrHighlightOFFTag))
                SetRTFInverse(false);

            if (isGeneralMatch(abmlformat, ItalicONTag))
                SetRTFStyle(FontStyle.Italic, true);
            if (isGeneralMatch(abmlformat, ItalicOFFTag))
                SetRTFStyle(FontStyle.Italic, false);

            if (isGeneralMatch(abmlformat, UnderlineONTag))
                SetRTFStyle(FontStyle.Underline, true);
            if (isGeneralMatch(abmlformat, UnderlineOFFTag))
                SetRTFStyle(FontStyle.Underline, false);

            if (isGeneralMatch(abmlformat, StrikeOutONTag))
                SetRTFStyle(FontStyle.Strikeout, true);
            if (isGeneralMatch(abmlformat, StrikeOutOFFTag))
                SetRTFStyle(FontStyle.Strikeout, false);

            if (isInverseSupported && isGeneralMatch(abmlformat, InverseONTag))
                SetRTFInverse(true);
            if (isInverseSupported && isGeneralMatch(abmlformat, InverseOFFTag))
                SetRTFInverse(false);

            if (isMSeriesFont(abmlformat))
                SetRTFMSeriesFont(abmlformat);

            if (isXtraFontTable(abmlformat, FontTableTag))
                BuildXtraFontTableList(abmlformat);

            if (isXtraPointSize(abmlformat, PointSizeTag))
                SetRTFPointSize(abmlformat);


            if (isXtraFontNumber(abmlformat, FontNumberTag))
                SetRTFFontFamily(abmlformat);
        }

        /// <summary>
        /// Unlike isStyleChanged, a null previous font counts as no change here. ConvertRTFToABML
        /// passes a Regular dummy font rather than null, so a bold first character still gets a
        /// tag.
        /// </summary>
        private static Boolean isBoldChanged(Font previousFont, Font currentFont)
        {
            if (previousFont == null)
                return false;
            return isStyleChanged(previousFont, currentFont, FontStyle.Bold);
        }

        /// <summary>
        /// Writes the bold-or-highlight tags rather than BoldONTag and BoldOFFTag. When the markup
        /// is read back, parseABMLFormat turns them into bold or into inverse depending on
        /// isBoldSupported.
        /// </summary>
        private String getBoldStyle(Font cf)
        {
            if (isNOFont(cf))
                return "";
            String sBoldStyle;
            if ((cf.Style & FontStyle.Bold) == FontStyle.Bold)
                sBoldStyle = Constants.ESC_BEGIN + BoldOrHighlightONTag + Constants.ESC_END;
            else
                sBoldStyle = Constants.ESC_BEGIN + BoldOrHighlightOFFTag + Constants.ESC_END;
            return sBoldStyle;
        }

        /// <summary>
        /// Inverse has no NO-font check: the state comes from the control's colours, not from the
        /// font.
        /// </summary>
        private String getInverseStyle(Boolean inverseFlag)
        {
            String sInverseStyle;
            if (inverseFlag)
                sInverseStyle = Constants.ESC_BEGIN + InverseONTag + Constants.ESC_END;
            else
                sInverseStyle = Constants.ESC_BEGIN + InverseOFFTag + Constants.ESC_END;
            return sInverseStyle;
        }

        private static Boolean isUnderlineChanged(Font previousFont, Font currentFont)
        {
            if (previousFont == null)
                return false;
            return isStyleChanged(previousFont, currentFont, FontStyle.Underline);
        }

        private String getUnderlineStyle(Font cf)
        {
            if (isNOFont(cf))
                return "";
            String sUnderlineStyle;
            if ((cf.Style & FontStyle.Underline) == FontStyle.Underline)
                sUnderlineStyle = Constants.ESC_BEGIN + UnderlineONTag + Constants.ESC_END;
            else
                sUnderlineStyle = Constants.ESC_BEGIN + UnderlineOFFTag + Constants.ESC_END;
            return sUnderlineStyle;
        }

        private static Boolean isItalicChanged(Font previousFont, Font currentFont)
        {
            if (previousFont == null)
                return false;
            return isStyleChanged(previousFont, currentFont, FontStyle.Italic);
        }

        private String getItalicStyle(Font cf)
        {
            if (isNOFont(cf))
                return "";
            String sItalicStyle;
            if ((cf.Style & FontStyle.Italic) == FontStyle.Italic)
                sItalicStyle = Constants.ESC_BEGIN + ItalicONTag + Constants.ESC_END;
            else
                sItalicStyle = Constants.ESC_BEGIN + ItalicOFFTag + Constants.ESC_END;
            return sItalicStyle;
        }

        private static Boolean isStrikeoutChanged(Font previousFont, Font currentFont)
        {
            if (previousFont == null)
                return false;
            return isStyleChanged(previousFont, currentFont, FontStyle.Strikeout);
        }

        private String getStrikeoutStyle(Font cf)
        {
            if (isNOFont(cf))
                return "";
            String sStrikeoutStyle;
            if ((cf.Style & FontStyle.Strikeout) == FontStyle.Strikeout)
                sStrikeoutStyle = Constants.ESC_BEGIN + StrikeOutONTag + Constants.ESC_END;
            else
                sStrikeoutStyle = Constants.ESC_BEGIN + StrikeOutOFFTag + Constants.ESC_END;
            return sStrikeoutStyle;
        }

        /// <summary>
        /// Compares only the given style bit. For example, a previous font of Bold|Italic and a
        /// current font of Bold give true for Italic and false for Bold.
        /// </summary>
        private static Boolean isStyleChanged(Font previousFont, Font currentFont, FontStyle style)
        {
            if (previousFont == null)
                return true;
            if ((previousFont.Style & style) != (currentFont.Style & style))
                return true;
            return false;
        }

        /// <summary>
        /// Exact float comparison. Because ConvertRTFToABML starts from a 0.1 point dummy font, the
        /// first character's size is written unless it is also 0.1 points.
        /// </summary>
        private static Boolean isPointSizeChanged(Font previousFont, Font currentFont)
        {
            if (previousFont == null)
                return true;
            if (previousFont.Size != currentFont.Size)
                return true;
            return false;
        }

        /// <summary>
        /// The float size is concatenated with the current culture's formatting, so a fractional
        /// size keeps its decimal part in the tag. isXtraPointSize only checks the leading digits
        /// when the tag is read back.
        /// </summary>
        private String getPointSize(Font cf)
        {
            if (isNOFont(cf))
                return "";
            return Constants.ESC_BEGIN + PointSizeTag + cf.Size + Constants.ESC_END;
        }

        #endregion//rtf to abml plugin

        #region RTF To ABML

        /// <summary>
        /// Converts the rtf control within the plugin to
        /// an abml character string
        /// </summary>
        /// <param name="gardevanCustomRTF"></param>
        public virtual void ConvertRTFToABML(GardevanCustomRTFControl gardevanCustomRTF)
        {
            Int32 count = gardevanCustomRTF.TextLength;
            Int32 textPOS = 0;

            // Rebuilds the font number table and clears UsedFonts before getXtraFont starts
            // filling it.
            createTableIndex();
            StringBuilder abmlstring = new StringBuilder();

            // Works on a copy of the RTF so that selecting one character at a time does not move
            // the selection in the control passed in. IsLoading is set only while the Rtf is
            // assigned. The using block disposes the copy.
            using (GardevanCustomRTFControl tempRTB = new GardevanCustomRTFControl())
            {
                tempRTB.IsLoading = true;
                tempRTB.Rtf = gardevanCustomRTF.Rtf;
                tempRTB.IsLoading = false;
                count = tempRTB.TextLength;
                tempRTB.Select();
                // Centre is the default alignment that ConvertABMLToRTF assumes, so only a
                // non-centred first line needs a leading line feed tag. Left and right alignment
                // each give their own line feed tag from getAlignedLineFeed.
                if (tempRTB.SelectionAlignment != HorizontalAlignment.Center)
                {
                    abmlstring.Append(getAlignedLineFeed(tempRTB.SelectionAlignment));
                }

                // Create dummy previous values
                Font previousFont = new Font(tempRTB.SelectionFont.FontFamily, 0.1f, FontStyle.Regular);

                // Starting from false means an inverse ON tag is written at the first inverse
                // character.
                Boolean previousInverse = false;

                // textPOS only moves inside the loop: by one for a newline, and through
                // ParseOutSubCode for everything else, which can step over a whole
                // substitution-code block.
                while (textPOS < count)
                {
                    // Selecting a single character makes SelectionFont, SelectionAlignment and
                    // GardevanInverse describe that character alone.
                    tempRTB.Select(textPOS, 1);
                    Font currentFont = tempRTB.SelectionFont;

                    string ch = tempRTB.SelectedText;

                    // A newline becomes the line feed tag for the alignment of the next
                    // character's paragraph, and a newline that is the last character writes
                    // nothing. Newlines skip the font comparison, so previousFont stays the last
                    // non-newline font.
                    if (ch == "\n")
                    {
                        if (textPOS + 1 < count)
                        {
                            tempRTB.Select(textPOS + 1, 1);
                            abmlstring.Append(getAlignedLineFeed(tempRTB.SelectionAlignment));
                        }
                        textPOS++;
                        continue;
                    }

                    GardevanFont gardevanFont = getGardevanFontFromRtf(currentFont);

                    // For an entry with isMseriesFont set, a change in family, size or any style
                    // writes that entry's font tag. Other fonts get separate font number, point
                    // size and bold tags instead.
                    if (gardevanFont != null && gardevanFont.isMseriesFont == true)
                    {
                        if (isMSeriesFontChanged(previousFont, currentFont))
                            abmlstring.Append(getMSeriesFont(currentFont));
                    }
                    else
                    {
                        if (isXtraFontChanged(previousFont, currentFont))
                            abmlstring.Append(getXtraFont(currentFont));

                        if (isPointSizeChanged(previousFont, currentFont))
                            abmlstring.Append(getPointSize(currentFont));

                        if (isBoldChanged(previousFont, currentFont))
                            abmlstring.Append(getBoldStyle(currentFont));
                    }

                    // Italic, underline and strikeout are compared for every font, whichever
                    // branch ran above.
                    if (isItalicChanged(previousFont, currentFont))
                        abmlstring.Append(getItalicStyle(currentFont));

                    if (isUnderlineChanged(previousFont, currentFont))
                        abmlstring.Append(getUnderlineStyle(currentFont));

                    if (isStrikeoutChanged(previousFont, currentFont))
                        abmlstring.Append(getStrikeoutStyle(currentFont));

                    if (isInverseChange(previousInverse, tempRTB.GardevanInverse))
                        abmlstring.Append(getInverseStyle(tempRTB.GardevanInverse));

                    // Both previous values are updated before ParseOutSubCode runs, so a
                    // substitution-code block is compared using the formatting of its first
                    // character.
                    previousFont = currentFont;
                    previousInverse = tempRTB.GardevanInverse;

                    ParseOutSubCode(ref textPOS, abmlstring, tempRTB, ref ch, deweyCode);
                }

                // Closes an inverse run that is still open at the end, so the markup does not end
                // with inverse switched on.
                if (previousInverse == true)
                    abmlstring.Append(getInverseStyle(false));

                // The font table text goes in front only after the loop, when previousFont is the
                // last character's font and UsedFonts is complete.
                abmlstring.Insert(0, BuildXtraFontTableIndex(previousFont));

                ABMLString = abmlstring.ToString();
           }
        }

        // sort out the fact that the codes themselves are in a smaller char size (8) so need to parse out completely
        // for the printer to work correctly
        public static void ParseOutSubCode(ref int offset, StringBuilder abmlstring, GardevanCustomRTFControl tempRTB, ref string ch, DeweyCodeFile deweyCode)
        {

            // When the selected character lies in a substitution-code area, characters are
            // gathered while the area continues, stopping when a closing brace is read. The braces
            // are then removed and the description is looked up in deweyCode: for example {Date
            // becomes Date, and an id of 12 is written as %%+12%%. A blank id writes nothing, and
            // an unknown description is written as plain text. Outside an area, the single
            // character is written and offset moves by one.
            if (isInSubstitutionCodeArea(tempRTB.SelectionColor, tempRTB.SelectionBackColor, tempRTB.Text, tempRTB.SelectionStart, tempRTB.SelectionLength))
            {
                String description = "";
                while (isInSubstitutionCodeArea(tempRTB.SelectionColor, tempRTB.SelectionBackColor, tempRTB.Text, tempRTB.SelectionStart, tempRTB.SelectionLength))
                {
                    description += ch;
                    offset = offset + 1;

                    tempRTB.Select(offset, 1);
                    ch = tempRTB.SelectedText;

                    if (ch == "}" )
                        break;
                }

                description = description.Replace("{","").Replace("}","");

                string id = deweyCode.findIDForDescription(description);
                if (id != null)
                {
                    if (id.Trim().Length > 0)
                    {
                        string formatted = string.Format(@"%%+{0}%%", id);// append some special code tags
                        abmlstring.Append(formatted);
                    }
                }
                else
                {
                    m_Logger.DebugFormat("Found a custom sub code string {0}", description);
                    abmlstring.Append(description); // have a block of sc values parse it
                }
            }
            else
            {
                abmlstring.Append(ch);
                offset = offset + 1;
            }
        }

        /// <summary>
        /// Returns false for a caret just after a closing brace with nothing selected, so text
        /// typed after a code is not taken as part of it. Otherwise it returns true for either
        /// substitution-code colour pair, then falls back to checking for braces.
        /// </summary>
        public static Boolean isInSubstitutionCodeArea(Color foreColour, Color backColour, string text, int caretPostion, int selectionLength)
        {
            // use a blank space or the */* to do this check otherwise will stop working
            if (selectionLength == 0 && caretPostion > 0 && text.Substring(caretPostion - 1, 1) == "}")
            {
                return false;
            }
            if (foreColour == Constants.SUBSTITUTIONCODE_COLOR_FORE && backColour == Constants.SUBSTITUTIONCODE_COLOR_BACK)
            {
                return true;
            }
            if (foreColour == Constants.SUBSTITUTIONCODE_COLOR_INVERSE_FORE && backColour == Constants.SUBSTITUTIONCODE_COLOR_INVERSE_BACK)
            {
                return true;
            }

            // for the black and white colours
            if (text.Substring(caretPostion) == "{" || text.Substring(caretPostion) == "}")
            {
                return true;
            }
            return false;
        }


        #endregion//rtf to abml tab

        #region ABML To RTF Tab

        /// <summary>
        /// Clears RTFText, starts centred, then walks ABMLString. An escape element runs from its
        /// begin marker through its end marker and is parsed as a whole. With convertSubCodes, a
        /// substitution block is read with nesting and shown as a braced description. Every other
        /// character is appended alone and takes whatever formatting the last tag left at the end
        /// of the control. With convertSubCodes false, substitution markers are copied as plain
        /// text.
        /// </summary>
        public virtual void ConvertABMLToRTF(Boolean convertSubCodes = true)
        {
            RTFText.Clear();
            //default alignment -- should be parsed out of string with LC, CC, RC
            //should align based on settings on each line.
            RTFText.SelectionAlignment = HorizontalAlignment.Center;

            int textRunPOS = 0;
            int endPOS = ABMLString.Length;
            int shiftedLength = 0; // to see the length of esc< > 
            string ABMLFormatText = "";

            while (textRunPOS < endPOS)
            {
                if (isBeginElement(textRunPOS, out shiftedLength))
                {
                    int startELEMENT = textRunPOS;
                    textRunPOS += shiftedLength; // skip
                    int elementEnd = findEndABMLElement(textRunPOS, endPOS);
                    // The substring keeps both markers; the regex in parseABMLCode extracts the
                    // body. With no end marker, elementEnd is endPOS and the rest of the string
                    // becomes the element.
                    ABMLFormatText = ABMLString.Substring(startELEMENT, elementEnd - startELEMENT); // remove the esc< and >
                    parseABMLCode(ABMLFormatText);
                    textRunPOS = elementEnd;
                }
                else if (convertSubCodes == true && isBeginSubstitutionCodeElement(textRunPOS, out shiftedLength))
                {
                    ReadSubstitutionCode(ref textRunPOS, ref endPOS, shiftedLength, ref ABMLFormatText);
                }
                else
                {
                    RTFText.AppendText(ABMLString.Substring(textRunPOS, 1));
                    textRunPOS++;
                }
            }
        }

        /// <summary>
        /// Renders only the substitution codes in pasted text and returns the plain text, with each
        /// code replaced by its braced description; escape elements are copied as ordinary
        /// characters. It borrows RTFText and ABMLString for this, and the finally block puts back
        /// the control's RTF and the previous ABMLString even if rendering throws.
        /// </summary>
        public virtual String ParseOutSubCodesFromPastedString(string text)
        {
            string retVal = "";
            var RTFStorage = RTFText.Rtf;
            var ABMLStorage = ABMLString;
            try
            {
                RTFText.Clear();

                ABMLString = text;
                int textRunPOS = 0;
                int endPOS = ABMLString.Length;
                int shiftedLength = 0; // to see the length of esc< > 
                string ABMLFormatText = "";

                while (textRunPOS < endPOS)
                {
                    if (isBeginSubstitutionCodeElement(textRunPOS, out shiftedLength))
                    {
                        ReadSubstitutionCode(ref textRunPOS, ref endPOS, shiftedLength, ref ABMLFormatText);
                    }
                    else
                    {
                        RTFText.AppendText(ABMLString.Substring(textRunPOS, 1));
                        textRunPOS++;
                    }
                }
            }
            finally
            {
                retVal = RTFText.Text;
                RTFText.Rtf = RTFStorage;
                ABMLString = ABMLStorage;                
            }

            return retVal;
        }

        /// <summary>
        /// On return chPOS is just past the end marker that matches at this depth, or at endPOS if
        /// there is none. ABMLFormatText is the whole block, including both markers and any nested
        /// blocks, and that full text is the key given to deweyCode. endPOS is passed by ref but
        /// not changed.
        /// </summary>
        public void ReadSubstitutionCode(ref int chPOS, ref int endPOS, int shiftedLength, ref string ABMLFormatText)
        {
            int localStartPOS = chPOS;

            chPOS = chPOS + shiftedLength;

            chPOS = processNestedSC2(chPOS, endPOS, 1);

            int localEndPOS = chPOS;

            ABMLFormatText = ABMLString.Substring(localStartPOS, localEndPOS - localStartPOS); // remove the esc< and >
            parseSubstitutionCode(ABMLFormatText);
        }

        /// <summary>
        /// Scans forward from pos for the end marker and returns the position just after it, or
        /// endPOS when none is found.
        /// </summary>
        private int findEndABMLElement(int pos, int endPOS)
        {
            int textRunPOS = pos;
            int shiftedLength2 = 0;
            for (; textRunPOS < endPOS; textRunPOS++)
            {
                if (isEndElement(textRunPOS, out shiftedLength2))
                {
                    textRunPOS += shiftedLength2;
                    break;
                }
            }
            return textRunPOS;
        }

        /// <summary>
        /// When the regex does not match, the raw element text, markers included, is shown as
        /// visible text instead of being dropped.
        /// </summary>
        private void parseABMLCode(String text)
        {
            match = regex.Match(text);
            if (!match.Success)
            {
                RTFText.AppendText(text);
                return;
            }
            parseABMLFormat(match.Groups[1].Value);
        }

        /// <summary>
        /// Finds the end of a substitution block whose begin marker has already been consumed. A
        /// nested begin marker recurses, and the scan continues after the inner block, so only an
        /// end marker at this depth stops the loop. For example, with single-character markers, a
        /// nested begin at 1, its end at 3 and the outer end at 5: starting at 0, the inner call
        /// returns 4, position 4 is stepped over, and 6 is returned.
        /// </summary>
        public int processNestedSC2(int pos, int endPOS, int level)
        {
            int chPOS = pos;
            int shiftLength;

            while (chPOS != endPOS)
            {
                if (isBeginSubstitutionCodeElement(chPOS, out shiftLength))
                {
                    chPOS += shiftLength; // after the {

                    chPOS = processNestedSC2(chPOS, endPOS, level + 1);
                    continue;
                }
                else if (isEndSubstitutionCodeElement(chPOS, out shiftLength))
                {
                    chPOS += shiftLength; // after the }
                    break;
                }

                // After any character that is not a marker, the position moves
                // by one. At endPOS it does not, so endPOS is never passed and the while condition
                // stops the loop.
                if (chPOS < endPOS) // so end isn't a char to add to the string
                    chPOS++;
            }
            return chPOS;
        }

        /// <summary>
        /// A null or blank description means the code is unknown, so the code text itself is shown
        /// without highlight. Only a found description gets the substitution-code colours, and
        /// those colours are what let ParseOutSubCode map the text back to an id.
        /// </summary>
        protected void parseSubstitutionCode(String text)
        {
            string desc = deweyCode.findDescriptionForID(text);
            if (desc == null)
            {
                desc = text; // may be short time represented by a block of sc id's
                setRTFSubstitutionCodeDescription(desc, false);
                return;
            }

            if (desc.Trim().Length == 0)
            {
                desc = text; // may be short time represented by a block of sc id's
                setRTFSubstitutionCodeDescription(desc, false);
                return;
            }
            setRTFSubstitutionCodeDescription(desc, true);
        }

        private void setRTFAlignment(HorizontalAlignment alignment)
        {
            RTFText.SelectionAlignment = alignment;
        }

        /// <summary>
        /// Keeps the font from before the newline and applies it again at the new end, so a line
        /// break does not reset the formatting. The alignment is set after the newline is appended,
        /// so it applies to the new line.
        /// </summary>
        protected void setRTFLinefeed(HorizontalAlignment alignment)
        {
            Font lf = RTFText.SelectionFont;
            RTFText.AppendText(Environment.NewLine);
            setRTFAlignment(alignment);

            RTFText.SelectionStart = RTFText.Text.Length;
            RTFText.SelectionLength = 0;
            RTFText.SelectionFont = lf;

        }

        /// <summary>
        /// Moves the insertion point to the end and builds a new font from the current one, with
        /// only the given style bit added or removed, so text appended later uses it. For example,
        /// Bold|Italic with Italic turned off gives Bold.
        /// </summary>
        protected void SetRTFStyle(FontStyle style, bool status)
        {
            Font ChosenFont = RTFText.SelectionFont;
            FontStyle originalStyle = RTFText.SelectionFont.Style;

            RTFText.SelectionStart = RTFText.Text.Length;
            RTFText.SelectionLength = 0;

            if (status)
                RTFText.SelectionFont = new Font(ChosenFont, originalStyle | style);
            else
                RTFText.SelectionFont = new Font(ChosenFont, originalStyle & ~style);
        }

        /// <summary>
        /// Inverse is shown as white on black. This pair is what the RTF to ABML side reads back
        /// through GardevanInverse.
        /// </summary>
        protected void SetRTFInverse(bool status)
        {
            // The colours are set on an empty selection at the end, so they affect only text
            // appended afterwards.
            RTFText.SelectionStart = RTFText.Text.Length;
            RTFText.SelectionLength = 0;

            if (status == true)
            {
                RTFText.SelectionColor = Color.White;
                RTFText.SelectionBackColor = Color.Black;
            }
            else
            {
                RTFText.SelectionColor = Color.Black;
                RTFText.SelectionBackColor = Color.White;
            }
        }

        #endregion//Abml to Rtf tab 

        #region misc Misc Methods

        /// <summary>
        /// Maps a paragraph alignment to the markup that starts a line with it. Right alignment is
        /// built from the align-right tag between escape markers, and any other value gives an
        /// empty string.
        /// </summary>
        protected static String getAlignedLineFeed(HorizontalAlignment alignment)
        {
            switch (alignment)
            {
                case HorizontalAlignment.Left: return Constants.ABML_LINEFEED_LEFT;
                case HorizontalAlignment.Center: return Constants.ABML_LINEFEED_CENTRALISED;
                case HorizontalAlignment.Right: return Constants.ESC_BEGIN + Constants.ALIGN_RIGHT + Constants.ESC_END;
                default: return "";
            }
        }

        /// <summary>
        /// Returns the font of the first entry whose ID equals fontLetter, or null when no entry
        /// matches.
        /// </summary>
        protected Font getRtfFontFromABML(String fontLetter)
        {
            foreach (GardevanFont gardevanFont in gardevanComboBoxFonts)
            {
                if (gardevanFont.ID.Equals(fontLetter))
                {
                    return gardevanFont.font;
                }
            }
            return null;
        }

        // this should handle all the overwritten ones prior to doing its default handling
        protected Boolean ValidateABMLFormat(String abmlformat)
        {
            if (isGeneralMatch(abmlformat, LeftAlignTag))
                return true;
            if (isGeneralMatch(abmlformat, CentreAlignTag))
                return true;
            if (isGeneralMatch(abmlformat, RightAlignTag))
                return true;
            // SPECIAL TOSHIBA CASE
            if (isGeneralMatch(abmlformat, SoftLineFeedTag))
                return true;

            if (isGeneralMatch(abmlformat, BoldONTag))
                return true;
            if (isGeneralMatch(abmlformat, BoldOFFTag))
                return true;

            if (isGeneralMatch(abmlformat, BoldOrHighlightONTag))
                return true;
            if (isGeneralMatch(abmlformat, BoldOrHighlightOFFTag))
                return true;

            if (isGeneralMatch(abmlformat, ItalicONTag))
                return true;
            if (isGeneralMatch(abmlformat, ItalicOFFTag))
                return true;

            if (isGeneralMatch(abmlformat, UnderlineONTag))
                return true;
            if (isGeneralMatch(abmlformat, UnderlineOFFTag))
                return true;

            if (isGeneralMatch(abmlformat, StrikeOutONTag))
                return true;
            if (isGeneralMatch(abmlformat, StrikeOutOFFTag))
                return true;

            if (isGeneralMatch(abmlformat, InverseONTag))
                return true;
            if (isGeneralMatch(abmlformat, InverseOFFTag))
                return true;

            if (isGeneralMatch(abmlformat, BorderONTag))
                return true;
            if (isGeneralMatch(abmlformat, BorderOFFTag))
                return true;

            if (isMSeriesFont(abmlformat))
                return true;
            if (isXtraFontTable(abmlformat, FontTableTag))
                return true;
            if (isXtraCodePage(abmlformat, CodePageTag))
                return true;
            if (isXtraPointSize(abmlformat, PointSizeTag))
                return true;
            if (isXtraFontNumber(abmlformat, FontNumberTag))
                return true;
            return false;
        }

        /// <summary>
        /// Works in two passes. The first looks for an isMseriesFont entry with the same name and
        /// size and the same Bold bit: for example, cf Bold|Underline is masked to Bold before the
        /// comparison, and Regular is zero, so it adds nothing. The second takes any other entry
        /// with the same name. A first-pass match wins, and null means neither pass matched.
        /// </summary>
        public GardevanFont getGardevanFontFromRtf(Font cf)
        {
            foreach (GardevanFont gardevanFont in gardevanComboBoxFonts)
            {
                if (gardevanFont.isMseriesFont == true)
                {
                    if (gardevanFont.font.Name.Equals(cf.Name))
                    {
                        if (gardevanFont.font.Size.Equals(cf.Size))
                        {
                            if (gardevanFont.font.Style == (cf.Style & (FontStyle.Bold | FontStyle.Regular)))
                            {
                                return gardevanFont;
                            }                            
                        }
                    }
                }
            }
            
            foreach (GardevanFont gardevanFont in gardevanComboBoxFonts)
            {
                if (gardevanFont.isMseriesFont == false)
                {
                    if (gardevanFont.font.Name.Equals(cf.Name))
                        return gardevanFont;
                }
            }
            return null;
        }

        /// <summary>
        /// For an isMseriesFont entry, the family, size and base style come from the entry's font
        /// and newFontSize is not used; only strikeout, underline and italic are added from
        /// currentStyle. For example, an entry style of Bold with Italic|Underline gives
        /// Bold|Italic|Underline. Other entries combine their family with newFontSize and
        /// currentStyle as given.
        /// </summary>
        public static Font NewFontAndStyleMerge(GardevanFont gardevanFont, float newFontSize, FontStyle currentStyle)
        {
            Font fontToReturn;
            if (gardevanFont.isMseriesFont == true)
            {
                FontStyle s = gardevanFont.font.Style;
                s |= (currentStyle & FontStyle.Strikeout);
                s |= (currentStyle & FontStyle.Underline);
                s |= (currentStyle & FontStyle.Italic);
                fontToReturn = new Font(gardevanFont.font.FontFamily, gardevanFont.font.Size, s);
            }
            else
            {
                fontToReturn = new Font(gardevanFont.font.FontFamily, newFontSize, currentStyle);
            }
            return fontToReturn;
        }

        /// <summary>
        /// Returns a new list filled from XTRA_GARDEVAN_POINTSIZE_AVAILABLE, so callers can change
        /// the list without touching the source.
        /// </summary>
        public static List<string> getPointSizes()
        {
            List<String> lstFontSizes = new List<string>();
            foreach (String strFontSize in Constants.XTRA_GARDEVAN_POINTSIZE_AVAILABLE)
            {
                lstFontSizes.Add(strFontSize);
            }
            return lstFontSizes;
        }

        /// <summary>
        /// This returns the largest available size that is not above fps, and 8 when every size is
        /// above it. It assumes XTRA_GARDEVAN_POINTSIZE_AVAILABLE is in ascending order. For
        /// example, with sizes 8, 10, 12, fps 11.5 gives "10".
        /// </summary>
        public static string getNearestPointSize(float fps)
        {
            int nearest = 8;
            foreach (String fSize in getPointSizes())
            {
                // Convert.ToInt32 throws for an entry that is not a whole number.
                int pointSize = Convert.ToInt32(fSize);
                if (!(pointSize <= fps))
                    break;
                nearest = pointSize;
            }
            return String.Format("{0}", nearest);
        }

        /// <summary>
        /// Writes FONT_BEGIN followed by the entry ID between escape markers, or an empty string
        /// when no entry matches cf.
        /// </summary>
        protected String getMSeriesFont(Font cf)
        {
            GardevanFont gardevanFont = getGardevanFontFromRtf(cf);
            if (gardevanFont != null)
            {
                return Constants.ESC_BEGIN + Constants.FONT_BEGIN + gardevanFont.ID + Constants.ESC_END;
            }
            return "";
        }

        /// <summary>
        /// Any difference in family name, size or full style counts, unlike isXtraFontChanged,
        /// which leaves style to the separate style tags.
        /// </summary>
        protected static Boolean isMSeriesFontChanged(Font previousFont, Font currentFont)
        {
            if (previousFont == null) return true;
            if (!previousFont.FontFamily.Name.Equals(currentFont.FontFamily.Name)) return true;
            if (!previousFont.Size.Equals(currentFont.Size)) return true;
            if (!previousFont.Style.Equals(currentFont.Style)) return true;
            return false;
        } 

        /// <summary>
        /// Takes the single character after a leading F as the entry ID, and makes a copy of that
        /// entry's font the font for text appended next; for example, the body FA looks up ID A.
        /// </summary>
        protected void SetRTFMSeriesFont(String abmlformat)
        {
            Regex regFontId = new Regex(@"^F(\w{1})");
            Match match = regFontId.Match(abmlformat);
            if (match.Success)
            {
                RTFText.SelectionStart = RTFText.Text.Length;
                RTFText.SelectionLength = 0;
                Font xtraFont = getRtfFontFromABML(match.Groups[1].ToString());
                RTFText.SelectionFont = new Font(xtraFont.FontFamily, xtraFont.Size, xtraFont.Style);
            }
        }



        /// <summary>
        /// True when the body equals F followed by the ID of an entry reached in the scan; for
        /// example, FA matches an entry with ID A. Entries are checked in list order, and the early
        /// false returns end the scan at the first entry that fails them.
        /// </summary>
        protected Boolean isMSeriesFont(string abmlstring)
        {
            foreach (GardevanFont gardevanFont in gardevanComboBoxFonts)
            {
                String trial = gardevanFont.ID;
                if ((trial == null) || (trial.Length == 0))
                    return false;
                var text = @"F" + trial;
                if ((gardevanFont.isMseriesFont == true) && (abmlstring.Length != text.Length))
                    return false;
                if (abmlstring.Equals(text))
                    return true;
            }
            return false;
        }

        /// <summary>
        /// Numbers the additional fonts 0, 1, 2 and so on in list order, so two fonts give keys 0
        /// and 1. A repeated name gets its own key, but getXtraFont's lookup by name returns the
        /// first one.
        /// </summary>
        private void createTableIndex()
        {
            int index = 0;

            XtraFontTableIndex.Clear();
            UsedFonts.Clear();

            // adding any extra custom glyph fonts
            if (m_AdditonalFonts != null)
            {
                foreach (string additionalFont in m_AdditonalFonts)
                {
                    XtraFontTableIndex.Add(index, additionalFont);
                    index++;
                }
            }
        }

        /// <summary>
        /// Returns the font number tag for cf's family and records the number in UsedFonts. A
        /// family that is not in XtraFontTableIndex, or the placeholder font, produces no tag.
        /// </summary>
        private String getXtraFont(Font cf)
        {
            if (isNOFont(cf))
                return "";

            String fontname = cf.FontFamily.Name;
            if (!(XtraFontTableIndex.ContainsValue(fontname)))
            {
                String warn = string.Format(Translate.GetScreenText("Font {0} is not part of Gardevan available Fonts"), fontname);
                return "";
            }
            int fontnumber = (XtraFontTableIndex.First(x => x.Value == fontname).Key);
            UsedFonts.Add(fontnumber);
            return Constants.ESC_BEGIN + FontNumberTag + fontnumber.ToString() + Constants.ESC_END;
        }

        /// <summary>
        /// Compares family name and size only; style changes are written by the separate style
        /// tags.
        /// </summary>
        protected static Boolean isXtraFontChanged(Font previousFont, Font currentFont)
        {
            if (previousFont == null)
                return true;
            if (!previousFont.FontFamily.Name.Equals(currentFont.FontFamily.Name))
                return true;
            float previousGenFontPointSize = previousFont.Size;
            float currentGenFontPointSize = currentFont.Size;
            if (previousGenFontPointSize != currentGenFontPointSize)
                return true;
            return false;
        }

        /// <summary>
        /// Takes the first run of one to three digits as the font number. parseABMLFormat calls
        /// this only after isXtraFontNumber has matched, so a digit run is present; for example,
        /// Wf2 selects key 2. A number that is not in the table leaves the font unchanged. The new
        /// font keeps the current size in points and style, so only the family changes.
        /// </summary>
        protected void SetRTFFontFamily(String abmlformat)
        {
            RTFText.SelectionStart = RTFText.Text.Length;
            RTFText.SelectionLength = 0;

            Regex regFontNumber = new Regex(@"\d{1,3}");
            Match match = regFontNumber.Match(abmlformat);
            int FontNumber = int.Parse(match.Value.ToString());
            if (XtraFontTableIndex.ContainsKey(FontNumber))
            {
                String FontText;
                XtraFontTableIndex.TryGetValue(FontNumber, out FontText);
                float oldPointSize = RTFText.SelectionFont.SizeInPoints;
                Font newFont = new Font(FontText, oldPointSize, RTFText.SelectionFont.Style);
                RTFText.SelectionFont = newFont;
            }
        }

        /// <summary>
        /// Matches the tag name followed by a semicolon at the start of the body.
        /// </summary>
        protected static Boolean isXtraFontTable(String abmlformat, String search)
        {
            String pattern = String.Format(@"^{0};", search);
            return isGeneralRegexMatch(abmlformat, pattern);
        }

        /// <summary>
        /// Matches the tag name followed by exactly four digits at the start; anything after them
        /// is not checked.
        /// </summary>
        protected static Boolean isXtraCodePage(String abmlformat, String search)
        {
            String pattern = String.Format(@"^{0}[\d]{{4}}", search);
            return isGeneralRegexMatch(abmlformat, pattern);
        }

        /// <summary>
        /// Only the start is anchored, so text after the digits still matches. A font table body
        /// does not match, because the t after Wf is not a digit.
        /// </summary>
        protected static Boolean isXtraFontNumber(String abmlformat, String search)
        {
            String pattern = String.Format(@"^{0}[\d]{{1,3}}", search);
            return isGeneralRegexMatch(abmlformat, pattern);
        }

        /// <summary>
        /// Matches the tag name followed by one to three digits at the start, so a body like Wp10.5
        /// also matches.
        /// </summary>
        protected static Boolean isXtraPointSize(String abmlformat, String search)
        {
            String pattern = String.Format(@"^{0}[\d]{{1,3}}", search);
            return isGeneralRegexMatch(abmlformat, pattern);
        }

        /// <summary>
        /// Recognises the placeholder font from initFonts by its family and exact size.
        /// </summary>
        protected static bool isNOFont(Font cf)
        {
            FontFamily ff = new FontFamily(Constants.NO_FONT_FAMILY);
            if (cf.FontFamily.Equals(ff) && cf.Size == Constants.NO_FONT_SIZE)
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Removes each run from character code 27 followed by &lt; up to the nearest &gt;. The
        /// lazy .+? stops at the first &gt;, so adjacent elements are removed separately, and an
        /// element with nothing between &lt; and &gt; is left in place because .+ needs at least
        /// one character.
        /// </summary>
        public static string stripABMLFormats(string text)
        {
            Regex reg = new Regex((char)27 + @"<.+?>");
            return reg.Replace(text, new MatchEvaluator(stripABML));
        }

        /// <summary>
        /// Evaluator that replaces each matched element with nothing.
        /// </summary>
        private static string stripABML(Match m)
        {
            return "";
        }

        #endregion
    }//end class
}//end namespace
