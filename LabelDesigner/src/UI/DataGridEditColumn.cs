/*
 * Hosts the in-cell editors of a DataGrid column in which each row edits one label or field
 * attribute. Edit looks up the row's attribute and picks the editor: a combo box for choice types,
 * a button editor that opens a popup text editor for fixed strings, or the grid's own text box,
 * which filters keystrokes for numbers. Every chosen or typed value goes through
 * SetColumnValueAtRow. That method validates the value, records undo history, writes it to
 * ObjectAttributes and to other selected fields, and tells the PropertyPane. Edit must run first,
 * because _source, _rowNum and selectedAttribute, which the event handlers read, are set there.
 */
#region

using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.LookAndFeel;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;

#endregion

namespace LabelDesigner.UI {
    /// <summary>
    /// Each grid row stands for one attribute, found by row number in attributeScreenNames, so one
    /// column can switch editor type from row to row.
    /// </summary>
    [ComVisible(false)]
    public class DataGridEditColumn : DataGridTextBoxColumn {
        #region Fields

        private const int SW_HIDE = 0;
        private const int SW_SHOW = 1;
        private const string escapeCharacterXML = "&#x1B;";
        private const string newLine = "&#10&#13";
        /// <summary>
        /// Indexed by grid row number in Edit, Paint and SetColumnValueAtRow, so its order must
        /// match the rows of the bound source.
        /// </summary>
        private readonly OrderedKeyCollection attributeScreenNames;
        private readonly PropertyPane pPane;
        private readonly NoTabComboBox ColumnComboBox;
        private readonly ButtonEdit ColumnButtonEdit;
        /// <summary>
        /// Needs the current culture's decimal separator to be a single character, because
        /// char.Parse accepts only a one-character string.
        /// </summary>
        private readonly char decimalSeparatorChar = char.Parse( CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator);
        private readonly string decimalSeparatorString = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator;
        /// <summary>
        /// _source and _rowNum are saved by Edit so that combo, button and key handlers, which get
        /// no grid arguments, know which row to write.
        /// </summary>
        private CurrencyManager _source;
        private int _rowNum;
        /// <summary>
        /// Set only by SelectionChangeCommit. It tells Commit, LeaveComboBox and LostFocus that the
        /// combo box holds a value chosen by the user that still has to be written.
        /// </summary>
        private bool _isEditing;
        private bool touchMode;
        /// <summary>
        /// Holds the attribute of the row being edited. KeyPress filtering and the handlers read
        /// it, and SetColumnValueAtRow sets it back to null when it finishes.
        /// </summary>
        private FieldAttributes selectedAttribute;
        /// <summary>
        /// Paint runs for every visible row, so it uses this separate field and leaves
        /// selectedAttribute, which belongs to the row being edited, unchanged.
        /// </summary>
        private FieldAttributes tempSelectedAttribute;
        /// <summary>
        /// Replaceable through SetApplicationData. Paint and SetColumnValueAtRow read touch mode,
        /// selection, undo flags and language strings through it.
        /// </summary>
        private ApplicationData m_ApplicationData;
        private static readonly string escapeCharacter = '\x1B'.ToString();
        #endregion

        #region Properties

        /// <summary>
        /// The attribute set that edited values are written to, and from which the X1, X2, Y1 and
        /// Y2 label bounds are read for the popup editor.
        /// </summary>
        public Attributes ObjectAttributes { get; set; }

        #endregion

        #region Methods

        /// <summary>
        /// Only stores the application data; the public constructor chains to it before it builds
        /// the editors.
        /// </summary>
        private DataGridEditColumn(ApplicationData data) {
            m_ApplicationData = data;
        }

        /// <summary>
        /// The columnar touchMode argument feeds the column's own TouchMode, which Edit and
        /// SetColumnValueAtRow check. Paint instead reads the application-wide TouchMode.
        /// </summary>
        public DataGridEditColumn(PropertyPane pane, OrderedKeyCollection attributeScreenNames, bool touchMode, Attributes attributes, ApplicationData data): this(data)
        {
            this.attributeScreenNames = attributeScreenNames;
            ObjectAttributes = attributes;
            TouchMode = touchMode;
            pPane = pane;

            // DropDownList keeps the combo box restricted to the attribute's value list. A
            // committed selection sets _isEditing through SelectionChangeCommit.
            ColumnComboBox = new NoTabComboBox();
            ColumnComboBox.ComboBoxKeyDown += ComboBox_KeyDown;
            ColumnComboBox.KeyUp += ColumnComboBox_KeyUp;
            ColumnComboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            ColumnComboBox.SelectionChangeCommitted += SelectionChangeCommit;

            // The button editor hides its text box (HideTextEditor), so fixed strings can't be
            // typed in the cell. Its text comes from CustomDisplayText, and editing happens in the
            // popup opened by a click or a double click.
            ColumnButtonEdit = new ButtonEdit();
            ColumnButtonEdit.Properties.Buttons[0].ToolTip = @"Click to edit";
            ColumnButtonEdit.Properties.LookAndFeel.Style = LookAndFeelStyle.Skin;
            ColumnButtonEdit.Properties.LookAndFeel.UseDefaultLookAndFeel = false;
            ColumnButtonEdit.Properties.TextEditStyle = TextEditStyles.HideTextEditor;
            ColumnButtonEdit.LookAndFeel.SkinName = "Blue";
            ColumnButtonEdit.CustomDisplayText += columnButtonEdit_CustomDisplayText;
            ColumnButtonEdit.ButtonClick += columnButtonEdit_ButtonClick;
            ColumnButtonEdit.DoubleClick += columnButtonEdit_DoubleClick;


            // The lambda runs at once through DynamicInvoke. It makes the inherited text box white
            // and routes its keystrokes to TextBox_KeyPress.
            new MethodInvoker(() =>
                                  {
                                      TextBox.BackColor = Color.White;
                                      TextBox.KeyPress += TextBox_KeyPress;
                                  }).DynamicInvoke();
        }


