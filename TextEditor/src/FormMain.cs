/*
 * Edits one printer message as rich text. The constructor records the field size, file paths and
 * limits and checks them. The Load handler reads the data file, builds a Scale subclass chosen by
 * the printer name, converts its ABML text to RTF and shows it in gardevanCustomRTF next to a tree
 * of substitution codes. Toolbar handlers restyle the selection one character at a time and push
 * the previous RTF onto LastText first, so undo can pop it back. Brace-delimited substitution
 * codes are protected: typing inside one is blocked, and deletions widen to cover whole codes. On
 * close, a save converts the RTF back to ABML and writes it to the data file if it fits the
 * maximum length.
 */
#region Using Directives

using System;
using System.Windows.Forms;
using System.Drawing;
using TextEditor.Objects;
using System.Collections.Generic;
using TextEditor.Objects.Allergen;
using System.Linq;
using System.IO;
using System.Resources;
using TextEditor.Objects.Scales;
using log4net;
using TextEditor.User_Interface;
using Localisation;
using GalleNix;
using TextEditor.Objects.SubstitutionCode;

#endregion

namespace TextEditor
{
    public partial class FormMain : Form
    {

        /// <summary>
        /// One logger shared by every FormMain; the constructor uses it to log the launch
        /// parameters and any startup exception before rethrowing.
        /// </summary>
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(FormMain));

        /// <summary>
        /// Size of the editor control in whole millimetres as laid out by InitializeComponent, kept
        /// so buttonCropField_Click can put the control back to this size.
        /// </summary>
        private readonly float m_OriginalHeight;
        private readonly float m_OriginalWidth;
        private readonly string m_DataFile;
        private readonly string m_Printer;
        private readonly List<string> m_AdditionalFonts;
        private readonly string m_AllergenFile;
        private readonly int m_MaxLength;
        private readonly bool m_PlainTextMode;
        private readonly bool m_ShowInTaskBar;
        private readonly bool m_ReadOnlyMode;

        /// <summary>
        /// Field size in millimetres used by the crop view. The constructor overwrites these
        /// initial values, first with the control's own size and then with the height and width
        /// arguments when both are positive.
        /// </summary>
        private readonly float m_Height = 40;
        private readonly float m_Width = 60;
        /// <summary>
        /// Replaced by the language argument in the constructor.
        /// </summary>
        private readonly string m_Language = "English";

        /// <summary>
        /// Created in FormMain_Load. Handlers that read scale (selection, raw view, save, font
        /// checks) assume Load has already run.
        /// </summary>
        private Scale scale;
        /// <summary>
        /// Loaded from deweylist.xml in FormMain_Load; it is shared with the scale and supplies the
        /// sections and codes for the substitution-code tree.
        /// </summary>
        private DeweyCodeFile deweyCode;

        /// <summary>
        /// A height or width of zero or less keeps the field at the control's own size and disables
        /// the crop button. Any exception, including one from validateParameters, is logged and
        /// rethrown, so the caller gets it before the form is shown.
        /// </summary>
        public FormMain(float height, float width, string dataFile, string printer, List<string> additionalFonts,
            string allergenFile, string language, int maxLength, bool plainTextMode, bool ShowInTaskBar, bool readOnlyMode)
        {
            // This must run first, because the millimetre sizes below are read from
            // gardevanCustomRTF, which InitializeComponent creates.
            InitializeComponent();

            try
            {
                m_Logger.Debug("Starting TextEditor");
                m_Logger.Debug("Parameters: ");
                m_Logger.DebugFormat("   height = " + height,new object[0]);
                m_Logger.DebugFormat("   width = " + width, new object[0]);
                m_Logger.DebugFormat("   dataFile = " + dataFile, new object[0]);
                m_Logger.DebugFormat("   printer = " + printer, new object[0]);
                m_Logger.DebugFormat("   allergenFile = " + allergenFile, new object[0]);
                m_Logger.DebugFormat("   language = " + language, new object[0]);
                m_Logger.DebugFormat("   maxLength = " + maxLength, new object[0]);
                m_Logger.DebugFormat("   plainTextMode = " + plainTextMode, new object[0]);
                m_Logger.DebugFormat("   ShowInTaskBar = " + ShowInTaskBar, new object[0]);

                // ConvertPixelsToMilliMeter truncates to whole millimetres. For example, a
                // 403-pixel height at 96 DPI gives 403 * 25.4 / 96 = 106.6, which is stored as
                // 106.
                m_OriginalHeight = ConvertPixelsToMilliMeter(gardevanCustomRTF.Height);
                m_OriginalWidth = ConvertPixelsToMilliMeter(gardevanCustomRTF.Width);

                m_Height = ConvertPixelsToMilliMeter(gardevanCustomRTF.Height);
                m_Width = ConvertPixelsToMilliMeter(gardevanCustomRTF.Width);

                // Both dimensions must be positive. If only one is supplied, the field falls back
                // to the control size for both.
                if (height > 0 && width > 0)
                {
                    m_Height = height;
                    m_Width = width;
                    buttonCropField.Enabled = true;
                }
                else
                {
                    buttonCropField.Enabled = false;
                }

                m_DataFile = dataFile;
                m_Printer = printer;
                m_AdditionalFonts = additionalFonts;
                m_AllergenFile = allergenFile;
                m_Language = language;
                m_MaxLength = maxLength;
                m_PlainTextMode = plainTextMode;
                m_ShowInTaskBar = ShowInTaskBar;
                m_ReadOnlyMode = readOnlyMode;

                // This runs after every field is assigned, because it reads m_Printer, m_DataFile
                // and m_AllergenFile.
                validateParameters();
                // These three handlers are attached here in code; InitializeComponent attaches
                // only TextChanged, KeyDown and KeyPress on the editor.
                gardevanCustomRTF.DragEnter += gardevanCustomRTF_DragEnter;
                gardevanCustomRTF.DragDrop += gardevanCustomRTF_DragDrop;
                gardevanCustomRTF.MouseWheel += gardevanCustomRTF_MouseWheel;

                // Translates the button and toolbar texts set by the designer into the current
                // screen language.
                getScreenTexts();
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                throw;
            }
        }

