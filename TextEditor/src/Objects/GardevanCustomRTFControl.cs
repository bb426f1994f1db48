using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using log4net;
using Localisation;
using GalleNix;
using TextEditor.Objects.Allergen;

namespace TextEditor.Objects
{
    /// <summary>
    /// A custom RTF editor to allow allergen and subtitution code highlight 
    /// </summary>
    public class GardevanCustomRTFControl : RichTextBox
    {
        private readonly HighlightSettings m_HighlightSettings = new HighlightSettings();
        private string m_StrLine = "";
        private string m_StrKeywords = "";
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof (GardevanCustomRTFControl));

        private static bool m_Paint = true;
        private int m_ContentLength = 0;
        private const int WM_SETREDRAW = 11;
        private int m_LineLength;
        private int m_LineStart;
        private int m_LineEnd;
        private int m_CurSelection;

        /// <summary>
        /// type of process we are carry out for content
        /// </summary>
        private enum ProcessTypeEnum
        {
            AllergenType,
            DeweyCodeType,
            NumberType,
            CommentType
        }

        /// <summary>
        /// Constructor
        /// </summary>
        public GardevanCustomRTFControl()
        {
            InitializeComponent();

            LastText = new Stack<string>();
            IsUndo = false;

            InitialiseHighlighting();
        }