        /// <summary>
        /// Called by the grid when a cell becomes current. It records the source and row even for a
        /// cell that isn't visible, so later writes still reach the right row.
        /// </summary>
        protected override void Edit(CurrencyManager source, int rowNum, Rectangle bounds, bool readOnly,
                                    string displayText, bool cellIsVisible) {
            _source = source;
            _rowNum = rowNum;

            if (cellIsVisible == false) {
                return;
            }
            // Sets the attribute that KeyPress filtering and the popup editor rely on.
            selectedAttribute = (FieldAttributes) attributeScreenNames[rowNum];

            // In touch mode, or for SelectType attributes, the method returns before base.Edit, so
            // no in-cell editor is shown at all.
            if (TouchMode == false && selectedAttribute.AttributeType != FieldAttributeType.SelectType) {
                base.Edit(source, rowNum, bounds, readOnly, displayText, cellIsVisible);
            }
            else {
                return;
            }

            //hide the combobox. It will get shown if the cell needs it
            if (ColumnComboBox.Visible) {
                ColumnComboBox.Visible = false;
            }

            //hide the button edit. It will get shown if the cell needs it
            if (ColumnButtonEdit.Visible) {
                ColumnButtonEdit.Visible = false;
            }



            // These five choice types get the combo box. For example, a Bool row hides the text
            // box and offers the values from ValueList.
            if (selectedAttribute.AttributeType == FieldAttributeType.Bool
                || selectedAttribute.AttributeType == FieldAttributeType.Select
                || selectedAttribute.AttributeType == FieldAttributeType.Enumeration
                || selectedAttribute.AttributeType == FieldAttributeType.ConditionEnumeration
                || selectedAttribute.AttributeType == FieldAttributeType.TableRef) {
                TextBox.Visible = false;
                ShowComboBoxInput();
            }
            else {
                ColumnComboBox.Visible = false;

                // Fixed strings get the button editor, which opens a popup. All other types, such
                // as Number, use the plain text box, made writable and without a context menu.
                if (selectedAttribute.AttributeType == FieldAttributeType.FixedString
                    || selectedAttribute.AttributeType == FieldAttributeType.SingleLineFixedString) {
                    TextBox.Visible = false;
                    ShowButtonEditInput();
                }
                else {
                    ColumnButtonEdit.Visible = false;
                    TextBox.Visible = true;
                    TextBox.ContextMenuStrip = null;
                    TextBox.ReadOnly = false;
                }
            }

            // The combo box is placed once at the cell's bounds, so HandleScroll hides it when the
            // grid scrolls rather than leaving it over the wrong cell.
            DataGridTableStyle.DataGrid.Scroll += HandleScroll;
        }

        /// <summary>
        /// The setter assigns only when the value changes, which gives the same result as a plain
        /// assignment.
        /// </summary>
        public bool TouchMode {
            get {
                return touchMode;
            }
            set {
                if (value != touchMode) {
                    touchMode = value;
                }
            }
        }

        private void ShowComboBoxInput() {
            // Returning when the box is already visible keeps its item list and its event
            // subscriptions from being built a second time.
            if (ColumnComboBox.Visible) {
                return;
            }

            // The combo box gets the text box's parent (the grid) and takes over the current
            // cell's rectangle, so it covers the cell exactly.
            Rectangle bounds = ((DataGrid) TextBox.Parent).GetCurrentCellBounds();
            ColumnComboBox.Parent = TextBox.Parent;

            ColumnComboBox.Bounds = bounds;

            TextBox.Visible = false;

            if (selectedAttribute == null) {
                return;
            }

            if (selectedAttribute.AttributeType == FieldAttributeType.Bool ||
                selectedAttribute.AttributeType == FieldAttributeType.Select ||
                selectedAttribute.AttributeType == FieldAttributeType.Enumeration ||
                selectedAttribute.AttributeType == FieldAttributeType.ConditionEnumeration ||
                selectedAttribute.AttributeType == FieldAttributeType.TableRef) {
                ColumnComboBox.SetBounds(bounds.X, bounds.Y, bounds.Width, bounds.Height);
                ColumnComboBox.ItemHeight = bounds.Height;
                ColumnComboBox.Items.Clear();
                int i = 0;
                // The items are rebuilt from the attribute's ValueList each time the box is shown,
                // so they reflect the attribute's current choices.
                foreach (string key in selectedAttribute.ValueList()) {
                    ColumnComboBox.Items.Add(key);
                    i++;
                }

                // FindStringExact returns -1 when the cell text matches no item, which leaves the
                // box with no selection.
                ColumnComboBox.SelectedIndex = ColumnComboBox.FindStringExact(TextBox.Text);
                // A non-empty cell text that isn't in the list is sent through
                // SetColumnValueAtRow. There it is validated, and when it fails, the row gets the
                // attribute's own screen value.
                if (ColumnComboBox.SelectedIndex < 0 && TextBox.Text != "" && TextBox.Text != null) {
                    SetColumnValueAtRow(_source, _rowNum, TextBox.Text);
                }
                ColumnComboBox.Visible = true;
                ColumnComboBox.BringToFront();
                ColumnComboBox.Focus();

                // LostFocus runs on mouse leave and on any change of index. Both subscriptions are
                // removed again in LostFocus, and Leave is removed in LeaveComboBox.
                ColumnComboBox.MouseLeave += LostFocus;
                ColumnComboBox.SelectedIndexChanged += LostFocus;
                ColumnComboBox.Leave += LeaveComboBox;
            }
        }