        /// <summary>
        /// The order matters. The scale must exist before initToolStrip, the RTF must be loaded
        /// before ScaleObject is attached and lines are processed, and the combo and selection
        /// handlers stay detached until all of that is done.
        /// </summary>
        private void FormMain_Load(object sender, EventArgs e)
        {
            try
            {
                Cursor.Current = Cursors.WaitCursor;

                // validateParameters already rejected a missing file. A read failure here still
                // leaves Load after the finally block restores the cursor.
                string data = File.ReadAllText(m_DataFile);

                //New Model of Scale Editor: 19/10/2015
                //Change name of sequence before "-"
                if (m_Printer.StartsWith(Constants.SCALE_TYPE_PLAINTEXT))
                {
                    // The printer name's prefix picks the Scale subclass. The checks run in order,
                    // so the first matching prefix wins. The MSeries and XSSeries prefixes both
                    // build XSSeriesScale, and any other prefix falls back to XtraScale.
                    scale = new PlainText(data, m_AdditionalFonts);
                }
                else if (m_Printer.StartsWith(Constants.SCALE_TYPE_MSERIES))
                {
                    scale = new XSSeriesScale(data, m_AdditionalFonts);
                }
                else if (m_Printer.StartsWith(Constants.SCALE_TYPE_XSSERIES))
                {
                    scale = new XSSeriesScale(data, m_AdditionalFonts);
                }
                else
                {
                    scale = new XtraScale(data, m_AdditionalFonts);
                }

                // The window title is the translated editor name followed by the printer string.
                this.Text = string.Format("{0} {1}", Translate.GetScreenText("Gardevan Telbevio Editor"), m_Printer);
                // The code list is read from a fixed file under the application folder. load()
                // must complete before initSubCodes walks deweyCode.Sections.
                deweyCode = new DeweyCodeFile(Path.Combine(Constants.APPLICATION_LOCATION, "Resources", "deweylist.xml"));
                deweyCode.load();
                scale.deweyCode = deweyCode;

                // Detached so that filling the combos and replacing the RTF below cannot run the
                // font or selection handlers against a half-initialised editor.
                DisableComboEvents();
                DisableRTBSelectEvents();

                // While IsUndo is true, gardevanCustomRTF_SelectionChanged returns at once, so the
                // selection moves made by the Rtf assignment do not touch the toolbar.
                gardevanCustomRTF.IsLoading = true;
                gardevanCustomRTF.AllowDrop = true;
                gardevanCustomRTF.IsUndo = true;
                // The combos are bound and buttons disabled before text is shown, because the
                // selection handler later reads their contents.
                initToolStrip();

                // toolStripButtonRaw_Click passes the opposite of the RAW button's checked state
                // here. Load passes true, which matches the unchecked RAW button at start-up.
                scale.ConvertABMLToRTF(true);
                gardevanCustomRTF.SelectionAlignment = HorizontalAlignment.Center;
                gardevanCustomRTF.Text = "";
                gardevanCustomRTF.Rtf = scale.RTFText.Rtf;
                // LastRTF is seeded with the loaded content, so the first TextChanged after
                // loading has a previous snapshot to push.
                gardevanCustomRTF.LastRTF = gardevanCustomRTF.Rtf;
                gardevanCustomRTF.IsUndo = false;
                gardevanCustomRTF.ScaleObject = scale;

                // initSubCodes needs deweyCode from above. ProcessAllLines runs after
                // LoadAllergens, so the allergen settings are in place when the lines are
                // processed.
                initSubCodes();
                LoadAllergens();
                gardevanCustomRTF.ProcessAllLines();

                EnableComboEvents();
                EnableRTBSelectEvents();

                // The caret goes to the end of the text. Modified is cleared so closing without
                // edits does not ask to save. LastText is emptied so undo cannot return to
                // snapshots that TextChanged pushed during loading.
                gardevanCustomRTF.SelectionStart = gardevanCustomRTF.Text.Length;
                gardevanCustomRTF.ScrollToCaret();
                gardevanCustomRTF.Modified = false;
                gardevanCustomRTF.ZoomFactor = Constants.ZOOM_RESET;
                gardevanCustomRTF.LastText.Clear();
                gardevanCustomRTF.IsLoading = false;

                // Read-only mode blocks every editing path: the toolbar, typing, OK and the code
                // tree.
                if (m_ReadOnlyMode)
                {
                    toolstrip_Main.Enabled = false;
                    gardevanCustomRTF.ReadOnly = true;
                    btnSave.Enabled = false;
                    treeView_SubCodes.Enabled = false;
                }
            }
            finally
            {
                Cursor.Current = Cursors.Default;
            }

        }