        private void GardevanCustomRTFControl_MouseUp(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                // need to handle scenario where select all is used on format of ABML then format the text with a right click then save where
                // the selection is taken to the end of whole rtf text
                CorrectSelectAllLength();
            }
        }

        /// <summary>
        /// Key up implementation to fix selection length and handle copy paste requirements
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void GardevanCustomRTFControl_KeyUp(object sender, KeyEventArgs e)
        {
            // Need to handle case when ctrl + a then any formatting is applied like bold, underline or change color then the underlying rtf wants to 
            // select the next 2 characters but we dont really want
            if ((e.Control && (e.KeyCode == Keys.A)) || (e.Control && e.Shift && e.KeyCode == Keys.Right))
            {
                CorrectSelectAllLength();
                return;
            }

            // Need to handle case when shift + end or shift + right or shift + a then any formatting is applied like bold, underline or change color then the underlying rtf wants to 
            // select the next 2 characters but we dont really want
            if (e.Shift)
            {
                switch (e.KeyCode)
                {
                    case Keys.End:
                    case Keys.Right:
                    case Keys.A:
                        CorrectSelectAllLength();
                        break;
                    default:
                        break;
                }
            }
        }

        /// <summary>
        /// Initialise the highlighting settings
        /// </summary>
        public void InitialiseHighlighting()
        {
            // initialise as default highlight set up
            if (Settings.AllergenStyle == HighlightSettings.AllergenStyleEnum.Text)
            {
                // set the forecolor as red - additional logic ensures background is white
                Settings.AllergenForeColor = Color.Red;
            }
            else
            {
                Settings.AllergenForeColor = Constants.INVERSE_COLOR_FORE;
                Settings.AllergenBackColor = Constants.INVERSE_COLOR_BACK;
            }

            Settings.DeweyCodeForeColor = Constants.SUBSTITUTIONCODE_COLOR_FORE;
            Settings.DeweyCodeBackColor = Constants.SUBSTITUTIONCODE_COLOR_BACK;

            Settings.EnableAllergens = true;
            Settings.EnableDeweyCodes = true;
            Settings.EnableIntegers = false;
            Settings.EnableComments = false;
        }

        /// <summary>
        /// Override once on text changed event to ensure we always process a line on its last change
        /// </summary>
        /// <param name="e"></param>
        protected override void OnTextChanged(EventArgs e)
        {
            //// if its an undo operation - no need for highlighting logic to run
            if (IsUndo)
                return;

            //// process text change base on single for control modification changes
            base.OnTextChanged(e);

            // looks like we are loading from scale or template - no processing required
            if (IsLoading)
                return;

            m_ContentLength = this.TextLength;
            var curSelectionStart = SelectionStart;
            
            // disable painting while we are processing the highlighting otherwise we get a flicker
            m_Paint = false;
            
            // need line start
            m_LineStart = curSelectionStart;
            // Walks back to the first character after the previous newline, or to 0 on the first
            // line; the caret sits just past the typed character, so this finds the edited line.
            while (m_LineStart > 0 && (Text[m_LineStart - 1] != '\n'))
                m_LineStart--;

            // Now find line end
            m_LineEnd = curSelectionStart;
            // Stops at the next newline without including it, or at the end of the text, so the
            // line substring never contains the line break.
            while (m_LineEnd < Text.Length && (Text[m_LineEnd] != '\n'))
                m_LineEnd++;

            // Now Find Line Length
            m_LineLength = m_LineEnd - m_LineStart;

            // Now Extract Line
            m_StrLine = Text.Substring(m_LineStart, m_LineLength);

            // Only the edited line is recoloured on each change; other lines keep their colours
            // until ProcessAllLines runs.
            ProcessLine();

            // re-enable paint
            m_Paint = true;
        }

        /// <summary>
        /// Processes the current line for formatting
        /// </summary>
        private void ProcessLine()
        {
            // Redraw is switched off through WM_SETREDRAW while the selection jumps around, so the
            // temporary selections never show on screen.
            BeginUpdate();
            var InitialSelectionStart = this.SelectionStart;
            // Colours are changed by selecting a range and setting the selection colours, so the
            // caret position must be saved first and restored afterwards.
            SelectionStart = m_LineStart;
            SelectionLength = m_LineLength;
            
            // set the selection start as the line start and length as line length
            // Resets the whole line to black on white first, so a word that stops matching, such
            // as an allergen that was edited, loses its highlight. Without allergen highlighting no
            // highlight is white on black, so only the line's other colours are reset, and text
            // the user made inverse keeps it.
            if (Settings.EnableAllergens)
            {
                SelectionColor = Color.Black;
                SelectionBackColor = Color.White;
            }
            else
                for (int i = m_LineStart; i < m_LineStart + m_LineLength; i++)
                {
                    Select(i, 1);
                    if ((SelectionColor != Color.Black || SelectionBackColor != Color.White)
                        && (SelectionColor != Color.White || SelectionBackColor != Color.Black))
                    {
                        SelectionColor = Color.Black;
                        SelectionBackColor = Color.White;
                    }
                }


            // is allergen highlighting turned on then process the allergens
            if (Settings.EnableAllergens)
                // process the allergen count
                ProcessRegex(ProcessTypeEnum.AllergenType, m_StrKeywords);

            // is integers formatting turned on - process integers
            if (Settings.EnableIntegers)
                ProcessRegex(ProcessTypeEnum.NumberType, @"\b(?:[0-9]*\.)?[0-9]+\b");

            // is substitution code processing turned on - process substitution codes
            if (Settings.EnableDeweyCodes)
                ProcessRegex(ProcessTypeEnum.DeweyCodeType, "{.*?}");

            // is comment processing turned on and comment populated - highlight the comment
            if (Settings.EnableComments && (!string.IsNullOrEmpty(Settings.Comment)))
                ProcessRegex(ProcessTypeEnum.CommentType, Settings.Comment + ".*$");

            // reset the selection back to the initial text and background
            SelectionStart = InitialSelectionStart;
            // Zero length and black on white here also set the typing colour, so new text does not
            // inherit a highlight colour from the last match.
            SelectionLength = 0;
            SelectionColor = Color.Black;
            SelectionBackColor = Color.White;

            // store the current selection to make sure we enter that point - especially in the case of replacing all
            //  a TZ text with substitution code where we dont want to revert to begining of line
            m_CurSelection = InitialSelectionStart;
            // Must pair with BeginUpdate above; EndUpdate turns redraw back on and invalidates,
            // otherwise the control stays frozen.
            EndUpdate();
        }

        /// <summary>
        /// Processes a regex and formatting based on regex (allergens, substitution codes etc)
        /// </summary>
        /// <param name="processType"></param>
        /// <param name="strRegex"></param>
        private void ProcessRegex(ProcessTypeEnum processType, string strRegex)
        {
            // Setup our regex
            var regex = new Regex(strRegex, RegexOptions.IgnoreCase | RegexOptions.Compiled);

            // Now Search for expected keywords
            for (var match = regex.Match(m_StrLine); match.Success; match = match.NextMatch())
            {
                // Match indexes are relative to m_StrLine, so the line's start offset is added to
                // get a position in the whole control text.
                var startIndex = m_LineStart + match.Index;
                var matchLength = match.Length;
                SelectionStart = startIndex;
                SelectionLength = matchLength;
                
                switch (processType)
                {
                    // Both branches set the fore colour; only the inverse style also sets a back
                    // colour, while the text style keeps the white background set in ProcessLine.
                    case ProcessTypeEnum.AllergenType:

                        // always set the selection color as allergen fore color
                        if (Settings.AllergenStyle == HighlightSettings.AllergenStyleEnum.Text)
                        {
                            // set the selection color as settings forecolor
                            SelectionColor = Settings.AllergenForeColor;
                        }
                        else
                        {
                            SelectionColor = Settings.AllergenForeColor;
                            SelectionBackColor = Settings.AllergenBackColor;
                        }
                        break;
                    case ProcessTypeEnum.DeweyCodeType:

                        // always set the colors as text and fill
                        SelectionColor = Settings.DeweyCodeForeColor;
                        SelectionBackColor = Settings.DeweyCodeBackColor;

                        break;

                    // Number and comment matches get selected but not coloured, because no case
                    // handles them.
                    default:
                        break;
                }
            }
        }

        /// <summary>
        /// Takes the allergens collection and creates regex from it
        /// </summary>
        public void CompileAllergens()
        {
            // Builds one alternation with word boundaries, for example "milk" and "egg" give
            // \bmilk\b|\begg\b. Names are inserted unescaped, so regex characters in a name act as
            // pattern syntax. Each call appends to the existing pattern.
            for (int i = 0; i < Settings.Allergens.Count; i++)
            {
                string allergen = Settings.Allergens[i];
                // Add Boundaries around words
                if (i == (Settings.Allergens.Count - 1))
                {
                    m_StrKeywords += string.Format(@"\b{0}\b", allergen);
                }
                else
                {
                    // The "|" separator goes after every name except the last, so the pattern does
                    // not end in an empty alternative that would match everywhere.
                    m_StrKeywords += string.Format(@"\b{0}\b|", allergen);
                }
            }
        }

        /// <summary>
        /// Process all lines - we always process one line only on change to control
        /// user wants all lines to have highlighting then process each line
        /// </summary>
        public void ProcessAllLines()
        {
            // disable paint
            m_Paint = false;

            int lineStartIndex = 0;
            int lineEndIndex = 0;

            // iterate lines
            while (lineEndIndex < Lines.Length)
            {
                m_StrLine = Lines[lineEndIndex];
                m_LineStart = lineStartIndex;
                m_LineEnd = m_LineStart + m_StrLine.Length;
                // A zero length resets nothing to black on white, so inverse text keeps its colours
                // and no range left by the last edited line is cleared; only highlights are added.
                m_LineLength = 0;

                // process this line
                ProcessLine();

                // increment the line index
                lineEndIndex++;
                // Adds 1 for the newline that Lines removes, so each start offset points at the
                // first character of the next line in Text.
                lineStartIndex += (m_StrLine.Length + 1);
            }

            // re-enable paint
            m_Paint = true;
        }

        /// <summary>
        /// Processes pasting from the clipboard
        /// </summary>
        public void PasteFromClipboard()
        {
            try
            {
                Cursor.Current = Cursors.WaitCursor;

                // does the clipboard contain any RTF - then paste it according to format
                if (Clipboard.ContainsData(DataFormats.Rtf))
                {
                    // Logs the full raw RTF from the clipboard at debug level.
                    m_Logger.Debug("Pasting RTF from Clipboard - " + Clipboard.GetText(TextDataFormat.Rtf));
                    // formatting happening before paste to remove any escaped characters and add a space to the end of the RTF
                    // a space at the end of the RTF is required to allow for a colour change when pasting at the end of an rtf text
                    fixClipboardRTF();
                    // Paste reads the rewritten clipboard content that fixClipboardRTF has just
                    // stored.
                    Paste();
                }
                // otherwise look for text and paste that - this will cover the clipboard copy pastes from Trusted Zone
                else if (Clipboard.ContainsData(DataFormats.Text) && Clipboard.GetData(DataFormats.Text) != null)
                {
                    // Plain text is treated as ABML markup. It is converted to RTF and put back on
                    // the clipboard, so both branches paste RTF.
                    m_Logger.Debug("Pasting text from Clipboard - " + Clipboard.GetText());
                    // take the ABML and convert to RTF
                    ScaleObject.ABMLString = Clipboard.GetText();
                    ScaleObject.ConvertABMLToRTF(true);

                    // set the text to the clipboard
                    Clipboard.SetText(ScaleObject.RTFText.Rtf, TextDataFormat.Rtf);

                    // apply standard formatting as the rtf picks up the codepage from control instead of rtf
                    fixClipboardRTF();

                    // paste control contents
                    Paste();
                }
                else
                {
                    // otherwise notify text editor paste cant go ahead
                    ABMessageBox.ShowNoTranslate(Translate.GetScreenText("The clipboard does not contain any pastable content."),
                                         Translate.GetScreenText("Text Editor"),
                                         MessageBoxButtons.OK,
                                         MessageBoxIcon.Warning,
                                         MessageBoxDefaultButton.Button1);
                }
            }
            finally
            {
                // process lines on copy paste as copy paste kicks in affecting whole selection area - we somehow need to process the lines
                //  to adjust for highlighting colours - there is no case where paste will not need line processing
                ProcessAllLines();
                Cursor.Current = Cursors.Default;
            }
        }

        public void stripClipboardText()
        {
            // Throws if the clipboard has no text, because the cast result is passed straight to
            // stripABMLFormats.
            string s = (string)Clipboard.GetData(DataFormats.Text);
            string extraTrimmedText = Objects.Scale.stripABMLFormats(s);

            // trim out any substitution tags that wont convert - ie: corresponding close tags
            extraTrimmedText = ScaleObject.ParseOutSubCodesFromPastedString(extraTrimmedText);
            Clipboard.Clear();
            Clipboard.SetText(extraTrimmedText);
        }

        /// <summary>
        /// Takes the contents of clipboard containing RTF to make sure its fonts are supported
        /// </summary>
        public void fixClipboardRTF()
        {
            m_Logger.Debug("Parsing RTF text being pasted");

            string clipText = (string)Clipboard.GetData(DataFormats.Rtf);

            try
            {
                // change font codes
                Regex fontRegex = new Regex(@"{\\f.*?\\fcharset.*?}");
                var fontMatches = fontRegex.Matches(clipText);

                GardevanFont tmpFont;
                foreach (Match match in fontMatches)
                {
                    // for each match group - could be scenario when we have two similar fonts - like Helvetica and Helvetica Bold
                    for (int i = 0; i < match.Groups.Count; i++)
                    {
                        tmpFont = null;
                        // Fallback font used when no supported font matches the name.
                        string replacementFont = "DejaVu Sans";
                        var currentText = match.Groups[i].Value;

                        // now make sure this is an gardevan font - first strip down to font name in rtf
                        // i.e {\f201\fdecor\fcharset1 Standard;}
                        var startIndex = currentText.IndexOf(' ');
                        // When the entry has no space, startIndex is -1 and IndexOf with a
                        // negative start throws. The catch block below reports that error.
                        var endIndex = currentText.IndexOf(';', startIndex);
                        if (endIndex > 0)
                        {
                            var fontName = currentText.Substring(startIndex + 1, endIndex - (startIndex + 1));
                            m_Logger.DebugFormat("Font table entry = {0} and parsed out font name is {1}", currentText, fontName);

                            // Names starting with GARDEVAN are matched by display name prefix; all
                            // other names need an exact ID match.
                            if (fontName.ToUpperInvariant().StartsWith("GARDEVAN"))
                                tmpFont = ScaleObject.gardevanComboBoxFonts.Where(font => fontName.StartsWith(font.DisplayName)).FirstOrDefault();
                            else
                                tmpFont = ScaleObject.gardevanComboBoxFonts.Where(font => font.ID == fontName).FirstOrDefault();

                            if (tmpFont != null)
                            {
                                replacementFont = tmpFont.font.Name;
                                m_Logger.DebugFormat("Font is supported {0}", replacementFont);
                            }
                            else
                            {
                                m_Logger.DebugFormat("Font is not supported {0} will replace with {1}", fontName, replacementFont);
                            }
                            // String Replace changes every copy of the text. Entries sharing a
                            // name prefix, such as Helvetica and Helvetica Bold, can therefore
                            // change each other's text.
                            var convertedText = currentText.Replace(fontName, replacementFont);
                            clipText = clipText.Replace(currentText, convertedText);
                        }
                    }
                }
                m_Logger.DebugFormat("Corrected RTF = {0}", clipText);

                // trim out any substitution tags that wont convert - ie: corresponding close tags
                clipText = ScaleObject.ParseOutSubCodesFromPastedString(clipText);

                // add converted clipboard test to clipboard
                Clipboard.Clear();
                // Clear comes before SetData, so only the corrected RTF stays on the clipboard and
                // no plain-text copy is kept.
                Clipboard.SetData(DataFormats.Rtf, clipText);
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                ABMessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1);
            }
        }

        /// <summary>
        /// Take care of selection start and selection length by ensuring that we dont select more text than 
        ///  the text length
        /// </summary>
        private void CorrectSelectAllLength()
        {
            // Shrinks the selection so that start plus length equals Text.Length. For example,
            // with start 0, length 12 and 10 characters of text, the length becomes 10.
            if (SelectionStart + SelectionLength >= Text.Length)
                SelectionLength -= ((SelectionStart + SelectionLength) - Text.Length);
        }

        /// <summary>
        /// Boolean detailing if block is to be displayed with border or not
        /// </summary>
        public bool GardevanBorder { get; set; }

        /// <summary>
        /// Determines if the current block of text is to be displayed in inverse or not
        /// </summary>
        public bool GardevanInverse
        {
            get
            {
                // standard - black on white
                if (SelectionBackColor == SystemColors.Window
                    && SelectionColor == Color.Black)
                    return false;

                // standard - black on white
                if (SelectionBackColor == Color.White
                    && SelectionColor == Color.Black)
                    return false;

                // substitutioncode highlight
                if (SelectionBackColor == Constants.SUBSTITUTIONCODE_COLOR_BACK
                    && SelectionColor == Constants.SUBSTITUTIONCODE_COLOR_FORE)
                    return false;

                return true;
            }
        }

        /// <summary>
        /// Specify of this is an undo operation
        /// </summary>
        public bool IsUndo { get; set; }

        /// <summary>
        /// Remembers our last entered text
        /// </summary>
        public Stack<string> LastText { get; set; }

        /// <summary>
        /// Remembers last RTF
        /// </summary>
        public string LastRTF { get; set; }

        /// <summary>
        /// Highlight settings such as highlight allergens, styles, enable/disable allergen highlighting etc
        /// </summary>
        public HighlightSettings Settings
        {
            get { return m_HighlightSettings; }
        }

        /// <summary>
        /// Specifies that text editor is loading at the moment - no processing required at SCALE or 
        ///   for template
        /// </summary>
        public bool IsLoading { get; set; }

        public Scale ScaleObject { get; set; }

        [DllImport("user32.dll", EntryPoint = "SendMessage")]
        private extern static IntPtr SendMessage(IntPtr hWnd, Int32 msg, IntPtr wp, IntPtr lp);

        public void BeginUpdate()
        {
            if (!m_IsMono) // no user32 under Mono
                SendMessage(Handle, WM_SETREDRAW, new IntPtr(0), IntPtr.Zero);
        }

        public void EndUpdate()
        {
            if (!m_IsMono)
                SendMessage(Handle, WM_SETREDRAW, new IntPtr(1), IntPtr.Zero);
            Invalidate();
        }

        // Mono's RichTextBox gives colours back as plain ARGB values where Windows gives the named colour the code
        // compares with, and it neither writes nor reads background colours and alignment in RTF. Under Mono these
        // members name the colours and carry the background colours, alignment and exact point sizes in an RTF group that readers skip,
        // so that copies of the text (ABML conversions, undo) keep substitution-code, inverse and alignment.
        private static readonly bool m_IsMono = Type.GetType("Mono.Runtime") != null;
        private const string BACKCOLOURS_GROUP = @"{\*\gardevanbackcolours";
        private const string MONO_GENERATOR = @"{\*\generator Mono RichTextBox;}";

        public new Color SelectionColor
        {
            get { return KnownColour(base.SelectionColor); }
            set { base.SelectionColor = value; }
        }

        // Mono's own SelectionBackColor only keeps the last value set; the colour is kept on the text's tags instead
        public new Color SelectionBackColor
        {
            get
            {
                if (!m_IsMono)
                    return base.SelectionBackColor;
                object[] at = TagAt(SelectionStart);
                object tag = at[0].GetType().GetMethod("FindTag", ANY_MEMBER).Invoke(at[0], new object[] { (int)at[2] + (SelectionLength > 0 ? 1 : 0) });
                Color colour = tag == null ? Color.Empty : (Color)tag.GetType().GetProperty("BackColor", ANY_MEMBER).GetValue(tag, null);
                return colour.IsEmpty ? BackColor : KnownColour(colour);
            }
            set
            {
                if (!m_IsMono)
                {
                    base.SelectionBackColor = value;
                    return;
                }
                object document = m_Document.GetValue(this);
                object[] start = TagAt(SelectionStart), end = TagAt(SelectionStart + SelectionLength);
                MethodInfo formatText = document.GetType().GetMethods(ANY_MEMBER).First(m => m.Name == "FormatText" && m.GetParameters().Length == 8);
                formatText.Invoke(document, new[] { start[0], (int)start[2] + 1, end[0], (int)end[2] + 1, null, Color.Empty, value,
                    Enum.ToObject(formatText.GetParameters()[7].ParameterType, 2) }); // FormatSpecified.BackColor
                Invalidate();
            }
        }

        private const BindingFlags ANY_MEMBER = BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Instance;
        private static readonly FieldInfo m_Document = typeof(TextBoxBase).GetField("document", ANY_MEMBER);

        // the line, tag and position within the line of a character index in Mono's document
        private object[] TagAt(int index)
        {
            object[] args = { index, null, null, 0 };
            object document = m_Document.GetValue(this);
            document.GetType().GetMethod("CharIndexToLineTag", ANY_MEMBER).Invoke(document, args);
            return new[] { args[1], args[2], args[3] };
        }

        // Mono's SelectionFont at an empty selection gives the font of the character before it, not the one set there
        private Font m_CaretFont;
        private int m_CaretFontAt = -1, m_CaretFontTextLength;

        public new Font SelectionFont
        {
            get
            {
                if (m_IsMono && SelectionLength == 0 && SelectionStart == m_CaretFontAt && TextLength == m_CaretFontTextLength)
                    return m_CaretFont;
                // and finds none (it throws) while Enter splits a centred last line, as the empty text is; no font is
                // given then, as for a selection of several
                try { return base.SelectionFont; } catch (NullReferenceException) when (m_IsMono) { return null; }
            }
            set
            {
                base.SelectionFont = value;
                m_CaretFont = value;
                m_CaretFontAt = SelectionLength == 0 ? SelectionStart : -1;
                m_CaretFontTextLength = TextLength;
            }
        }

        public new string Rtf
        {
            get
            {
                string rtf = base.Rtf;
                if (!m_IsMono)
                    return rtf;

                int selectionStart = SelectionStart, selectionLength = SelectionLength;
                bool isUndo = IsUndo;
                IsUndo = true;
                StringBuilder runs = new StringBuilder(BACKCOLOURS_GROUP);
                // the first line's alignment, which no character gives where that line is empty (or the text is), in a
                // run of no characters
                base.Select(0, 0);
                runs.AppendFormat(" 0:{0}:{1}:{2}:{3}", SelectionBackColor.ToArgb(), (int)base.SelectionAlignment, base.SelectionFont.Size, (int)base.SelectionFont.Style);
                int runStart = 0;
                for (int i = 1; i <= TextLength; i++)
                {
                    base.Select(i - 1, 1);
                    string run = SelectionBackColor.ToArgb() + ":" + (int)base.SelectionAlignment + ":" + base.SelectionFont.Size + ":" + (int)base.SelectionFont.Style;
                    if (i < TextLength)
                    {
                        base.Select(i, 1);
                        if (SelectionBackColor.ToArgb() + ":" + (int)base.SelectionAlignment + ":" + base.SelectionFont.Size + ":" + (int)base.SelectionFont.Style == run)
                            continue;
                    }
                    runs.AppendFormat(" {0}:{1}", i - runStart, run);
                    runStart = i;
                }
                base.Select(selectionStart, selectionLength);
                IsUndo = isUndo;
                // Mono leaves a brace unescaped where a run of text ends, and writes one \par more than the text has line
                // ends, or none after a last line it wrapped (as SelectedRtf leaves it; read back, that line's last
                // character takes the colour of an empty line after it), or as many as line ends once a second SelectedRtf
                // has put a line end after that line (only a \par more than the line ends is dropped); the one its reader
                // adds is kept as the text's last line end, and an empty text is read back empty
                int body = rtf.IndexOf(MONO_GENERATOR) + MONO_GENERATOR.Length;
                string text = rtf.Substring(body, rtf.LastIndexOf('}') - body);
                if (Regex.Matches(text, @"(?<=(^|[^\\])(\\\\)*)\\par\b").Count > Text.Count(c => c == '\n'))
                    text = Regex.Replace(text, @"\\par\s*$", "");
                text += TextLength > 0 && !Text.EndsWith("\n") ? @"\par" : "";
                return rtf.Substring(0, body) + Regex.Replace(text, @"(?<!\\)([{}])", @"\$1") + runs + "}}";
            }
            set
            {
                base.Rtf = value;
                int group = value.IndexOf(BACKCOLOURS_GROUP);
                if (!m_IsMono || group < 0)
                    return;

                bool isUndo = IsUndo;
                IsUndo = true;
                int start = group + BACKCOLOURS_GROUP.Length;
                int position = 0;
                foreach (string run in value.Substring(start, value.IndexOf('}', start) - start).Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    string[] parts = run.Split(':');
                    int length = int.Parse(parts[0]);
                    base.Select(position, length);
                    SelectionBackColor = Color.FromArgb(int.Parse(parts[1]));
                    // Mono counts a line end into the line after it when reading alignment, into the line before when setting it
                    int lineEnd = length > 0 && Text[position] == '\n' ? 1 : 0;
                    base.Select(position + lineEnd, length - lineEnd);
                    base.SelectionAlignment = (HorizontalAlignment)int.Parse(parts[2]);
                    // and writes point sizes in whole half points (8.25 comes back as 8); a line end at the run's end is
                    // left out, as Mono gives a font set up to a line end to the first character after it too
                    int fontLength = length > 0 && Text[Math.Min(position + length, TextLength) - 1] == '\n' ? length - 1 : length;
                    base.Select(position, 1);
                    Font font = fontLength > 0 ? base.SelectionFont : null;
                    base.Select(position, fontLength);
                    if (font != null && font.Size != float.Parse(parts[3]))
                        base.SelectionFont = new Font(font.FontFamily, float.Parse(parts[3]), font.Style);
                    position += length;
                }
                base.Select(0, 0);
                IsUndo = isUndo;
            }
        }

        // (and for a system colour, as a copy reads text in the control's ForeColor: Mono writes no colour table then)
        private static Color KnownColour(Color colour)
        {
            if (!m_IsMono || colour.IsKnownColor && !colour.IsSystemColor)
                return colour;
            foreach (KnownColor known in Enum.GetValues(typeof(KnownColor)))
            {
                Color named = Color.FromKnownColor(known);
                if (!named.IsSystemColor && named.ToArgb() == colour.ToArgb())
                    return named;
            }
            return colour;
        }

        protected override void WndProc(ref Message m)
        {
            // WM_PAINT
            if (m.Msg == 0x000F)
            {
                if (m_Paint)
                {
                    // Let the control redraw
                    base.WndProc(ref m);
                }
                else
                {
                    // Do not allow the control to redraw
                    m.Result = IntPtr.Zero;
                }
            }
            else
            {
                base.WndProc(ref m);
            }
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            // Ctrl+V is routed through PasteFromClipboard, so the font fix and highlighting run
            // before the base paste.
            if (keyData == (Keys.Control | Keys.V))
            {
                PasteFromClipboard();
                return true;
            }
            return base.ProcessCmdKey(ref msg, keyData);
        }

        private IContainer components;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            SuspendLayout();
            // 
            // GardevanCustomRTFControl
            // 
            KeyUp += new System.Windows.Forms.KeyEventHandler(GardevanCustomRTFControl_KeyUp);
            MouseUp += new System.Windows.Forms.MouseEventHandler(GardevanCustomRTFControl_MouseUp);
            ResumeLayout(false);
        }
    }
}