        /// <summary>
        /// Works like ShowComboBoxInput, but for the button editor used by FixedString and
        /// SingleLineFixedString rows.
        /// </summary>
        private void ShowButtonEditInput()
        {
            if (ColumnButtonEdit.Visible)
            {
                return;
            }

            Rectangle bounds = ((DataGrid)TextBox.Parent).GetCurrentCellBounds();
            ColumnButtonEdit.Parent = TextBox.Parent;

            ColumnButtonEdit.Bounds = bounds;

            TextBox.Visible = false;

            if (selectedAttribute == null)
            {
                return;
            }

            if (selectedAttribute.AttributeType == FieldAttributeType.FixedString || selectedAttribute.AttributeType == FieldAttributeType.SingleLineFixedString)
            {
                ColumnButtonEdit.SetBounds(bounds.X, bounds.Y, bounds.Width, bounds.Height);
                ColumnButtonEdit.EditValue = TextBox.Text;

                // The check reads the combo box's SelectedIndex. When it is below zero and the
                // cell has text, the row is rewritten with the attribute's RetrieveScreenValue.
                if (ColumnComboBox.SelectedIndex < 0 && TextBox.Text != "" && TextBox.Text != null)
                {
                    SetColumnValueAtRow(_source, _rowNum, selectedAttribute.RetrieveScreenValue());
                }
                ColumnButtonEdit.Visible = true;
                ColumnButtonEdit.BringToFront();
                ColumnButtonEdit.Focus();

                ColumnButtonEdit.MouseLeave += LostFocus;
                ColumnButtonEdit.Leave += LeaveComboBox;
            }
        }

        /// <summary>
        /// Draws the base text first, then overlays a drop-down arrow on choice-type rows, so those
        /// cells look like combo boxes even when they aren't being edited.
        /// </summary>
        protected override void Paint(Graphics g, Rectangle bounds, CurrencyManager source, int rowNum, Brush backBrush,
                                      Brush foreBrush, bool alignToRight) {

            base.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight);

            tempSelectedAttribute = (FieldAttributes)attributeScreenNames[rowNum];

            g.SmoothingMode = SmoothingMode.HighSpeed;

            // The application-wide TouchMode is checked here, not the column's TouchMode property.
            // In touch mode no arrows are drawn.
            if (m_ApplicationData.TouchMode == false) {
                // Worked example with bounds.Right = 200 and Y = 10. A dark 17x14 box at (181,11)
                // is partly covered by a light 16x13 box at (182,11), which leaves a dark edge on
                // the left and at the bottom. The arrow is a triangle from (186,17) to (195,17) to
                // (190,22).
                if (tempSelectedAttribute.AttributeType == FieldAttributeType.Bool
                    || tempSelectedAttribute.AttributeType == FieldAttributeType.Select
                    || tempSelectedAttribute.AttributeType == FieldAttributeType.Enumeration
                    || tempSelectedAttribute.AttributeType == FieldAttributeType.ConditionEnumeration
                    || tempSelectedAttribute.AttributeType == FieldAttributeType.TableRef) {

                    // get ourselves a brush
                    Brush brush = new SolidBrush(SystemColors.ControlDark);

                    //draw the outline
                    g.FillRectangle(brush, bounds.Right - 19, bounds.Y + 1, 17, 14);

                    // get ourselves a brush
                    brush = new SolidBrush(SystemColors.Control);

                    //draw the outline
                    g.FillRectangle(brush, bounds.Right - 18, bounds.Y + 1, 16, 13);

                    // create a graphics path for drawing the polygon
                    GraphicsPath path = new GraphicsPath();

                    // draw the arrowhead
                    path.AddLine(bounds.Right - 14, bounds.Y + 7, bounds.Right - 5, bounds.Y + 7);
                    path.AddLine(bounds.Right - 5, bounds.Y + 7, bounds.Right - 10, bounds.Y + 12);
                    path.CloseFigure();

                    // fill the arrowhead
                    g.FillPath(Brushes.Black, path);
                }
            }
        }

        /// <summary>
        /// When a combo selection is pending, the combo box text is written to the row, provided
        /// the source has any rows. Otherwise the base text box commit runs. Either way editing
        /// ends through LooseFocus, and the method reports success.
        /// </summary>
        protected override bool Commit(CurrencyManager dataSource, int rowNum) {
            if (_isEditing) {
                _isEditing = false;
                if (dataSource.Count > 0) {
                    SetColumnValueAtRow(dataSource, rowNum, ColumnComboBox.Text);
                }
            }
            else {
                // The result of base.Commit is ignored; the method returns true regardless.
                base.Commit(dataSource, rowNum);
            }

            LooseFocus();
            return true;
        }

        /// <summary>
        /// Gives outside callers the text the in-cell text box currently shows.
        /// </summary>
        public string RetrieveText() {
            return TextBox.Text;
        }

        /// <summary>
        /// Handles the combo box losing focus. A pending selection is written, unless the text
        /// matches no item prefix; in that case the box stays shown and its Leave handler stays
        /// attached.
        /// </summary>
        private void LeaveComboBox(object sender, EventArgs e) {
            if (_isEditing) {
                if (ColumnComboBox.FindString(ColumnComboBox.Text) < 0) {
                    return;
                }
                // Focus can leave because another row was clicked. The currency manager is moved
                // back to the edited row before its value is written.
                if (_source.Position != _rowNum) {
                    _source.Position = _rowNum;
                }
                SetColumnValueAtRow(_source, _rowNum, ColumnComboBox.SelectedItem);
                TextBox.Text = ColumnComboBox.Text;
            }
            // The Leave handler unsubscribes itself, and ShowComboBoxInput subscribes it again on
            // the next show.
            ColumnComboBox.Hide();
            ColumnComboBox.Leave -= LeaveComboBox;
        }

        /// <summary>
        /// A committed choice marks the column as editing and tells the grid, so Commit and the
        /// focus handlers write the combo box value.
        /// </summary>
        private void SelectionChangeCommit(object sender, EventArgs e) {
            _isEditing = true;
            ColumnStartedEditing((Control)sender);
        }