        /// <summary>
        /// btnSave has DialogResult.OK, so OK saves directly. Cancel or the close box only asks to
        /// save when the text was modified. In that prompt, Yes saves, No closes without saving,
        /// and Cancel keeps the form open. A failed save also keeps it open.
        /// </summary>
        private void FormMain_FormClosing(object sender, FormClosingEventArgs e)
        {
            try
            {
                Cursor.Current = Cursors.WaitCursor;

                if (DialogResult == DialogResult.OK)
                {
                    if (SaveChanges())
                    {
                        //close
                    }
                    else
                    {
                        // SaveChanges returns false only when the ABML text is longer than
                        // m_MaxLength, so this is the only failure it reports. Exceptions
                        // propagate instead.
                        ABMessageBox.ShowNoTranslate(Translate.GetScreenText("Text exceeds the maximum allowable length"),
                            Translate.GetScreenText("Error"), MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        e.Cancel = true;
                    }
                }
                else
                {
                    if (gardevanCustomRTF.Modified == true)
                    {
                        // The third button, Cancel, is the default, so pressing Enter keeps the
                        // editor open.
                        DialogResult result = ABMessageBox.ShowNoTranslate(Translate.GetScreenText("Save Changes?"),
                            Translate.GetScreenText("Modified text"), MessageBoxButtons.YesNoCancel,
                            MessageBoxIcon.Question, MessageBoxDefaultButton.Button3);

                        if (result == DialogResult.Yes)
                        {
                            if (SaveChanges())
                            {
                                //close
                            }
                            else
                            {
                                ABMessageBox.ShowNoTranslate(Translate.GetScreenText("Text exceeds the maximum allowable length"),
                                    Translate.GetScreenText("Error"), MessageBoxButtons.OK, MessageBoxIcon.Warning);
                                e.Cancel = true;
                            }
                        }
                        else if (result == DialogResult.Cancel)
                        {
                            e.Cancel = true;
                        }
                    }
                }
            }
            finally
            {
                Cursor.Current = Cursors.Default;
            }

        }



        #region events
        private void buttonZoomIn_Click(object sender, EventArgs e)
        {
            zoomIn();
        }

        private void buttonZoomOut_Click(object sender, EventArgs e)
        {
            zoomOut();
        }

        /// <summary>
        /// Sets the zoom straight to the reset constant, without the clamping done by zoomIn and
        /// zoomOut.
        /// </summary>
        private void buttonZoomReset_Click(object sender, EventArgs e)
        {
            gardevanCustomRTF.ZoomFactor = Constants.ZOOM_RESET;
        }

        /// <summary>
        /// Toggle attributes on/off for a range of characters depending on
        /// the toggle and current text attributes.
        /// </summary>
        /// <param name="toggleStyle">The attribute to apply</param>
        private void setAttribute(FontStyle toggleStyle)
        {
            // currently selected text
            // first save selection state
            if (gardevanCustomRTF.SelectionFont == null)
            {
                // RichTextBox reports a null SelectionFont when the selection mixes fonts, so a
                // mixed selection is left unchanged. A caret with no selection passes this check,
                // but the loop below then runs zero times.
                return;
            }
            int selectionPointer = gardevanCustomRTF.SelectionStart;

            int selectionLength = gardevanCustomRTF.SelectionLength;

            gardevanCustomRTF.BeginUpdate();
            // The snapshot is pushed before any change, so one undo restores the whole operation.
            // While IsUndo is set, gardevanCustomRTF_SelectionChanged returns early, so the
            // per-character Select calls below do not refresh the toolbar.
            gardevanCustomRTF.LastText.Push(gardevanCustomRTF.Rtf);
            gardevanCustomRTF.IsUndo = true;

            // Selecting one character at a time lets each character keep its own font and size
            // while only the one style flag changes.
            for (int i = selectionPointer; i < (selectionPointer + selectionLength); i++)
            {
                gardevanCustomRTF.Select(i, 1);
                Font fontOld = gardevanCustomRTF.SelectionFont;

                // XOR flips the flag on each character separately, so mixed input stays mixed. For
                // example, with "aB" where only B is bold, pressing Bold gives bold "a" and plain
                // "B".
                FontStyle fontStyle = fontOld.Style ^ toggleStyle;
                gardevanCustomRTF.SelectionFont = new Font(fontOld, fontStyle);
            }

            gardevanCustomRTF.IsUndo = false;
            // The loop left only the last character selected, so the user's original range is
            // restored.
            gardevanCustomRTF.SelectionStart = selectionPointer;
            gardevanCustomRTF.SelectionLength = selectionLength;
            gardevanCustomRTF.EndUpdate();
        }

        /// <summary>
        /// Set or clear inverse colours for a range of characters.
        /// </summary>
        /// <param name="inverseFlag">True to apply inverse, false to clear it</param>
        private void setInverse(bool inverseFlag)
        {
            // currently selected text
            // first save selection state

            if (gardevanCustomRTF.SelectionFont == null)
            {
                return;
            }

            // Applying inverse sets white text on black; clearing it sets black on white, whatever
            // colours the characters had before.
            int selectionPointer = gardevanCustomRTF.SelectionStart;

            int selectionLength = gardevanCustomRTF.SelectionLength;

            gardevanCustomRTF.BeginUpdate();
            // As in setAttribute, one snapshot before the loop lets a single undo reverse the
            // whole range.
            gardevanCustomRTF.LastText.Push(gardevanCustomRTF.Rtf);
            gardevanCustomRTF.IsUndo = true;

            for (int i = selectionPointer; i < (selectionPointer + selectionLength); i++)
            {
                gardevanCustomRTF.Select(i, 1);

                if (inverseFlag)
                {
                    gardevanCustomRTF.SelectionColor = Color.White;
                    gardevanCustomRTF.SelectionBackColor = Color.Black;
                }
                else
                {
                    gardevanCustomRTF.SelectionColor = Color.Black;
                    gardevanCustomRTF.SelectionBackColor = Color.White;
                }
            }

            gardevanCustomRTF.IsUndo = false;
            gardevanCustomRTF.SelectionStart = selectionPointer;
            gardevanCustomRTF.SelectionLength = selectionLength;

            gardevanCustomRTF.EndUpdate();
        }

        private void boldButton_Click(Object sender, EventArgs e)
        {
            setAttribute(FontStyle.Bold);
        }

        private void italicButton_Click(Object sender, EventArgs e)
        {
            setAttribute(FontStyle.Italic);
        }

        private void underlineButton_Click(Object sender, EventArgs e)
        {
            setAttribute(FontStyle.Underline);
        }

        private void strikeoutButton_Click(Object sender, EventArgs e)
        {
            setAttribute(FontStyle.Strikeout);
        }

        private void inverseButton_Click(Object sender, EventArgs e)
        {
            // With CheckOnClick, the button's Checked state is already toggled when Click fires.
            // So a checked button applies inverse and an unchecked one clears it.
            setInverse(inverseButton.Checked);
        }

        private void copyButton_Click(Object sender, EventArgs e)
        {
            gardevanCustomRTF.Copy();
        }

        private void pasteButton_Click(Object sender, EventArgs e)
        {
            gardevanCustomRTF.PasteFromClipboard();
        }

        private void cutButton_Click(Object sender, EventArgs e)
        {
            gardevanCustomRTF.Cut();
        }

        /// <summary>
        /// Does nothing when there is no snapshot. IsUndo keeps the selection handler quiet while
        /// the RTF is replaced.
        /// </summary>
        private void undoButton_Click(Object sender, EventArgs e)
        {
            if (gardevanCustomRTF.LastText.Count > 0)
            {
                gardevanCustomRTF.IsUndo = true;
                float zoomFactor = gardevanCustomRTF.ZoomFactor;

                gardevanCustomRTF.Rtf = gardevanCustomRTF.LastText.Pop();
                // LastRTF is set to the restored content, so the next TextChanged pushes this
                // state rather than the one just undone.
                gardevanCustomRTF.LastRTF = gardevanCustomRTF.Rtf;

                // Assigning a different zoom first makes the next assignment a real change, so the
                // saved zoom is applied again to the replaced content.
                gardevanCustomRTF.ZoomFactor = 0.02f;
                gardevanCustomRTF.ZoomFactor = zoomFactor;

                gardevanCustomRTF.IsUndo = false;
            }
        }

        private void leftJustifyButton_Click(object sender, EventArgs e)
        {
            int selectionPointer = gardevanCustomRTF.SelectionStart;
            int selectionLength = gardevanCustomRTF.SelectionLength;

            // Alignment applies to the paragraphs touched by the selection; the saved start and
            // length are then put back.
            gardevanCustomRTF.SelectionAlignment = HorizontalAlignment.Left;
            gardevanCustomRTF.SelectionStart = selectionPointer;
            gardevanCustomRTF.SelectionLength = selectionLength;
        }

        private void CentreJustifyButton_Click(object sender, EventArgs e)
        {
            int selectionPointer = gardevanCustomRTF.SelectionStart;
            int selectionLength = gardevanCustomRTF.SelectionLength;

            gardevanCustomRTF.SelectionAlignment = HorizontalAlignment.Center;
            gardevanCustomRTF.SelectionStart = selectionPointer;
            gardevanCustomRTF.SelectionLength = selectionLength;
        }

        #endregion

        /// <summary>
        /// Each text change pushes the snapshot from before the change, taken from LastRTF. If
        /// LastRTF is null or empty, it pushes the current RTF instead. It then records the current
        /// RTF for the next change.
        /// </summary>
        private void gardevanCustomRTF_TextChanged(object sender, EventArgs e)
        {
            if ((gardevanCustomRTF.LastRTF != null) && gardevanCustomRTF.LastRTF.Length > 0)
            {
                gardevanCustomRTF.LastText.Push(gardevanCustomRTF.LastRTF);
            }
            else
            {
                gardevanCustomRTF.LastText.Push(gardevanCustomRTF.Rtf);
            }

            gardevanCustomRTF.LastRTF = gardevanCustomRTF.Rtf;
        }

        /// <summary>
        /// Shows the editor's raw RTF in a message box; initToolStrip hides this button.
        /// </summary>
        private void toolStripButton_RTF_Click_1(object sender, EventArgs e)
        {
            ABMessageBox.ShowNoTranslate(gardevanCustomRTF.Rtf);
        }

        /// <summary>
        /// Round-trips the content: the editor text is converted back to ABML, then rendered again
        /// in raw or normal form depending on the RAW button, which CheckOnClick has already
        /// toggled.
        /// </summary>
        private void toolStripButtonRaw_Click(object sender, EventArgs e)
        {
            gardevanCustomRTF.BeginUpdate();
            scale.ConvertRTFToABML(gardevanCustomRTF);
            scale.ConvertABMLToRTF(!toolStripButtonRaw.Checked);
            gardevanCustomRTF.Clear();
            gardevanCustomRTF.Text = "";
            gardevanCustomRTF.Rtf = scale.RTFText.Rtf;
            // An empty LastRTF makes the next TextChanged push the current RTF instead of content
            // from the other view.
            gardevanCustomRTF.LastRTF = "";
            gardevanCustomRTF.IsUndo = false;
            gardevanCustomRTF.ScaleObject = scale;


            gardevanCustomRTF.ProcessAllLines();

            gardevanCustomRTF.SelectionStart = gardevanCustomRTF.Text.Length;
            gardevanCustomRTF.ScrollToCaret();
            // Marked modified so that closing after a view switch asks whether to save.
            gardevanCustomRTF.Modified = true;
            // As in undoButton_Click, a slightly different value first makes the reset a real
            // change.
            gardevanCustomRTF.ZoomFactor = Constants.ZOOM_RESET - 0.01f;
            gardevanCustomRTF.ZoomFactor = Constants.ZOOM_RESET;   //reset the zoom (to fix the cut, paste from different dramwing)
            gardevanCustomRTF.EndUpdate();
            // Cleared last, so undo cannot bring back RTF from the view shown before the switch.
            gardevanCustomRTF.LastText.Clear();

        }

        /// <summary>
        /// Applies the chosen font to every selected character. An empty selection changes only the
        /// combo and does nothing else.
        /// </summary>
        private void toolStripComboFontName_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (toolStripComboFontName.SelectedItem == null)
            {
                return;
            }

            int selectionPointer = gardevanCustomRTF.SelectionStart;
            int selectionLength = gardevanCustomRTF.SelectionLength;

            if (selectionLength == 0)
            {
                return;
            }

            Font formFont;

            // The combo is bound to scale.gardevanComboBoxFonts in initToolStrip, so each item is
            // a GardevanFont.
            GardevanFont gardevanFont = (GardevanFont)toolStripComboFontName.ComboBox.SelectedItem;

            //Only MSeries fonts have specific sizes, ULTRA font does not have specific size
            if (gardevanFont.isMseriesFont)
            {
                // The size combo is disabled and set to the nearest listed size for this font.
                // Combo events are off meanwhile, so setting it does not run
                // toolStripComboFontSize_SelectedIndexChanged.
                toolStripComboFontSize.Enabled = false;
                DisableComboEvents();
                toolStripComboFontSize.ComboBox.SelectedItem = Objects.Scale.getNearestPointSize(gardevanFont.font.Size);
                EnableComboEvents();
            }
            else
            {
                toolStripComboFontSize.Enabled = true;
            }

            float fontSize;

            //if human has not selected a point size, use current point size from message
            if ((toolStripComboFontSize.SelectedItem != null) && (toolStripComboFontSize.SelectedItem.ToString() != ""))
            {
                fontSize = Convert.ToSingle(toolStripComboFontSize.SelectedItem.ToString());
            }
            else
            {
                // 12 points is used when the size combo is empty or holds an empty string.
                fontSize = 12;
            }

            gardevanCustomRTF.BeginUpdate();
            gardevanCustomRTF.LastText.Push(gardevanCustomRTF.Rtf);
            gardevanCustomRTF.IsUndo = true;
            DisableRTBSelectEvents();

            // The styling is done on a detached RichTextBox holding only the selected RTF. The
            // editor receives the result in one SelectedRtf assignment, after the single undo
            // snapshot pushed above.
            using (RichTextBox selRTB = new RichTextBox())
            {
                selRTB.Rtf = gardevanCustomRTF.SelectedRtf;
                // process each character
                FontStyle fontStyle;
                for (int charIndex = 0; charIndex < selectionLength; charIndex++)
                {
                    selRTB.Select(charIndex, 1);

                    if (selRTB.SelectionFont != null)
                    {
                        formFont = selRTB.SelectionFont;
                        fontStyle = formFont.Style;
                    }
                    else
                    {
                        // Characters that report no font are treated as Regular, so the new font
                        // carries no style from them.
                        fontStyle = FontStyle.Regular;
                    }

                    Font fontNew = Objects.Scale.NewFontAndStyleMerge(gardevanFont, fontSize, fontStyle);
                    //Need to set Font style based on gardevan Font properties and the original font

                    selRTB.SelectionFont = fontNew;
                }
                selRTB.Select(0, selectionLength);
                gardevanCustomRTF.SelectedRtf = selRTB.SelectedRtf;
                // Replacing SelectedRtf moves the selection, so the original range is selected
                // again.
                gardevanCustomRTF.Select(selectionPointer, selectionLength);
            }
            EnableRTBSelectEvents();

            gardevanCustomRTF.IsUndo = false;
            gardevanCustomRTF.EndUpdate();
        }

