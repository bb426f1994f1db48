/*
 * Implements a modal font dialog that shows a font family, style, size and the strikeout and
 * underline effects, and returns a copy of the previewed font. The caller fills the family list
 * with SetFont and can then preselect a font through SelectedFont. Each list, check box and
 * size-box handler copies its choice into txtFontname, txtFontstyle or txtsize and calls
 * PreviewFont, which builds a new Font from those boxes for lblpreview. OK clones the preview font
 * into SelectedFont and sets DialogResult. LanguageManager translates the form when it is built,
 * when the language changes and when the form gets focus.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
namespace KeyboardDesigner.UI.Controls
{
    /// <summary>
    /// Font Selector form.
    /// </summary>
    internal class formFontChooser : Form
    {
        /// <summary>
        /// Backing field for SelectedFont. The setter pushes it into the list boxes, the size box,
        /// the check boxes and the preview.
        /// </summary>
        private Font _selectedFont;
        /// <summary>
        /// The selected font.
        /// </summary>
        public Font SelectedFont
        {
            get { return _selectedFont; }
            // Null, or a font whose values make a control throw, falls back to DefaultSettings.
            // The size is set first because selecting the name and style raises their handlers,
            // and those rebuild the preview from txtsize.
            set
            {
                _selectedFont = value;
                if (_selectedFont != null)
                {
                    try
                    {
                        // The size is written as a whole number, so a fractional size loses its
                        // fraction in the box.
                        this.txtsize.Text = _selectedFont.Size.ToString("0", KDGlobal.FormatProvider);
                        this.lstFontName.SelectedItem = _selectedFont.Name;
                        // Style also carries the Underline and Strikeout bits, so only the Bold
                        // and Italic bits are used to pick the entry in the style
                        // list.
                        this.lstFontstyle.SelectedItem = GetFontStyleName(_selectedFont.Style & (FontStyle.Bold | FontStyle.Italic));
                        // Sizes that are not in the fixed list, such as 11, stay only in the text
                        // box.
                        if (this.lstFontSize.Items.Contains(this.txtsize.Text))
                        {
                            // This raises lstFontSize_SelectedIndexChanged, which copies the same
                            // text back to txtsize and previews.
                            this.lstFontSize.SelectedItem = this.txtsize.Text;
                        }
                        // CheckedChanged, and so PreviewFont, is raised only when the value
                        // actually changes.
                        this.chkStrikeOut.Checked = _selectedFont.Strikeout;
                        this.chkUnderline.Checked = _selectedFont.Underline;
                        // Called even when no control changed, so the sample always reflects the
                        // font just assigned.
                        PreviewFont();
                    }
                    catch (ArgumentException) 
                    {
                        // _selectedFont keeps the assigned font here, while the controls show the
                        // first entries.
                        DefaultSettings();
                    }
                    catch (NullReferenceException) 
                    {
                        DefaultSettings();
                    }
                }
                else
                {
                    // _selectedFont stays null, and the controls show the first family, style and
                    // size.
                    DefaultSettings();
                }
            }
        }
        /// <summary>
        /// default constructor
        /// </summary>
        public formFontChooser()
        {
            InitializeComponent();
            // Translate once at construction, then again whenever the language changes.
            LanguageManager.TranslateForm(this);
            LanguageManager.LanguageChanged += new EventHandler<LanguageChangedEventArgs>(LanguageManager_LanguageChanged);
        }
        /// <summary>
        /// Defualt Settings
        /// </summary>
        private void DefaultSettings()
        {
            // The checks are nested because selecting a name runs
            // lstFontName_SelectedIndexChanged, which refills the style list. Only after that can
            // its count be checked.
            if (lstFontName.Items.Count > 0)
            {
                lstFontName.SelectedIndex = 0;
                if (lstFontstyle.Items.Count > 0)
                {
                    // This raises lstFontstyle_SelectedIndexChanged, which fills txtFontstyle and
                    // previews.
                    lstFontstyle.SelectedIndex = 0;
                    if (lstFontSize.Items.Count > 0)
                    {
                        // Index 0 is "8", so the defaults are the first family, its first style
                        // and size 8.
                        lstFontSize.SelectedIndex = 0;
                    }
                }
            }
        }

        /// <summary>
        /// Set the font to list
        /// </summary>
        /// <param name="fontname"></param>
        public void SetFont(string[] fontname)
        {
            // Call this before assigning SelectedFont, or the font name cannot be selected and the
            // style list stays empty.
            this.lstFontName.Items.Clear();
            // Names are added in the given order, and duplicates are kept.
            foreach (string fName in fontname)
            {
                this.lstFontName.Items.Add(fName);
            }
        }

        /// <summary>
        /// Find Font Style Name
        /// </summary>
        private static string GetFontStyleName(FontStyle style)
        {
            // These strings must match getStyle exactly. Any flag combination not listed maps to
            // an empty name.
            switch (style)
            {
                // Regular is 0, so that case matches only when neither Bold nor Italic is set.
                case FontStyle.Bold | FontStyle.Italic:
                    return "BoldItalic";
                case FontStyle.Bold:
                    return "Bold";
                case FontStyle.Italic:
                    return "Italic";
                case FontStyle.Regular:
                    return "Regular";
                default:
                    return String.Empty;
            }
        }

        /// <summary>
        /// Find Availble font Style
        /// </summary>
        private void AddFontStyles(string fontName)
        {
            // If the font cannot be created, the style list is left empty. Styles are added in a
            // fixed order, so index 0 in DefaultSettings is Regular whenever the family has it.
            this.lstFontstyle.Items.Clear();
            try
            {
                // The 10-point font is created only to reach its family, and the size has no
                // effect on the result.
                using (Font font = new Font(fontName, 10))
                {
                    FontFamily ff = font.FontFamily;
                    if (ff.IsStyleAvailable(FontStyle.Regular)) this.lstFontstyle.Items.Add(GetFontStyleName(FontStyle.Regular));
                    if (ff.IsStyleAvailable(FontStyle.Bold)) this.lstFontstyle.Items.Add(GetFontStyleName(FontStyle.Bold));
                    if (ff.IsStyleAvailable(FontStyle.Italic)) this.lstFontstyle.Items.Add(GetFontStyleName(FontStyle.Italic));
                    if (ff.IsStyleAvailable(FontStyle.Bold | FontStyle.Italic)) this.lstFontstyle.Items.Add(GetFontStyleName(FontStyle.Bold | FontStyle.Italic));
                    ff.Dispose();
                }
            }
            catch (ArgumentException){ }
        }

        private void lstFontName_SelectedIndexChanged(object sender, EventArgs e)
        {
            // txtFontname is the family name that PreviewFont passes to the Font constructor.
            this.txtFontname.Text = this.lstFontName.Items[this.lstFontName.SelectedIndex].ToString();
            // The style list is rebuilt with nothing selected, so txtFontstyle keeps the previous
            // style.
            AddFontStyles(txtFontname.Text);
            // If the new family lacks the kept style, the Font constructor throws
            // ArgumentException and PreviewFont keeps the old sample.
            PreviewFont();
        }
        
        /// <summary>
        /// get font style
        /// </summary>
        private static FontStyle getStyle(string style)
        {
            // Text that matches none of the names, including an empty txtFontstyle before any
            // style is chosen, maps to Bold and Italic.
            if (style == "Regular")
                return FontStyle.Regular;
            else if (style == "Bold")
                return FontStyle.Bold;
            else if (style == "Italic")
                return FontStyle.Italic;
            else
                return FontStyle.Bold | FontStyle.Italic;
        }
        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            // The controls are translated again each time the form gets focus.
            LanguageManager.TranslateUserControl(this);
        }
        /// <summary>
        /// Setting the preview
        /// </summary>
        private void PreviewFont()
        {
            // Rebuilds the sample from the name, style, size and effect boxes. An
            // ArgumentException, for example from a size of 0, leaves the previous sample
            // unchanged.
            try
            {
                // The fallback size is the current sample size, truncated, so 10.5 becomes 10.
                long size = (long)(decimal)lblpreview.Font.Size;

                if (Utils.IsNumeric(this.txtsize.Text, System.Globalization.NumberStyles.Integer))
                {
                    try
                    {
                        size = (long)Math.Round((decimal)int.Parse(txtsize.Text, KDGlobal.FormatProvider), 0);
                    }
                    catch (OverflowException)
                    {
                        // Text that is not numeric or does not fit an int is replaced by that
                        // fallback. With a 12pt sample, "abc" becomes "12".
                        txtsize.Text = size.ToString("0", KDGlobal.FormatProvider);
                    }
                }
                else
                {
                    txtsize.Text = size.ToString("0", KDGlobal.FormatProvider);
                }

                // newLimit is the size actually given to the font, at most KDGlobal.MaxLimitValue.
                long newLimit;
                // Sizes above KDGlobal.MaxLimitValue are clamped, and the box is updated to show
                // the clamped value.
                if (size > KDGlobal.MaxLimitValue)
                {
                    // For example, if typed 99999 is above the limit, the box is rewritten to show
                    // the limit.
                    newLimit = KDGlobal.MaxLimitValue;
                    txtsize.Text = newLimit.ToString("0", KDGlobal.FormatProvider);
                }
                else
                {
                    newLimit = size;
                }
                // The style is getStyle of txtFontstyle plus the checked effects. For example,
                // "Bold" with both boxes checked gives Bold, Strikeout and Underline.
                this.lblpreview.Font = new Font(txtFontname.Text, (int)newLimit,
                    getStyle(txtFontstyle.Text) | (this.chkStrikeOut.Checked ? FontStyle.Strikeout : 0) | (this.chkUnderline.Checked ? FontStyle.Underline : 0));
            }
            catch (ArgumentException)
            {
            }
        }

        void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            // Events without a language are ignored, and the form keeps its current text.
            if (e.Language != null)
                LanguageManager.TranslateForm(this);
        }
        
        private void lstFontstyle_SelectedIndexChanged(object sender, EventArgs e)
        {
            // A change that leaves no style selected returns here, so txtFontstyle and the sample
            // keep their last values.
            if (this.lstFontstyle.SelectedItem == null)
                return;
            // txtFontstyle is the text that getStyle turns back into a FontStyle for the preview.
            this.txtFontstyle.Text = this.lstFontstyle.SelectedItem.ToString();
            PreviewFont();
        }

        private void lstFontSize_SelectedIndexChanged(object sender, EventArgs e)
        {
            // For example, picking "24" sets txtsize to "24", which PreviewFont then parses as the
            // size.
            this.txtsize.Text = this.lstFontSize.SelectedItem.ToString();
            PreviewFont();
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            //create a new copy for SelectedFont
            this.SelectedFont = (Font)lblpreview.Font.Clone();
            // buttonOK's DialogResult is None, so the result is set here only after SelectedFont
            // has been stored.
            this.DialogResult = DialogResult.OK;
        }
        private void chkStrikeOut_CheckedChanged(object sender, EventArgs e)
        {
            // Only the effect bits change, and the family, style and size come from the text boxes
            // as before.
            PreviewFont();
        }

        private void chkUnderline_CheckedChanged(object sender, EventArgs e)
        {
            PreviewFont();
        }

        private void btncancel_Click(object sender, EventArgs e)
        {
            // SelectedFont is left at whatever it held before the dialog closed.
            this.DialogResult = DialogResult.Cancel;
        }

        private void txtsize_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Only the ASCII digits 0 to 9 and backspace (8) get through. Together with MaxLength
            // 5, typed sizes stay at or below 99999.
            if ((e.KeyChar < 48 || e.KeyChar > 57) && (e.KeyChar != 8))
            {
                // Marking the key handled drops it, so typing "." or "-" has no effect and typed
                // sizes are whole and non-negative.
                e.Handled = true;
            }
        }
        /// <summary>
        /// Also wired to MouseLeave, so the sample refreshes when the pointer leaves the box.
        /// </summary>
        private void txtsize_Leave(object sender, EventArgs e)
        {
            PreviewFont();
        }
        #region Generated Code
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // InitializeComponent does not assign components, so base.Dispose alone releases the
            // child controls.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds a five-row table: labels, then the name, style and size boxes, the three lists, a
        /// split container with the effects and the sample, and the buttons laid out right to left.
        /// Enter triggers buttonOK and Esc triggers buttonCancel.
        /// </summary>
        private void InitializeComponent()
        {
            this.lblFontName = new System.Windows.Forms.Label();
            this.lblFontStyle = new System.Windows.Forms.Label();
            this.lblSize = new System.Windows.Forms.Label();
            this.txtFontname = new System.Windows.Forms.TextBox();
            this.txtFontstyle = new System.Windows.Forms.TextBox();
            this.txtsize = new System.Windows.Forms.TextBox();
            this.lstFontName = new System.Windows.Forms.ListBox();
            this.lstFontstyle = new System.Windows.Forms.ListBox();
            this.lstFontSize = new System.Windows.Forms.ListBox();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.chkUnderline = new System.Windows.Forms.CheckBox();
            this.chkStrikeOut = new System.Windows.Forms.CheckBox();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.lblpreview = new System.Windows.Forms.Label();
            this.layoutPanel = new System.Windows.Forms.TableLayoutPanel();
            this.flowLayoutPanel2 = new System.Windows.Forms.FlowLayoutPanel();
            this.buttonCancel = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonOK = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.splitContainer1 = new System.Windows.Forms.SplitContainer();
            this.groupBox1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.layoutPanel.SuspendLayout();
            this.flowLayoutPanel2.SuspendLayout();
            this.splitContainer1.Panel1.SuspendLayout();
            this.splitContainer1.Panel2.SuspendLayout();
            this.splitContainer1.SuspendLayout();
            this.SuspendLayout();
            // 
            // lblFontName
            // 
            this.lblFontName.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.lblFontName.AutoSize = true;
            this.lblFontName.Location = new System.Drawing.Point(3, 7);
            this.lblFontName.Name = "lblFontName";
            this.lblFontName.Size = new System.Drawing.Size(36, 13);
            this.lblFontName.TabIndex = 0;
            this.lblFontName.Text = "FONT";
            // 
            // lblFontStyle
            // 
            this.lblFontStyle.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.lblFontStyle.AutoSize = true;
            this.lblFontStyle.Location = new System.Drawing.Point(164, 7);
            this.lblFontStyle.Name = "lblFontStyle";
            this.lblFontStyle.Size = new System.Drawing.Size(73, 13);
            this.lblFontStyle.TabIndex = 1;
            this.lblFontStyle.Text = "FONT STYLE";
            // 
            // lblSize
            // 
            this.lblSize.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.lblSize.AutoSize = true;
            this.lblSize.Location = new System.Drawing.Point(325, 7);
            this.lblSize.Name = "lblSize";
            this.lblSize.Size = new System.Drawing.Size(31, 13);
            this.lblSize.TabIndex = 2;
            this.lblSize.Text = "SIZE";
            // 
            // txtFontname
            // 
            this.txtFontname.BackColor = System.Drawing.SystemColors.Window;
            this.txtFontname.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtFontname.Location = new System.Drawing.Point(1, 21);
            this.txtFontname.Margin = new System.Windows.Forms.Padding(1);
            this.txtFontname.Name = "txtFontname";
            this.txtFontname.ReadOnly = true;
            this.txtFontname.Size = new System.Drawing.Size(159, 20);
            this.txtFontname.TabIndex = 3;
            this.txtFontname.TabStop = false;
            // 
            // txtFontstyle
            // 
            this.txtFontstyle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
            this.txtFontstyle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource;
            this.txtFontstyle.BackColor = System.Drawing.SystemColors.Window;
            this.txtFontstyle.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtFontstyle.Location = new System.Drawing.Point(162, 21);
            this.txtFontstyle.Margin = new System.Windows.Forms.Padding(1);
            this.txtFontstyle.Name = "txtFontstyle";
            this.txtFontstyle.ReadOnly = true;
            this.txtFontstyle.Size = new System.Drawing.Size(159, 20);
            this.txtFontstyle.TabIndex = 4;
            this.txtFontstyle.TabStop = false;
            // 
            // txtsize
            // 
            this.txtsize.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
            this.txtsize.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.RecentlyUsedList;
            this.txtsize.BackColor = System.Drawing.SystemColors.Window;
            this.txtsize.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtsize.Location = new System.Drawing.Point(323, 21);
            this.txtsize.Margin = new System.Windows.Forms.Padding(1);
            this.txtsize.MaxLength = 5;
            this.txtsize.Name = "txtsize";
            this.txtsize.Size = new System.Drawing.Size(80, 20);
            this.txtsize.TabIndex = 5;
            this.txtsize.TabStop = false;
            this.txtsize.MouseLeave += new System.EventHandler(this.txtsize_Leave);
            this.txtsize.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtsize_KeyPress);
            this.txtsize.Leave += new System.EventHandler(this.txtsize_Leave);
            
            // 
            // lstFontName
            // 
            this.lstFontName.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lstFontName.FormattingEnabled = true;
            this.lstFontName.Location = new System.Drawing.Point(1, 43);
            this.lstFontName.Margin = new System.Windows.Forms.Padding(1);
            this.lstFontName.Name = "lstFontName";
            this.lstFontName.Size = new System.Drawing.Size(159, 160);
            this.lstFontName.TabIndex = 6;
            this.lstFontName.SelectedIndexChanged += new System.EventHandler(this.lstFontName_SelectedIndexChanged);
            // 
            // lstFontstyle
            // 
            this.lstFontstyle.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lstFontstyle.FormattingEnabled = true;
            this.lstFontstyle.Location = new System.Drawing.Point(162, 43);
            this.lstFontstyle.Margin = new System.Windows.Forms.Padding(1);
            this.lstFontstyle.Name = "lstFontstyle";
            this.lstFontstyle.Size = new System.Drawing.Size(159, 160);
            this.lstFontstyle.TabIndex = 8;
            this.lstFontstyle.SelectedIndexChanged += new System.EventHandler(this.lstFontstyle_SelectedIndexChanged);
            // 
            // lstFontSize
            // 
            this.lstFontSize.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lstFontSize.FormattingEnabled = true;
            this.lstFontSize.Items.AddRange(new object[] {
            "8",
            "10",
            "12",
            "14",
            "16",
            "18",
            "20",
            "24",
            "28",
            "32",
            "36",
            "72"});
            this.lstFontSize.Location = new System.Drawing.Point(323, 43);
            this.lstFontSize.Margin = new System.Windows.Forms.Padding(1);
            this.lstFontSize.Name = "lstFontSize";
            this.lstFontSize.Size = new System.Drawing.Size(80, 160);
            this.lstFontSize.TabIndex = 9;
            this.lstFontSize.SelectedIndexChanged += new System.EventHandler(this.lstFontSize_SelectedIndexChanged);
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.chkUnderline);
            this.groupBox1.Controls.Add(this.chkStrikeOut);
            this.groupBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.groupBox1.Location = new System.Drawing.Point(0, 0);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(180, 111);
            this.groupBox1.TabIndex = 12;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "EFFECTS";
            // 
            // chkUnderline
            // 
            this.chkUnderline.AutoSize = true;
            this.chkUnderline.Location = new System.Drawing.Point(25, 57);
            this.chkUnderline.Name = "chkUnderline";
            this.chkUnderline.Size = new System.Drawing.Size(89, 17);
            this.chkUnderline.TabIndex = 1;
            this.chkUnderline.Text = "UNDERLINE";
            this.chkUnderline.UseVisualStyleBackColor = true;
            this.chkUnderline.CheckedChanged += new System.EventHandler(this.chkUnderline_CheckedChanged);
            // 
            // chkStrikeOut
            // 
            this.chkStrikeOut.AutoSize = true;
            this.chkStrikeOut.Location = new System.Drawing.Point(25, 33);
            this.chkStrikeOut.Name = "chkStrikeOut";
            this.chkStrikeOut.Size = new System.Drawing.Size(88, 17);
            this.chkStrikeOut.TabIndex = 0;
            this.chkStrikeOut.Text = "STRIKEOUT";
            this.chkStrikeOut.UseVisualStyleBackColor = true;
            this.chkStrikeOut.CheckedChanged += new System.EventHandler(this.chkStrikeOut_CheckedChanged);
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.lblpreview);
            this.groupBox2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.groupBox2.Location = new System.Drawing.Point(0, 0);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(220, 111);
            this.groupBox2.TabIndex = 13;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "SAMPLE";
            // 
            // lblpreview
            // 
            this.lblpreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblpreview.Location = new System.Drawing.Point(18, 33);
            this.lblpreview.Name = "lblpreview";
            this.lblpreview.Size = new System.Drawing.Size(185, 56);
            this.lblpreview.TabIndex = 0;
            this.lblpreview.Text = "AaBbCc";
            this.lblpreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // layoutPanel
            // 
            this.layoutPanel.ColumnCount = 3;
            this.layoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40F));
            this.layoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40F));
            this.layoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20F));
            this.layoutPanel.Controls.Add(this.lblFontName, 0, 0);
            this.layoutPanel.Controls.Add(this.lblFontStyle, 1, 0);
            this.layoutPanel.Controls.Add(this.lblSize, 2, 0);
            this.layoutPanel.Controls.Add(this.txtFontname, 0, 1);
            this.layoutPanel.Controls.Add(this.txtFontstyle, 1, 1);
            this.layoutPanel.Controls.Add(this.lstFontSize, 2, 2);
            this.layoutPanel.Controls.Add(this.txtsize, 2, 1);
            this.layoutPanel.Controls.Add(this.lstFontstyle, 1, 2);
            this.layoutPanel.Controls.Add(this.lstFontName, 0, 2);
            this.layoutPanel.Controls.Add(this.flowLayoutPanel2, 0, 4);
            this.layoutPanel.Controls.Add(this.splitContainer1, 0, 3);
            this.layoutPanel.Dock = System.Windows.Forms.DockStyle.Fill;
            this.layoutPanel.Location = new System.Drawing.Point(1, 1);
            this.layoutPanel.Name = "layoutPanel";
            this.layoutPanel.RowCount = 5;
            this.layoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20F));
            this.layoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22F));
            this.layoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60F));
            this.layoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40F));
            this.layoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30F));
            this.layoutPanel.Size = new System.Drawing.Size(404, 350);
            this.layoutPanel.TabIndex = 15;
            // 
            // flowLayoutPanel2
            // 
            this.layoutPanel.SetColumnSpan(this.flowLayoutPanel2, 3);
            this.flowLayoutPanel2.Controls.Add(this.buttonCancel);
            this.flowLayoutPanel2.Controls.Add(this.buttonOK);
            this.flowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.flowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft;
            this.flowLayoutPanel2.Location = new System.Drawing.Point(0, 319);
            this.flowLayoutPanel2.Margin = new System.Windows.Forms.Padding(0);
            this.flowLayoutPanel2.Name = "flowLayoutPanel2";
            this.flowLayoutPanel2.Size = new System.Drawing.Size(404, 31);
            this.flowLayoutPanel2.TabIndex = 11;
            // 
            // buttonCancel
            // 
            this.buttonCancel.BackColor = System.Drawing.Color.Transparent;
            this.buttonCancel.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonCancel.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonCancel.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonCancel.CornerRadius = 3;
            this.buttonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.buttonCancel.Image = null;
            this.buttonCancel.Location = new System.Drawing.Point(325, 3);
            this.buttonCancel.MinimumSize = new System.Drawing.Size(76, 23);
            this.buttonCancel.Name = "buttonCancel";
            this.buttonCancel.RoundButton = false;
            this.buttonCancel.Size = new System.Drawing.Size(76, 23);
            this.buttonCancel.TabIndex = 14;
            this.buttonCancel.Text = "CANCEL";
            this.buttonCancel.Click += new System.EventHandler(this.btncancel_Click);
            // 
            // buttonOK
            // 
            this.buttonOK.BackColor = System.Drawing.Color.Transparent;
            this.buttonOK.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonOK.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonOK.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonOK.CornerRadius = 3;
            this.buttonOK.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonOK.Image = null;
            this.buttonOK.Location = new System.Drawing.Point(243, 3);
            this.buttonOK.MinimumSize = new System.Drawing.Size(76, 23);
            this.buttonOK.Name = "buttonOK";
            this.buttonOK.RoundButton = false;
            this.buttonOK.Size = new System.Drawing.Size(76, 23);
            this.buttonOK.TabIndex = 14;
            this.buttonOK.Text = "OK";
            this.buttonOK.Click += new System.EventHandler(this.btnOK_Click);
            // 
            // splitContainer1
            // 
            this.layoutPanel.SetColumnSpan(this.splitContainer1, 3);
            this.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer1.Location = new System.Drawing.Point(0, 208);
            this.splitContainer1.Margin = new System.Windows.Forms.Padding(0);
            this.splitContainer1.Name = "splitContainer1";
            // 
            // splitContainer1.Panel1
            // 
            this.splitContainer1.Panel1.Controls.Add(this.groupBox1);
            // 
            // splitContainer1.Panel2
            // 
            this.splitContainer1.Panel2.Controls.Add(this.groupBox2);
            this.splitContainer1.Size = new System.Drawing.Size(404, 111);
            this.splitContainer1.SplitterDistance = 180;
            this.splitContainer1.TabIndex = 12;
            // 
            // formFontChooser
            // 
            this.AcceptButton = this.buttonOK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.buttonCancel;
            this.ClientSize = new System.Drawing.Size(406, 352);
            this.Controls.Add(this.layoutPanel);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "formFontChooser";
            this.Padding = new System.Windows.Forms.Padding(1);
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "FONT";
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.layoutPanel.ResumeLayout(false);
            this.layoutPanel.PerformLayout();
            this.flowLayoutPanel2.ResumeLayout(false);
            this.splitContainer1.Panel1.ResumeLayout(false);
            this.splitContainer1.Panel2.ResumeLayout(false);
            this.splitContainer1.ResumeLayout(false);
            this.ResumeLayout(false);

        }
        #endregion

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.Label lblFontName;
        private System.Windows.Forms.Label lblFontStyle;
        private System.Windows.Forms.Label lblSize;
        /// <summary>
        /// Read-only, it is filled only from lstFontName and read by PreviewFont.
        /// </summary>
        private System.Windows.Forms.TextBox txtFontname;
        /// <summary>
        /// Read-only, it is filled only from lstFontstyle and read by PreviewFont through getStyle.
        /// </summary>
        private System.Windows.Forms.TextBox txtFontstyle;
        /// <summary>
        /// The only editable box, limited to five characters and to digits by txtsize_KeyPress.
        /// </summary>
        private System.Windows.Forms.TextBox txtsize;
        private System.Windows.Forms.ListBox lstFontName;
        private System.Windows.Forms.ListBox lstFontstyle;
        private System.Windows.Forms.ListBox lstFontSize;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.CheckBox chkUnderline;
        private System.Windows.Forms.CheckBox chkStrikeOut;
        private System.Windows.Forms.GroupBox groupBox2;
        /// <summary>
        /// Its Font is the result that btnOK_Click clones into SelectedFont.
        /// </summary>
        private System.Windows.Forms.Label lblpreview;
        /// <summary>
        /// Its DialogResult is None, so a click closes the dialog only through btnOK_Click.
        /// </summary>
        private Ribbon.RibbonButton buttonOK;
        private Ribbon.RibbonButton buttonCancel;
        private System.Windows.Forms.TableLayoutPanel layoutPanel;

        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel2;
        private System.Windows.Forms.SplitContainer splitContainer1;
    }
}