        /// <summary>
        /// Shared by MouseLeave and SelectedIndexChanged. When a selection is pending, the value is
        /// written, the grid edit is ended, the cell text is synced and the cell repainted, and
        /// then the box is hidden.
        /// </summary>
        private void LostFocus(object sender, EventArgs e) {
            if (_isEditing) {
                if (ColumnComboBox.FindString(ColumnComboBox.Text) < 0) {
                    return;
                }
                SetColumnValueAtRow(_source, _rowNum, ColumnComboBox.SelectedItem);
                // The grid's edit is ended while this field is still selected: under Mono the
                // hidden box keeps the focus, so no Leave ends it before another field is picked.
                DataGridTableStyle.DataGrid.EndEdit(this, _rowNum, false);
                TextBox.Text = ColumnComboBox.Text;
                Invalidate();
            }

            // Removes the subscriptions made in ShowComboBoxInput. LostFocus itself is never
            // subscribed to the combo box's LostFocus event in the code shown, so that removal has
            // nothing to remove.
            ColumnComboBox.Hide();
            ColumnComboBox.LostFocus -= LostFocus;
            ColumnComboBox.MouseLeave -= LostFocus;
            ColumnComboBox.SelectedIndexChanged -= LostFocus;
            // Subscribes HandleScroll again; a handler that is already attached is added once
            // more.
            DataGridTableStyle.DataGrid.Scroll += HandleScroll;
        }

        /// <summary>
        /// Only hides the combo box; the value it holds isn't written.
        /// </summary>
        private void HandleScroll(object sender, EventArgs e) {
            if (ColumnComboBox.Visible) {
                ColumnComboBox.Hide();
            }
        }

        //listener for events passed from combobox

        private void ComboBox_KeyDown(object sender, SelectedIndexEventArgs e)         
        {
            // Detached while SelectedIndex is set in code, so this change doesn't start LostFocus
            // in the middle of the handler; it is attached again right after.
            ColumnComboBox.SelectedIndexChanged -= LostFocus;

            //when selection cursor hasn't moved beyond the list of items
            if (ColumnComboBox.SelectedIndex < ColumnComboBox.Items.Count) {
                // e.Index comes from the NoTabComboBox key event and becomes the new selection.
                ColumnComboBox.SelectedIndex = e.Index; //move the selection cursor down one in the combobox
            }
            ColumnComboBox.SelectedIndexChanged += LostFocus;
            // Runs the same path as a mouse choice: it marks the column as editing, writes the
            // selected item to the row, ends the edit and copies the text into the grid's text
            // box.
            SelectionChangeCommit(ColumnComboBox, EventArgs.Empty); //update the edit window
            SetColumnValueAtRow(_source, _rowNum, ColumnComboBox.SelectedItem); //update datagrid
            EndEdit();
            TextBox.Text = ColumnComboBox.Text; //update the contents of the edit box to the same as the combobox
        }

        /// <summary>
        /// Type-ahead: after a key that isn't for navigation, it selects the first item that starts
        /// with the typed text and highlights from the end of the typed part.
        /// </summary>
        private void ColumnComboBox_KeyUp(object sender, KeyEventArgs e)           
        {
            int index;
            string text = ColumnComboBox.Text;

            // Backspace and the arrow, page, Home and End keys are left to the control, so
            // deleting or moving doesn't start a new match.
            if (e.KeyCode == Keys.Back || e.KeyCode == Keys.Left || e.KeyCode == Keys.Right || e.KeyCode == Keys.Up ||
                e.KeyCode == Keys.Down || e.KeyCode == Keys.PageUp || e.KeyCode == Keys.PageDown || e.KeyCode == Keys.Home || e.KeyCode == Keys.End) {
                return;
            }

            // FindString matches by prefix. For example, typed "Ro" finds the first item starting
            // with "Ro" and selects it, with the text selection starting at 2.
            index = ColumnComboBox.FindString(text);

            if ( index > -1) {

                string testValue = ColumnComboBox.Items[index].ToString();

                ColumnComboBox.SelectedIndex = index;
                ColumnComboBox.SelectionStart = text.Length;
                ColumnComboBox.SelectionLength = testValue.Length;
            }
        }

        /// <summary>
        /// The shown text comes from the row attribute's stored Value, passed through
        /// ConvertFormattedTextToScreenText, not from the editor's own display text. The same text
        /// is set as a tooltip so long strings can be read in full.
        /// </summary>
        private void columnButtonEdit_CustomDisplayText(object sender, CustomDisplayTextEventArgs e) {
            ButtonEdit columnButtonEdit = (ButtonEdit)sender;

            FieldAttributes columnAttribute = (FieldAttributes)attributeScreenNames[_rowNum];

            // An empty display text, or a row with no attribute, clears both the text and the
            // tooltip.
            if (e.DisplayText != "" && columnAttribute != null) {
                SuperToolTip stt = new SuperToolTip();
                ToolTipItem titem = new ToolTipItem();
                e.DisplayText = ConvertFormattedTextToScreenText(columnAttribute.Value);
                titem.Text = e.DisplayText;
                stt.Items.Add(titem);
                columnButtonEdit.SuperTip = stt;

            } else {
                columnButtonEdit.SuperTip = null;
                e.DisplayText = "";
            }
        }

        private void columnButtonEdit_ButtonClick(object sender, ButtonPressedEventArgs e) {
            ShowPopupTextEditor();
        }

        private void columnButtonEdit_DoubleClick(object sender, EventArgs e) {
            ShowPopupTextEditor();
        }