        /// <summary>
        /// Gives every selected character the chosen size while keeping its font family and style.
        /// It returns early when no item is chosen or nothing is selected.
        /// </summary>
        private void toolStripComboFontSize_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (toolStripComboFontSize.SelectedItem == null)
            {
                return;
            }

            int selectionPointer = gardevanCustomRTF.SelectionStart;
            int selectionLength = gardevanCustomRTF.SelectionLength;

            if (selectionLength == 0)
            {
                return;
            }

            gardevanCustomRTF.BeginUpdate();
            DisableRTBSelectEvents();
            gardevanCustomRTF.LastText.Push(gardevanCustomRTF.Rtf);
            gardevanCustomRTF.IsUndo = true;
            Font formFont;

            using (RichTextBox selRTB = new RichTextBox())
            {
                // The same detached-copy approach as the font-name handler: characters are changed
                // in the copy and written back in one SelectedRtf assignment.
                selRTB.Rtf = gardevanCustomRTF.SelectedRtf;
                // process each character
                for (int charIndex = 0; charIndex < selectionLength; charIndex++)
                {
                    selRTB.Select(charIndex, 1);

                    formFont = selRTB.SelectionFont;
                    FontStyle fontStyle = formFont.Style;
                    // Items are the strings added in initToolStrip, parsed with the current
                    // culture's number format.
                    float fontSize = Convert.ToSingle(toolStripComboFontSize.SelectedItem.ToString());
                    selRTB.SelectionFont = new Font(formFont.FontFamily, fontSize, fontStyle);
                }
                selRTB.Select(0, selectionLength);
                gardevanCustomRTF.SelectedRtf = selRTB.SelectedRtf;
                gardevanCustomRTF.Select(selectionPointer, selectionLength);
            }

            gardevanCustomRTF.IsUndo = false;
            gardevanCustomRTF.EndUpdate();
            EnableRTBSelectEvents();
        }

        /// <summary>
        /// Updates the toolbar to match the selection. If the selection mixes fonts or sizes, the
        /// font combo goes to its first entry, the size combo is cleared, and the style buttons
        /// keep their old state.
        /// </summary>
        private void gardevanCustomRTF_SelectionChanged(object sender, EventArgs e)
        {
            if (gardevanCustomRTF.IsUndo)
            {
                return;
            }

            if (isFontAndSizeChanged())
            {
                DisableComboEvents();
                toolStripComboFontName.ComboBox.SelectedIndex = 0;
                toolStripComboFontSize.SelectedItem = null;
                EnableComboEvents();
                return;
            }

            DisableComboEvents();

            // A style button shows as checked only when the scale supports that style and the
            // selection has it.
            boldButton.Checked = scale.isBoldSupported && gardevanCustomRTF.SelectionFont.Bold;
            italicButton.Checked = scale.isItalicSupported && gardevanCustomRTF.SelectionFont.Italic;
            underlineButton.Checked = scale.isUnderlineSupported && gardevanCustomRTF.SelectionFont.Underline;
            strikeoutButton.Checked = scale.isStrikeoutSupported && gardevanCustomRTF.SelectionFont.Strikeout;
            inverseButton.Checked = scale.isInverseSupported && gardevanCustomRTF.GardevanInverse;

            if (gardevanCustomRTF.SelectionFont != null)
            {
                GardevanFont gardevanFont = scale.getGardevanFontFromRtf(gardevanCustomRTF.SelectionFont);
                if (gardevanFont != null)
                {
                    // This works because initToolStrip set ValueMember to "ID"; a font not in the
                    // combo leaves the selection as it was.
                    toolStripComboFontName.ComboBox.SelectedValue = gardevanFont.ID;

                    if (gardevanFont.isMseriesFont || (gardevanFont.DisplayName == Constants.NO_FONT_DISPLAYNAME))
                    {
                        toolStripComboFontSize.Enabled = false;
                    }
                    else
                    {
                        toolStripComboFontSize.Enabled = true;
                    }
                }
            }

            // The selection's size is mapped to a listed size with the same helper the font-name
            // handler uses.
            toolStripComboFontSize.SelectedItem = Objects.Scale.getNearestPointSize(gardevanCustomRTF.SelectionFont.Size);

            EnableComboEvents();
        }

        /// <summary>
        /// Back and Delete are not marked handled. DeleteText only widens the selection, and the
        /// control's normal key handling then deletes the selected range.
        /// </summary>
        private void gardevanCustomRTF_KeyDown(object sender, KeyEventArgs e)
        {
            switch (e.KeyCode)
            {
                case Keys.Back:
                case Keys.Delete:
                    gardevanCustomRTF.BeginUpdate();
                    DeleteText(e.KeyCode == Keys.Back);
                    gardevanCustomRTF.EndUpdate();
                    break;
                case Keys.Enter:
                    // Enter is swallowed inside a substitution code, so a line break cannot split
                    // the code.
                    if (Objects.Scale.isInSubstitutionCodeArea(gardevanCustomRTF.SelectionColor, gardevanCustomRTF.SelectionBackColor,
                        gardevanCustomRTF.Text, gardevanCustomRTF.SelectionStart, gardevanCustomRTF.SelectionLength))
                    {
                        e.Handled = true;
                    }
                    break;
                case Keys.Tab:
                    // Only Ctrl alone is caught; Ctrl+Shift+Tab and plain Tab pass through.
                    if (e.Modifiers == Keys.Control)
                    {
                        e.Handled = true;
                    }
                    break;
            }
        }

        private void gardevanCustomRTF_DragEnter(object sender, DragEventArgs e)
        {
            // Only tree nodes are accepted. For other data Effect stays at its default, so the
            // drop is refused.
            if ((e.Data.GetDataPresent("System.Windows.Forms.TreeNode", false)))
            {
                e.Effect = DragDropEffects.Copy;
            }
        }

        private void gardevanCustomRTF_DragDrop(object sender, DragEventArgs e)
        {
            if (e.Data.GetDataPresent("System.Windows.Forms.TreeNode", false))
            {
                TreeNode treeNode = (TreeNode)e.Data.GetData("System.Windows.Forms.TreeNode", true);
                InsertSubCodeIntoText(treeNode);
            }
        }

        private void treeView_SubCodes_ItemDrag(object sender, ItemDragEventArgs e)
        {
            TreeNode tn = (TreeNode)e.Item;
            // initSubCodes builds three levels (root 0, section 1, code 2), so only individual
            // codes can be dragged.
            if (tn.Level == 2)
            {
                DoDragDrop(e.Item, DragDropEffects.Copy);
            }
        }

        private void gardevanCustomRTF_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                // Typing inside a substitution code is blocked; anywhere else the form's
                // OnKeyPress is called with the event.
                if (Objects.Scale.isInSubstitutionCodeArea(gardevanCustomRTF.SelectionColor, gardevanCustomRTF.SelectionBackColor,
                    gardevanCustomRTF.Text, gardevanCustomRTF.SelectionStart, gardevanCustomRTF.SelectionLength))
                {
                    e.Handled = true;
                }
                else
                {
                    base.OnKeyPress(e);
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex.Message);
                // If the code-area check throws, the error is logged and the key is dropped rather
                // than risk editing inside a code.
                e.Handled = true;   //do not let character go through
            }
        }

        private void gardevanCustomRTF_MouseWheel(object sender, MouseEventArgs e)
        {
            // The wheel zooms only while Ctrl is held; otherwise the control scrolls as usual.
            if ((ModifierKeys).HasFlag(Keys.Control) == true)
            {
                if (e.Delta > 0)
                {
                    zoomOut();
                }
                else
                {
                    zoomIn();
                }
            }
        }

        /// <summary>
        /// Removing a delegate that is not attached has no effect, so this can be called any number
        /// of times.
        /// </summary>
        private void DisableComboEvents()
        {
            toolStripComboFontName.SelectedIndexChanged -= new System.EventHandler(this.toolStripComboFontName_SelectedIndexChanged);
            toolStripComboFontSize.SelectedIndexChanged -= new System.EventHandler(this.toolStripComboFontSize_SelectedIndexChanged);
        }

        private void EnableComboEvents()
        {
            // Detaching first means repeated Enable calls never attach a handler twice, which
            // would run it twice per change.
            DisableComboEvents();
            toolStripComboFontName.SelectedIndexChanged += new System.EventHandler(this.toolStripComboFontName_SelectedIndexChanged);
            toolStripComboFontSize.SelectedIndexChanged += new System.EventHandler(this.toolStripComboFontSize_SelectedIndexChanged);
        }

        private void DisableRTBSelectEvents()
        {
            // Same pattern as the combo events, for the editor's SelectionChanged.
            gardevanCustomRTF.SelectionChanged -= new System.EventHandler(this.gardevanCustomRTF_SelectionChanged);
        }

        private void EnableRTBSelectEvents()
        {
            DisableRTBSelectEvents();
            gardevanCustomRTF.SelectionChanged += new System.EventHandler(this.gardevanCustomRTF_SelectionChanged);
        }

        private void buttonCropField_Click(object sender, EventArgs e)
        {
            // The button toggles between the field size and the designer size. Both sizes are held
            // in millimetres and converted to pixels at the current DPI.
            if (buttonCropField.Checked == false)
            {
                gardevanCustomRTF.Location = new System.Drawing.Point(gardevanCustomRTF.Width - gardevanCustomRTF.Width / 2 - (int)m_Width,
                    (gardevanCustomRTF.Height - gardevanCustomRTF.Height / 2 - (int)m_Height));
                gardevanCustomRTF.Size = new Size(ConvertMilliMetersToPixel(m_Width), ConvertMilliMetersToPixel(m_Height));
                buttonCropField.Checked = true;
            }
            else
            {
                // The designer's location and original size are restored.
                gardevanCustomRTF.Location = new System.Drawing.Point(12, 37);
                gardevanCustomRTF.Size = new Size(ConvertMilliMetersToPixel(m_OriginalWidth), ConvertMilliMetersToPixel(m_OriginalHeight));
                buttonCropField.Checked = false;
            }
        }

        private void treeView_SubCodes_NodeMouseDoubleClick(object sender, TreeNodeMouseClickEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                // The selected node is inserted. Root and section nodes have no Tag, so
                // InsertSubCodeIntoText ignores them.
                InsertSubCodeIntoText(treeView_SubCodes.SelectedNode);
            }
        }

        #region private methods
        /// <summary>
        /// The printer is required. The data file is required and must exist. The allergen file is
        /// optional, but if a path is given the file must exist.
        /// </summary>
        private void validateParameters()
        {
            // confirm a printer message is loaded
            if (string.IsNullOrEmpty(m_Printer))
            {
                throw new ApplicationException(Translate.GetScreenText("Missing printer"));
            }

            // confirm specified data file exists
            if (!string.IsNullOrEmpty(m_DataFile))
            {
                if (!File.Exists(m_DataFile))
                {
                    throw new Exception(Translate.GetScreenText("DataFile does not exist ") + m_DataFile);
                }
            }
            else
            {
                // This branch runs when m_DataFile is null or empty, so the appended name adds
                // nothing.
                throw new Exception(Translate.GetScreenText("Missing DataFile Parameter ") + m_DataFile);
            }

            if (!string.IsNullOrEmpty(m_AllergenFile))
            {
                if (!File.Exists(m_AllergenFile))
                {
                    throw new Exception(Translate.GetScreenText("AllergenFile does not exist ") + m_AllergenFile);
                }
            }
        }

        /// <summary>
        /// Converts millimetres to pixels using the form's horizontal DPI and truncates. For
        /// example, 60 mm at 96 DPI is 60 * 96 / 25.4 = 226.8, returned as 226.
        /// </summary>
        private int ConvertMilliMetersToPixel(double millimeter)
        {
            double pixel = -1;
            using (Graphics g = this.CreateGraphics())
            {
                pixel = millimeter * g.DpiX / 25.4;
            }
            return (int)pixel;
        }

        /// <summary>
        /// The reverse conversion, also truncated to a whole number, even though the result is used
        /// as a float.
        /// </summary>
        private int ConvertPixelsToMilliMeter(double pixels)
        {
            double millimeter = -1;
            using (Graphics g = this.CreateGraphics())
            {
                millimeter = pixels * 25.4 / g.DpiX;
            }
            return (int)millimeter;
        }

        /// <summary>
        /// Unsupported styles have their buttons disabled. An unsupported font name or point size
        /// hides both the combo and its label. The RTF viewer button is always hidden.
        /// </summary>
        private void initToolStrip()
        {
            if (!scale.isBoldSupported) boldButton.Enabled = false;
            if (!scale.isItalicSupported) italicButton.Enabled = false;
            if (!scale.isUnderlineSupported) underlineButton.Enabled = false;
            if (!scale.isStrikeoutSupported) strikeoutButton.Enabled = false;
            if (!scale.isInverseSupported) inverseButton.Enabled = false;
            if (!scale.isAlignmentSupported)
            {
                leftJustifyButton.Enabled = false;
                CentreJustifyButton.Enabled = false;
            }

            if (scale.isFontNameSupported)
            {
                // ValueMember "ID" lets gardevanCustomRTF_SelectionChanged select a font by
                // GardevanFont.ID.
                toolStripComboFontName.ComboBox.DataSource = scale.gardevanComboBoxFonts;
                // DisplayMember controls the text shown in the list, and the value is the font's
                // ID.
                toolStripComboFontName.ComboBox.DisplayMember = "DisplayName";
                toolStripComboFontName.ComboBox.ValueMember = "ID";
            }
            else
            {
                toolStripComboFontName.Visible = false;
                labelFontName.Visible = false;
            }

            if (scale.isPointSizeSupported)
            {
                foreach (string fontSize in scale.gardevanComboBoxFontSizes)
                {
                    // Sizes are stored as strings; the size handlers parse them back with
                    // Convert.ToSingle.
                    toolStripComboFontSize.Items.Add(fontSize);
                }
            }
            else
            {
                toolStripComboFontSize.Visible = false;
                labelPointSize.Visible = false;
            }

            toolStripButton_RTF.Visible = false;
        }

        /// <summary>
        /// Builds the tree with one root, one child per section and one grandchild per code. Only
        /// the code nodes carry a DeweyCodeNode in Tag, through AddDeweyNode.
        /// </summary>
        private void initSubCodes()
        {
            TreeNode treeNode = new TreeNode(Translate.GetScreenText("Substitution Codes"));
            treeView_SubCodes.Nodes.Add(treeNode);

            foreach (SubstitutionCodeSection scs in deweyCode.Sections)
            {
                TreeNode tn = new TreeNode(scs.Description);
                treeNode.Nodes.Add(tn);
                foreach (SubstitutionCodeElement sce in scs.Codes)
                {
                    // A new DeweyCodeNode is made from each code element's ID, description and two
                    // label/length pairs.
                    tn.Nodes.Add(AddDeweyNode(new DeweyCodeNode(sce.ID, sce.Description, sce.Label1, sce.Length1, sce.Label2, sce.Length2)));
                }
            }

            // Only the root is expanded; sections start collapsed.
            treeView_SubCodes.Nodes[0].Expand();
        }

        /// <summary>
        /// Inserts a code at the caret, moving forward out of any code the caret is in. Nodes
        /// without a DeweyCodeNode tag do nothing.
        /// </summary>
        private void InsertSubCodeIntoText(TreeNode treeNode)
        {
            if (treeNode != null)
            {
                DeweyCodeNode deweyCode = (DeweyCodeNode)treeNode.Tag;
                if (deweyCode != null)
                {
                    // Doubled braces are literal in an interpolated string, so a DisplayText of
                    // "X" gives "{X}".
                    string textNew = $"{{{deweyCode.DisplayText}}}";

                    if (deweyCode.Label1 != null)
                    {
                        // Codes with a first label need values from the user. With values "a" and
                        // "b" the text becomes "{X a,b}". Cancelling the dialog inserts nothing.
                        DialogSubCodeAttributes dialogSubCodeAttributes = new DialogSubCodeAttributes(deweyCode);
                        if (dialogSubCodeAttributes.ShowDialog() == DialogResult.OK)
                        {
                            textNew = $"{{{deweyCode.DisplayText} {dialogSubCodeAttributes.Value1},{dialogSubCodeAttributes.Value2}}}";
                        }
                        else
                        {
                            return;
                        }
                    }

                    int selectionStop = gardevanCustomRTF.SelectionStart;

                    //do not insert the (new) string within a substitution code (move to after code)
                    while (Objects.Scale.isInSubstitutionCodeArea(gardevanCustomRTF.SelectionColor, gardevanCustomRTF.SelectionBackColor,
                        gardevanCustomRTF.Text, gardevanCustomRTF.SelectionStart, gardevanCustomRTF.SelectionLength))

                    {
                        // Stops at the end of the text, so the loop ends even if every position
                        // reads as inside a code.
                        if (gardevanCustomRTF.SelectionStart >= gardevanCustomRTF.Text.Length)
                        {
                            break;
                        }
                        else
                        {
                            gardevanCustomRTF.SelectionStart++;
                            selectionStop++;
                        }
                    }
                    if (!string.IsNullOrEmpty(textNew))
                    {
                        // The new text replaces any current selection.
                        gardevanCustomRTF.SelectedText = textNew;
                    }

                }
            }
        }

        public static TreeNode AddDeweyNode(DeweyCodeNode dcn)
        {
            // Name holds the code ID and Tag holds the node that InsertSubCodeIntoText reads back.
            TreeNode TreeNode = new TreeNode { Name = dcn.ID, Tag = dcn, Text = dcn.DisplayText };

            return TreeNode;
        }

        /// <summary>
        /// Widens the range a Back or Delete key would remove so that it covers whole substitution
        /// codes. The selection is left on that range. For example, in "ab{CODE}cd" with the caret
        /// at 8, Backspace checks position 7. If the code check marks it, the start is 2 and the
        /// end is 8, so "{CODE}" (start 2, length 6) is selected for deletion.
        /// </summary>
        private void DeleteText(bool backspace)
        {
            int selectionStart = gardevanCustomRTF.SelectionStart;
            int selectionDelete = gardevanCustomRTF.SelectionLength;
            // selectionStop is taken before a backspace moves the start back one place, so it
            // stays at the caret. For example, with "abc" and the caret at 2, start becomes 1,
            // stop stays 2, and "b" is selected.
            int selectionStop = selectionStart + selectionDelete;

            if (selectionStart != 0 && selectionDelete == 0)
            {
                if (backspace)
                {
                    //when backspacing with no text selected go back one character
                    selectionStart--;
                }
            }

            int selectionStartNew = selectionStart;
            int selectionDeleteNew = selectionDelete;
            int selectionStopNew = selectionStop;

            int subCodeStart = -1;
            int subCodeEnd = -1;

            // The bound is inclusive, so one position past the range is checked too. Each Select
            // moves the editor's selection, which is reset at the end.
            for (int i = selectionStart; i <= selectionStart + selectionDelete; i++)
            {
                gardevanCustomRTF.Select(i, 1);
                if (Objects.Scale.isInSubstitutionCodeArea(gardevanCustomRTF.SelectionColor, gardevanCustomRTF.SelectionBackColor,
                        gardevanCustomRTF.Text, gardevanCustomRTF.SelectionStart, gardevanCustomRTF.SelectionLength))
                {
                    // When the range meets several codes, the earliest start and latest end are
                    // kept, so every code touched is covered.
                    int subCodePosStart = getSubstitutionCodeStart(gardevanCustomRTF,i);

                    if (subCodeStart == -1)
                    {
                        subCodeStart = subCodePosStart;
                    }
                    else
                    {
                        if (subCodePosStart < subCodeStart)
                        {
                            subCodeStart = subCodePosStart;
                        }
                    }

                    int subCodePosEnd = getSubstitutionCodeEnd(gardevanCustomRTF, i);

                    if (subCodeEnd == -1)
                    {
                        subCodeEnd = subCodePosEnd;
                    }
                    else
                    {
                        if (subCodePosEnd > subCodeEnd)
                        {
                            subCodeEnd = subCodePosEnd;
                        }
                    }
                }           
            }

            if (subCodeStart < selectionStart)
            {
                selectionStartNew = subCodeStart;
            }
            else
            {
                selectionStartNew = selectionStart;
            }

            // No code was found, so the start stays at the plain selection start.
            if (subCodeStart == -1)
            {
                selectionStartNew = selectionStart;
            }

            if (subCodeEnd > selectionStop)
            {
                selectionDeleteNew = subCodeEnd - selectionStartNew;
            }
            else
            {
                selectionDeleteNew = selectionStop - selectionStartNew;
            }

            // there is an issue with same length
            if (selectionStartNew + selectionDeleteNew > gardevanCustomRTF.Text.Length)
            {
                // Trims the length to end at the text end. For example, a start of 8 and length 4
                // on 10 characters becomes length 2.
                selectionDeleteNew = selectionDeleteNew - (selectionStartNew + selectionDeleteNew - gardevanCustomRTF.Text.Length);
            }
            gardevanCustomRTF.SelectionStart = selectionStartNew;
            gardevanCustomRTF.SelectionLength = selectionDeleteNew;
            gardevanCustomRTF.Select(selectionStartNew, selectionDeleteNew);
            gardevanCustomRTF.Text.Remove(selectionStartNew, selectionDeleteNew);
        }

        /// <summary>
        /// Scans backward from currentPos for "{" and returns its index. If none is found, the loop
        /// ends at -1 and the method returns 0.
        /// </summary>
        private static int getSubstitutionCodeStart(GardevanCustomRTFControl RTFcontrol, int currentPos)
        {
            int selectionStart;
            for (selectionStart = currentPos; selectionStart >= 0; selectionStart--)
            {
                RTFcontrol.Select(selectionStart, 1);
                if (RTFcontrol.SelectedText == "{")
                {
                    selectionStart--;
                    break;
                }
            }
            return selectionStart + 1;
        }

        /// <summary>
        /// Scans forward for "}" and returns the index just after it. If none is found, the loop
        /// ends at Text.Length + 1, which DeleteText's length trim brings back to the text end.
        /// </summary>
        private static int getSubstitutionCodeEnd(GardevanCustomRTFControl RTFcontrol, int currentPos)
        {
            int selectionStart;
            for (selectionStart = currentPos; selectionStart <= RTFcontrol.Text.Length; selectionStart++)
            {
                RTFcontrol.Select(selectionStart, 1);
                if (RTFcontrol.SelectedText == "}")
                {
                    selectionStart++;
                    break;
                }
            }
            return selectionStart;
        }

        /// <summary>
        /// The combo and selection handlers are detached while the scale reads the editor, and
        /// reattached in finally even if conversion or writing throws. Exceptions are not caught
        /// here.
        /// </summary>
        private bool SaveChanges()
        {
            DisableComboEvents();
            DisableRTBSelectEvents();

            try
            {
                scale.ConvertRTFToABML(gardevanCustomRTF);

                string txt = scale.ABMLString;

                // The limit applies to the converted ABML string, not the editor text; a length
                // equal to m_MaxLength is accepted.
                if (txt.Length <= m_MaxLength)
                {
                    //- Save value to data file
                    File.WriteAllText(m_DataFile, txt);
                    return true;
                }
                else
                {
                    return false;
                }
            }
            finally
            {
                EnableComboEvents();
                EnableRTBSelectEvents();
            }
        }

        /// <summary>
        /// Each non-empty line must hold at least two fields separated by "^"; only the first is
        /// kept as an allergen word. For example, "peanut^x" adds "peanut" and "peanut" alone
        /// throws. A missing or empty path turns allergen highlighting off.
        /// </summary>
        private void LoadAllergens()
        {
            m_Logger.Debug("Loading Allergens");
            if (File.Exists(m_AllergenFile))
            {
                string[] lines = File.ReadAllLines(m_AllergenFile);

                foreach (string line in lines)
                {
                    if (!string.IsNullOrEmpty(line))
                    {
                        string[] columns = line.Split('^');

                        //Allergen files will not use the Exception capability
                        if (columns.Length < 2)
                        {
                            throw new Exception(Translate.GetScreenText("Allergey file corrupt ") + m_AllergenFile);
                        }
                        gardevanCustomRTF.Settings.Allergens.Add(columns[0]);
                    }
                }

                // Allergens are shown in bold when the scale supports bold, and in inverse
                // otherwise.
                if (scale.isBoldSupported)
                {
                    gardevanCustomRTF.Settings.AllergenStyle = HighlightSettings.AllergenStyleEnum.Bold;
                }
                else
                {
                    gardevanCustomRTF.Settings.AllergenStyle = HighlightSettings.AllergenStyleEnum.Inverse;
                }

                // Highlighting is initialised after the word list and style are set and before the
                // allergens are compiled.
                gardevanCustomRTF.InitialiseHighlighting();
                gardevanCustomRTF.CompileAllergens();
            }
            else
            {
                gardevanCustomRTF.Settings.EnableAllergens = false;
            }
        }

        /// <summary>
        /// Reports whether the selection mixes fonts. A null SelectionFont counts as mixed. An
        /// empty selection, or an empty copy, counts as unmixed. Otherwise each character is
        /// compared with the first for family, size and, for MSeries fonts only, the bold flag.
        /// </summary>
        private bool isFontAndSizeChanged()
        {
            int selectionPointer;
            int selectionLength;

            if (gardevanCustomRTF.SelectionFont == null)
            {
                return true;
            }

            // first save selection state
            selectionPointer = gardevanCustomRTF.SelectionStart;
            selectionLength = gardevanCustomRTF.SelectionLength;

            if (selectionLength == 0)
            {
                return false;
            }

            using (RichTextBox selRTB = new RichTextBox())
            {

                selRTB.Rtf = gardevanCustomRTF.SelectedRtf;
                // Mono's SelectedRtf leaves out a selected line end, so the copy can be shorter or empty.
                if (selRTB.TextLength == 0)
                {
                    return false;
                }
                selRTB.Select(0, 1);
                Font fontCurrent = selRTB.SelectionFont;

                // process each character
                for (int charIndex = 0; charIndex < selectionLength && charIndex < selRTB.TextLength; charIndex++)
                {
                    // Checking stops at whichever is shorter, the selection length or the copy's
                    // text, so a shorter copy is never indexed past its end.
                    selRTB.Select(charIndex, 1);

                    Font fontNew = selRTB.SelectionFont;

                    //Check if Font family change
                    if (! fontNew.FontFamily.Equals(fontCurrent.FontFamily))
                    {
                        return true;
                    }
                    //Check if Font size change
                    if (fontNew.Size != fontCurrent.Size)
                    {
                        return true;
                    }
                    //Check if MSeries font bold style change
                    GardevanFont gardevanFont =scale.getGardevanFontFromRtf(fontNew);
                    if ((gardevanFont != null) && gardevanFont.isMseriesFont
                        && ((fontNew.Style & FontStyle.Bold) != (fontCurrent.Style & FontStyle.Bold)))
                    {
                        return true;
                    }
                }
            }
            return false;
        }

        private void zoomIn()
        {
            // Adds one step and clamps at the maximum; zoomOut below mirrors this with the
            // minimum.
            float zoom = gardevanCustomRTF.ZoomFactor + Constants.ZOOM_INCREMENT;

            if (zoom >= Constants.ZOOM_MAXIMUM)
            {
                gardevanCustomRTF.ZoomFactor = Constants.ZOOM_MAXIMUM;
            }
            else
            {
                gardevanCustomRTF.ZoomFactor = zoom;
            }
        }

        private void zoomOut()
        {
            float zoom = gardevanCustomRTF.ZoomFactor - Constants.ZOOM_INCREMENT;

            if (zoom <= Constants.ZOOM_MINIMUM)
            {
                gardevanCustomRTF.ZoomFactor = Constants.ZOOM_MINIMUM;
            }
            else
            {
                gardevanCustomRTF.ZoomFactor = zoom;
            }
        }

        /// <summary>
        /// Runs from the constructor, before Load. Each toolbar item's text and tooltip, and the OK
        /// and Cancel labels, are replaced by their translations.
        /// </summary>
        private void getScreenTexts()
        {
            btnQuit.Text = Translate.GetScreenText(btnQuit.Text);
            btnSave.Text = Translate.GetScreenText(btnSave.Text);

            foreach (ToolStripItem toolStripItem in toolstrip_Main.Items)
            {
                toolStripItem.ToolTipText = Translate.GetScreenText(toolStripItem.ToolTipText);
                toolStripItem.Text = Translate.GetScreenText(toolStripItem.Text);
            }
        }
        #endregion
    }
}