        /// <summary>
        /// Opens the popup editor for the current fixed-string row. It reloads the row's attribute
        /// from _rowNum, because selectedAttribute may have been cleared by an earlier
        /// SetColumnValueAtRow.
        /// </summary>
        private void ShowPopupTextEditor() 
        {
            selectedAttribute = (FieldAttributes)attributeScreenNames[_rowNum];

            if (selectedAttribute != null) {
                if (selectedAttribute.AttributeType == FieldAttributeType.SingleLineFixedString || selectedAttribute.AttributeType == FieldAttributeType.FixedString) {
                    // Attributes whose FileName is DESC use a plain text dialog titled with the
                    // screen name. The row is written only if the dialog returns OK.
                    if (selectedAttribute.FileName == "DESC") {
                        using (DialogPlainTextEditor dsimpleEdit = new DialogPlainTextEditor(selectedAttribute, m_ApplicationData, TextBox.Text)) {
                            dsimpleEdit.Text = selectedAttribute.ScreenName;
                            if (dsimpleEdit.ShowDialog() == DialogResult.OK) {
                                TextBox.Text = dsimpleEdit.UserText;
                                SetColumnValueAtRow(_source, _rowNum, dsimpleEdit.UserText);
                            }
                        }
                    
                  } else {
                        // The flag passed to the layout editor is true for FixedString and false
                        // for SingleLineFixedString.
                        bool isSingleLineFixedString;
                        if (selectedAttribute.AttributeType == FieldAttributeType.FixedString) {
                            isSingleLineFixedString = true;
                        } else {
                            isSingleLineFixedString = false;
                        }

                        // Bounds are parsed with the invariant culture, so stored values use '.'
                        // as the decimal separator whatever the UI culture.
                        decimal labelX1 = Convert.ToDecimal(ObjectAttributes.GetAttributeByFileName("X1").Value, CultureInfo.InvariantCulture);
                        decimal labelX2 = Convert.ToDecimal(ObjectAttributes.GetAttributeByFileName("X2").Value, CultureInfo.InvariantCulture);
                        decimal labelY1 = Convert.ToDecimal(ObjectAttributes.GetAttributeByFileName("Y1").Value, CultureInfo.InvariantCulture);
                        decimal labelY2 = Convert.ToDecimal(ObjectAttributes.GetAttributeByFileName("Y2").Value, CultureInfo.InvariantCulture);
                        // Height is Y1 − Y2 and width is X2 − X1, rounded to 2 places and then cut
                        // to int. For example, X1 = 10 and X2 = 60.5 give width 50. Y1 = 40 and Y2
                        // = 15.25 give height 24.75, so 24 is passed.
                        decimal labelHeight = Math.Round(labelY1 - labelY2, 2);
                        decimal labelWidth = Math.Round(labelX2 - labelX1, 2);
                        string text = Database.EditorManager.LaunchTextEditor("",
                                                                         selectedAttribute.Value,
                                                                         true,
                                                                         2500,
                                                                         (int) labelHeight,
                                                                         (int) labelWidth,
                                                                         isSingleLineFixedString);
                        
                        // The returned text goes through SetColumnValueAtRow. The FixedString type
                        // takes the error branch there, so the grid row is given the attribute's
                        // screen value. The button editor still shows the returned text.
                        SetColumnValueAtRow(_source, _rowNum, text);

                        ColumnButtonEdit.EditValue = text;
                    }
                }
            }
        }

        /// <summary>
        /// Turns stored text into display text: each occurrence of the newLine pattern becomes the
        /// platform line break, and the result is trimmed of whitespace at both ends. Needs text to
        /// be non-null, because Regex.Replace rejects null.
        /// </summary>
        public static string ConvertFormattedTextToScreenText(string text) {
            Regex regex = null;

            // The pattern contains no regex metacharacters, so it matches the constant literally.
            regex = new Regex(newLine);
            text = regex.Replace(text, Environment.NewLine);

            // Trim also removes any line breaks at either end that the replacement produced.
            return text.Trim();
        }

        private void TextBox_KeyPress(object sender, KeyPressEventArgs e) {
            // Mono's grid moves on Tab's key down; the Tab character that follows reaches this box, hidden by then
            // with the left row's text, and must not mark it typed into (as the grid's box does for Return), or the
            // grid's next end of edit writes that text into the row it moved to.
            if (e.KeyChar == '\t') {
                ((DataGridTextBox)TextBox).IsInEditOrNavigateMode = true;
            }
            // selectedAttribute is null once SetColumnValueAtRow has finished, until the next
            // Edit. Keys typed in that time pass unfiltered, apart from the Tab handling above.
            if (selectedAttribute == null) {
                return;
            }

            // The period key (46) is mapped to the culture's separator, so in a comma culture a
            // typed '.' is entered as ','.
            if (selectedAttribute.AttributeType == FieldAttributeType.Number) {
                if (e.KeyChar == (char)46) {
                    e.KeyChar = decimalSeparatorChar;
                }
                //if no decimal places allowed
                if (selectedAttribute.DP == 0 && e.KeyChar != decimalSeparatorChar || selectedAttribute.DP > 0) {
                    // This branch runs when DP > 0, or when DP == 0 and the key isn't the
                    // separator. A separator typed into a DP == 0 field is rejected by the else
                    // branch. Any selected text is deleted first when a digit or the separator is
                    // typed.
                    if ((e.KeyChar >= 48 && e.KeyChar <= 57) || e.KeyChar == decimalSeparatorChar) {
                        TextBox.SelectedText = "";
                    }
                    // Keys outside '0' to '9' (48–57) are rejected here, except backspace (8).
                    // Later checks may reverse this.
                    if (e.KeyChar < 48 || e.KeyChar > 57) {
                        if (e.KeyChar == 8) {
                            e.Handled = false;
                        }
                        else {
                            e.Handled = true;
                        }
                    }
                    // Limits the decimal places. For example, with DP = 2 and text "3,14", typing
                    // '5' finds "14" after the separator; its length equals DP, so the key is
                    // rejected.
                    if (TextBox.Text != "" && TextBox.Text != null) {
                        if (TextBox.Text.IndexOf(decimalSeparatorString, 0, TextBox.Text.Length, StringComparison.Ordinal) >= 0) {
                            string sTemp = TextBox.Text.Substring(TextBox.Text.IndexOf(decimalSeparatorString, 0, TextBox.Text.Length, StringComparison.Ordinal) + 1);
                            if ((sTemp.Length == selectedAttribute.DP || e.KeyChar == decimalSeparatorChar) && e.KeyChar != 8) {
                                e.Handled = true;
                            }
                        }
                        else if (e.KeyChar == decimalSeparatorChar) {
                            e.Handled = false;
                        }
                    }
                    else if (e.KeyChar == decimalSeparatorChar) {
                        e.Handled = false;
                    }
                    // Checked again after the decimal-place test: backspace and the separator are
                    // let through, and every other key that isn't a digit is rejected.
                    if (e.KeyChar < 48 || e.KeyChar > 57) {
                        if (e.KeyChar == 8 || e.KeyChar == decimalSeparatorChar) {
                            e.Handled = false;
                        }
                        else {
                            e.Handled = true;
                        }
                    }
                    // When the text already holds a separator, the method returns here with
                    // whatever the earlier checks decided.
                    if (TextBox.Text != "" && TextBox.Text != null) {
                        if (TextBox.Text.IndexOf(decimalSeparatorString, 0, TextBox.Text.Length, StringComparison.Ordinal) >= 0) {
                            return;
                        }
                        if (e.KeyChar == decimalSeparatorChar) {
                            e.Handled = false;
                            return;
                        }
                    }
                    else if (e.KeyChar == decimalSeparatorChar) {
                        e.Handled = false;
                        return;
                    }
                }
                else {
                    e.Handled = true;
                    return;
                }
            }else if(selectedAttribute.AttributeType == FieldAttributeType.FixedString || selectedAttribute.AttributeType == FieldAttributeType.SingleLineFixedString) {
                // Fixed strings can't be typed into at all; they are changed only through the
                // popup editor.
                e.Handled = true;
            }
        }

        /// <summary>
        /// The one place where grid edits are validated and applied. The value must be a string or
        /// null. The work runs inside a lambda through DynamicInvoke, so exceptions arrive as
        /// TargetInvocationException, and a return inside the lambda skips only the attribute
        /// update, not the grid write after it.
        /// </summary>
        protected override void SetColumnValueAtRow(CurrencyManager source, int rowNum, object value) 
        {

            try {
                string cellValueStr = (string)value;

                // cellValueStr is captured by the lambda. Values it assigns, such as the truncated
                // string or the reverted screen value, are what the grid write after the lambda
                // stores.
                new MethodInvoker(() => {
                    m_ApplicationData.CurrentRow = rowNum;
                    selectedAttribute = (FieldAttributes)attributeScreenNames[rowNum];

                    bool error = false;

                    string message = "";

                    float cellValue = 0;

                  
                    if (selectedAttribute == null) {
                        return;
                    }
                    // Number and Color values are parsed with the current culture and checked
                    // against Minimum and Maximum. A failed parse arrives wrapped in
                    // TargetInvocationException and is caught below as an error.
                    if (selectedAttribute.AttributeType == FieldAttributeType.Number || selectedAttribute.AttributeType == FieldAttributeType.Color) {
                        try {
                            new MethodInvoker(() => {    
                                cellValue = float.Parse(cellValueStr, CultureInfo.CurrentCulture);

                                // Both range messages can appear for one value only if Minimum >
                                // Maximum. Otherwise at most one fires, and either sets error.
                                if (cellValue < selectedAttribute.Minimum) {
                                    CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("Minimum value") + " " + selectedAttribute.Minimum + " " + m_ApplicationData.LanguageResource.GetString("allowed"), m_ApplicationData.LanguageResource.GetString("Input Error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
                                                          MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                                    error = true;
                                }
                                if (cellValue > selectedAttribute.Maximum) {
                                    CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("Maximum of") + " " + selectedAttribute.Maximum + " " + m_ApplicationData.LanguageResource.GetString("allowed"), m_ApplicationData.LanguageResource.GetString("Input Error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
                                                          MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                                    error = true;
                                }
                            }).DynamicInvoke();
                        }
                        catch (TargetInvocationException ex) {
                            error = true;
                        }
                    }
                    else if (selectedAttribute.AttributeType == FieldAttributeType.Bool) {
                        // Bool values must equal the localized "true" or "false" strings exactly.
                        if (cellValueStr != m_ApplicationData.LanguageResource.GetString("true") && cellValueStr != m_ApplicationData.LanguageResource.GetString("false")) {
                            error = true;
                        }
                    }
                    else if (selectedAttribute.AttributeType == FieldAttributeType.SingleLineFixedString) {
                        // A string shorter than Minimum only shows a message. It isn't flagged as
                        // an error and is still applied.
                        if (cellValueStr.Length < selectedAttribute.Minimum) {
                            CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("Minimum of") + " " + selectedAttribute.Minimum + " " + m_ApplicationData.LanguageResource.GetString("characters required"), m_ApplicationData.LanguageResource.GetString("Input Error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
                                                  MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                        }
                        // A longer string shows a message and is cut to Maximum characters. For
                        // example, with Maximum 5, "ABCDEFG" becomes "ABCDE". The text box then
                        // shows the language-resource lookup of the cut string.
                        if (cellValueStr.Length > selectedAttribute.Maximum) {
                            CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("Maximum of") + " " + selectedAttribute.Maximum + " " + m_ApplicationData.LanguageResource.GetString("characters required"), m_ApplicationData.LanguageResource.GetString("Input Error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
                                                  MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                            cellValueStr = cellValueStr.Substring(0, (int) selectedAttribute.Maximum);
                            TextBox.Text = m_ApplicationData.LanguageResource.GetString(cellValueStr);
                        }
                    }
                    else if(selectedAttribute.AttributeType == FieldAttributeType.FixedString) {
                        // The FixedString type always takes the error path, so this method never
                        // writes it to ObjectAttributes.
                        error = true;
                    }
                    else if (string.IsNullOrEmpty(cellValueStr)) {
                        // For the remaining types, null or empty input is an error.
                        error = true;
                    }

                    if (error) {
                        // On error the row is given the attribute's current screen value, which
                        // reverts the cell, and the attribute update is skipped.
                        cellValueStr = selectedAttribute.RetrieveScreenValue();
                        return;
                    }
                    // SelectType attributes skip undo, the attribute write and the propagation to
                    // fields. They go straight to the combo-default step below.
                    if (selectedAttribute.AttributeType != FieldAttributeType.SelectType) {
                        // With fields selected, AddToUndo is worked out by comparing the converted
                        // new value, and the attributes tied to the current choice, against each
                        // selected field's own values.
                        if (m_ApplicationData.AttributesType == "Field Attributes" && m_ApplicationData.SelectedFields != null) {
                            foreach (LabelField label in m_ApplicationData.SelectedFields) {
                                if (label.Attributes.GetAttributeByName(selectedAttribute.ScreenName).Value != selectedAttribute.ConvertScreenValue(cellValueStr)) {
                                    m_ApplicationData.AddToUndo = true;
                                    break;
                                }
                                m_ApplicationData.AddToUndo = false;
                                OrderedKeyCollection allChoices = selectedAttribute.AttributesForChoice(selectedAttribute.Value);
                                if (allChoices != null) {
                                    foreach (string key in allChoices.Keys) {
                                        FieldAttributes testAttribute = (FieldAttributes)allChoices[key];
                                        if (testAttribute.Value != label.Attributes.GetAttributeByName(key).Value) {
                                            m_ApplicationData.AddToUndo = true;
                                            break;
                                        }
                                        m_ApplicationData.AddToUndo = false;
                                    }
                                }
                            }
                        }
                        else if (m_ApplicationData.AttributesType == "Label Attributes") {
                            if (selectedAttribute.Value != selectedAttribute.ConvertScreenValue(cellValueStr)) {
                                m_ApplicationData.AddToUndo = true;
                            } else {
                                m_ApplicationData.AddToUndo = false;
                            }
                        }

                        // When a change is detected, an undo record of the old values is pushed
                        // before anything is overwritten. This order is what lets HistoryManager
                        // restore them.
                        if (m_ApplicationData.AddToUndo) {
                            if (m_ApplicationData.AttributesType == "Field Attributes") {
                                AttributeStruct fieldAttributeStruct = new AttributeStruct();
                                List<AttributeStruct> FieldAttributeList = new List<AttributeStruct>();
                                if (m_ApplicationData.SelectedFields != null) {
                                    foreach (LabelField field in m_ApplicationData.SelectedFields) {
                                        if (field.Attributes.GetAttributeByName(selectedAttribute.ScreenName) != null) {
                                            // Each field is keyed by its hash code. Its record
                                            // holds the old value and the select type, plus the
                                            // field's screen text when the attribute is
                                            // custom_name.
                                            fieldAttributeStruct.Key = field.GetHashCode().ToString(CultureInfo.InvariantCulture);
                                            fieldAttributeStruct.ScreenName = selectedAttribute.ScreenName.Clone().ToString();
                                            fieldAttributeStruct.OldValue =
                                                field.Attributes.GetAttributeByName(selectedAttribute.ScreenName).Value.Clone().ToString();
                                            fieldAttributeStruct.SelectType = selectedAttribute.SelectedType.Clone().ToString();
                                            if (selectedAttribute.ScreenName.ToUpperInvariant() == "custom_name".ToUpperInvariant()) {
                                                fieldAttributeStruct.ScreenText = field.ScreenText;
                                            }

                                            FieldAttributeList.Add(fieldAttributeStruct);
                                            FieldAttributes testAttributes = field.Attributes.GetAttributeByName(selectedAttribute.ScreenName);
                                            // One more entry is added for each attribute that
                                            // depends on the field's current choice, so undo also
                                            // restores those dependent values.
                                            OrderedKeyCollection allChoices = testAttributes.AttributesForChoice(
                                                field.Attributes.GetAttributeByName(selectedAttribute.ScreenName).Value);
                                            if (allChoices != null) {
                                                foreach (string key in allChoices.Keys) {
                                                    testAttributes = (FieldAttributes) allChoices[key];
                                                    fieldAttributeStruct.Key = field.GetHashCode().ToString(CultureInfo.InvariantCulture);
                                                    fieldAttributeStruct.ScreenName = testAttributes.ScreenName;
                                                    fieldAttributeStruct.OldValue = testAttributes.Value.Clone().ToString();
                                                    fieldAttributeStruct.SelectType = testAttributes.SelectedType;
                                                    FieldAttributeList.Add(fieldAttributeStruct);
                                                }
                                            }
                                        }
                                    }
                                    // Called only when SelectedFields is not null, with one list
                                    // covering all selected fields.
                                    HistoryManager.RetrieveManager().AttributeChanged(FieldAttributeList);
                                }
                            }
                            else if (m_ApplicationData.AttributesType == "Label Attributes") {
                                // Label attributes record a single entry with a null Key, since
                                // there is no field to identify.
                                AttributeStruct labelAttributeStruct = new AttributeStruct();
                                labelAttributeStruct.Key = null;
                                labelAttributeStruct.ScreenName = selectedAttribute.ScreenName;
                                labelAttributeStruct.OldValue = selectedAttribute.Value;
                                labelAttributeStruct.SelectType = selectedAttribute.SelectedType;
                                HistoryManager.RetrieveManager().AttributeChanged(labelAttributeStruct);
                            }
                            // Cleared after use, so a later edit has to detect a change again.
                            m_ApplicationData.AddToUndo = false;
                        }
                        // The converted value is written to the column's own ObjectAttributes. For
                        // custom_name, it also becomes the ScreenText of each selected field that
                        // overrides its field name.
                        ObjectAttributes.SetAttributeUsingScreenName(selectedAttribute.ScreenName,
                                                                     selectedAttribute.ConvertScreenValue(cellValueStr), message);
                        if (m_ApplicationData.SelectedFields != null) 
                        {
                            if (m_ApplicationData.SelectedFields.Count > 0)
                            {
                                if (selectedAttribute.ScreenName.ToUpperInvariant() == "custom_name".ToUpperInvariant())
                                {
                                    foreach (LabelField field in m_ApplicationData.SelectedFields)
                                    {
                                        if (field.OverrideFieldName)
                                        {
                                            field.ScreenText = cellValueStr;
                                            
                                        }
                                    }
                                }
                            }
                        }
                        
                                

                        //Resolve conflicts in attributes
                        OrderedKeyCollection allChoices2 = selectedAttribute.AttributesForChoice(selectedAttribute.ConvertScreenValue(cellValueStr));
                        // With two or more fields selected, every field except the first-selected
                        // gets the new value. Every selected field then has the attributes tied to
                        // the new choice reset to their defaults.
                        if (m_ApplicationData.SelectedFields != null && m_ApplicationData.SelectedFields.Count > 1) {
                            foreach (LabelField field in m_ApplicationData.SelectedFields) {
                                if (field.FirstSelected == false) {
                                    string fieldValue = selectedAttribute.ConvertScreenValue(cellValueStr);
                                    // Font height is shown in points; like the selected field (PropertyPane.OnAttributeChanged),
                                    // the others store it in millimetres.
                                    if (selectedAttribute.FileName == "FNH")
                                        fieldValue = Math.Round((double)(float.Parse(fieldValue, CultureInfo.InvariantCulture) / 2.8346457F), selectedAttribute.DP).ToString(CultureInfo.InvariantCulture);
                                    field.Attributes.SetAttributeUsingScreenName(selectedAttribute.ScreenName, fieldValue, message);
                                }
                                if (allChoices2 != null) {
                                    foreach (string key in allChoices2.Keys) {
                                        field.Attributes.SetAttributeUsingScreenName(key, field.Attributes.GetAttributeByName(key).DefaultValue,
                                                                                     field.Attributes.GetAttributeByName(key).SelectedType);
                                    }
                                }
                            }
                        }
                    }


                    //set the combobox default
                    Hashtable attributeTable = new Hashtable();
                    // Sets TempLabelOrientation from the attribute table entry for OldValue, or
                    // from DefaultValue when there is no such entry. The revert step below uses it
                    // when LabelOrientationError is set.
                    attributeTable = selectedAttribute.GetAttributeTable(selectedAttribute.ScreenName);
                    if (attributeTable != null) {
                        if (attributeTable.ContainsKey(selectedAttribute.OldValue)) {
                            m_ApplicationData.TempLabelOrientation = attributeTable[selectedAttribute.OldValue].ToString();
                        }
                        else {
                            m_ApplicationData.TempLabelOrientation = selectedAttribute.DefaultValue;
                        }
                    }
                    // Runs after all the writes above, so the property pane sees the attribute in
                    // its updated state.
                    pPane.OnAttributeChanged(new AttributeChangedEventArgs(selectedAttribute));
                }).DynamicInvoke();
                
                // The grid cell is written in every case, and on error it gets the reverted value.
                // Select and ConditionEnumeration rows also refresh the pane's attribute table and
                // close the editor.
                if (selectedAttribute != null) {
                    if (selectedAttribute.AttributeType == FieldAttributeType.Select || selectedAttribute.AttributeType == FieldAttributeType.ConditionEnumeration) {
                        base.SetColumnValueAtRow(source, rowNum, cellValueStr);
                        pPane.UpdateAttributeTable();
                        LooseFocus();
                    }
                    else {
                        base.SetColumnValueAtRow(source, rowNum, cellValueStr);
                        // In touch mode, and when MPMode is off, the editor is closed after every
                        // write.
                        if (TouchMode == true && m_ApplicationData.MPMode == false) {
                            if (selectedAttribute.AttributeType != FieldAttributeType.FixedString ||
                                selectedAttribute.AttributeType != FieldAttributeType.SingleLineFixedString) {
                                LooseFocus();
                            }
                        }
                    }
                }
                else {      
                    base.SetColumnValueAtRow(source, rowNum, cellValueStr);

                }
                
                // When the orientation change was flagged as an error, the attribute, combo box
                // and text box are set back to TempLabelOrientation, and the flag is cleared.
                if (m_ApplicationData.LabelOrientationError) {
                    selectedAttribute.Value = m_ApplicationData.TempLabelOrientation;
                    ColumnComboBox.Text = m_ApplicationData.TempLabelOrientation;
                    TextBox.Text = m_ApplicationData.TempLabelOrientation;
                    m_ApplicationData.LabelOrientationError = false;
                }

            }
            catch (TargetInvocationException ex) {
                // Shows the inner exception's message. This covers a failure anywhere in the
                // lambda that wasn't caught inside it.
                CustomMessageBox.Show(ex.InnerException.Message, m_ApplicationData.LanguageResource.GetString("Input Error"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
            }
            // Cleared at the end, so KeyPress filtering stays off until Edit picks an attribute
            // again.
            selectedAttribute = null;
        }

        /// <summary>
        /// DBNull cells show as an empty string. Other values are shown through
        /// ConvertFormattedTextToScreenText, so stored line-break codes appear as real line breaks.
        /// </summary>
        protected override object GetColumnValueAtRow(CurrencyManager cm, int RowNum) {
            object returnValue = base.GetColumnValueAtRow(cm, RowNum);

            if (ReferenceEquals(returnValue.GetType(), typeof(DBNull))) {
                return "";
            }
            return ConvertFormattedTextToScreenText(returnValue.ToString());
        }

        /// <summary>
        /// Closes all in-cell editors and commits the text box value for the saved row.
        /// </summary>
        public void LooseFocus() {
            ColumnComboBox.Visible = false;
            ColumnButtonEdit.Visible = false;
            // base.Commit is called, not this class's Commit. Calling Commit here would call
            // LooseFocus again and loop without end.
            base.Commit(_source, _rowNum);
            EndEdit();
            HideEditBox();
            ConcedeFocus();
        }

        /// <summary>
        /// Replaces the application data that Paint and SetColumnValueAtRow read from then on.
        /// </summary>
        public void SetApplicationData(ApplicationData data) {
            m_ApplicationData = data;
        }


        #endregion
    }
}
