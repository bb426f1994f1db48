/*
 * Shows a 3×3 grid of ribbon buttons for picking one of nine key text alignments, and hosts the
 * grid in a drop-down. A click on a button stores the alignment, closes the drop-down host (if
 * GetUIControl has supplied one), and then raises AlignmentChanged with an AlignmentEventArgs.
 * Setting Alignment from outside works the other way: it stores the value, darkens and focuses the
 * matching button, and raises no event. The nine tooltips are translated in the constructor and
 * again on each language change that has a non-null language.
 */
using DormeTo.Utilities.Controls.Ribbon;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.Properties;
using KeyboardDesigner.UI.Ribbon;

namespace KeyboardDesigner.UI.Controls
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;

    using KeyboardDesigner.BL;
    using KeyboardDesigner.BL.KB;

    #region using

    #endregion

    /// <summary>
    /// The alignment selector.
    /// </summary>
    [Designer(typeof(ComponentTrayNotifierDesigner))]
    class AlignmentSelector : UserControl, IControlDropDownButton
    {        
        #region Events

        /// <summary>
        /// Raised when the alignment is changed
        /// </summary>
        public event EventHandler<AlignmentEventArgs> AlignmentChanged;

        #endregion

        #region Constants and Fields

        /// <summary>
        /// The current alignment.
        /// </summary>
        private KeyTextAlignment _alignment;

        /// <summary>
        /// Drop-down host passed to GetUIControl. It stays null until that call, and while null a
        /// button click does not close anything.
        /// </summary>
        private IControlDropDownHost _host;

        #endregion

        #region Public Properties

        /// <summary>
        /// Gets or sets the alignment.
        /// </summary>
        /// <value>
        /// The alignment.
        /// </value>
        internal KeyTextAlignment Alignment
        {
            get
            {
                return _alignment;
            }

            // The setter only syncs the visuals and never raises AlignmentChanged. This lets
            // callers show the current alignment without echoing it back as a change.
            set
            {
                _alignment = value;

                // A value that matches none of the nine cases is still stored, but the button
                // highlight and focus stay as they were.
                switch (_alignment)
                {
                    case KeyTextAlignment.TOPLEFT:
                        SetColorAndFocus(buttonAlignTopLeft, tableLayoutPanel1);
                        break;
                    case KeyTextAlignment.TOPMIDDLE:
                        SetColorAndFocus(buttonAlignTopCenter, tableLayoutPanel1);
                        break;
                    case KeyTextAlignment.TOPRIGHT:
                        SetColorAndFocus(buttonAlignTopRight, tableLayoutPanel1);
                        break;
                    case KeyTextAlignment.MIDDLELEFT:
                        SetColorAndFocus(buttonAlignMiddleLeft, tableLayoutPanel1);
                        break;
                    case KeyTextAlignment.MIDDLEMIDDLE:
                        SetColorAndFocus(buttonAlignMiddleCenter, tableLayoutPanel1);
                        break;
                    case KeyTextAlignment.MIDDLERIGHT:
                        SetColorAndFocus(buttonAlignMiddleRight, tableLayoutPanel1);
                        break;
                    case KeyTextAlignment.BOTTOMLEFT:
                        SetColorAndFocus(buttonAlignBottomLeft, tableLayoutPanel1);
                        break;
                    case KeyTextAlignment.BOTTOMMIDDLE:
                        SetColorAndFocus(buttonAlignBottomCenter, tableLayoutPanel1);
                        break;
                    case KeyTextAlignment.BOTTOMRIGHT:
                        SetColorAndFocus(buttonAlignBottomRight, tableLayoutPanel1);
                        break;
                }
            }
        }

        #endregion



        #region Methods

        /// <summary>
        /// Sets the color and focus.
        /// </summary>
        /// <param name="button">
        /// The button.
        /// </param>
        /// <param name="buttonsParent">
        /// The buttons parent.
        /// </param>
        private static void SetColorAndFocus(BaseRibbonControl button, Control buttonsParent)
        {
            // Resets every direct child of the panel to the normal color, then darkens the chosen
            // button. For example, MIDDLERIGHT sets all nine buttons to Control and then sets
            // buttonAlignMiddleRight to ControlDark. Controls nested deeper than one level are not
            // visited.
            foreach (Control ctrl in buttonsParent.Controls)
            {
                // The exact type comparison skips any control whose runtime type is derived from
                // RibbonButton rather than RibbonButton itself.
                if (ctrl.GetType() == typeof(RibbonButton))
                {
                    ((RibbonButton)ctrl).BaseColor = SystemColors.Control;
                }
            }

            // This runs after the reset loop, so the chosen button, which is also a child of the
            // panel, ends up dark and not reset.
            button.BaseColor = SystemColors.ControlDark;
            button.Focus();
        }

        /// <summary>
        /// Initializes a new instance of <see cref="AlignmentSelector"/>.
        /// </summary>
        public AlignmentSelector()
        {
            // The buttons and the tooltip are created here, so this call must come before
            // translation and tooltip setup.
            InitializeComponent();

            LanguageManager.TranslateUserControl(this);
            // Replaces the English tooltip texts set in InitializeComponent with their
            // translations.
            TranslateToolTips();

            // From here on, every later language change re-translates the tooltips of this
            // instance.
            LanguageManager.LanguageChanged += LanguageManager_LanguageChanged;
        }

        private void TranslateToolTips()
        {
            // The lookup keys are the same English texts the designer code assigns. Each cell's
            // key names its row and then its column.
            toolTip.SetToolTip(buttonAlignTopLeft, LanguageManager.GetScreenText("TOP LEFT"));
            toolTip.SetToolTip(buttonAlignTopCenter, LanguageManager.GetScreenText("TOP MIDDLE"));
            toolTip.SetToolTip(buttonAlignTopRight, LanguageManager.GetScreenText("TOP RIGHT"));

            toolTip.SetToolTip(buttonAlignMiddleLeft, LanguageManager.GetScreenText("MIDDLE LEFT"));
            toolTip.SetToolTip(buttonAlignMiddleCenter, LanguageManager.GetScreenText("MIDDLE MIDDLE"));
            toolTip.SetToolTip(buttonAlignMiddleRight, LanguageManager.GetScreenText("MIDDLE RIGHT"));

            toolTip.SetToolTip(buttonAlignBottomLeft, LanguageManager.GetScreenText("BOTTOM LEFT"));
            toolTip.SetToolTip(buttonAlignBottomCenter, LanguageManager.GetScreenText("BOTTOM MIDDLE"));
            toolTip.SetToolTip(buttonAlignBottomRight, LanguageManager.GetScreenText("BOTTOM RIGHT"));
        }

        private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            // A change event with a null language leaves the current tooltips untouched.
            if (e.Language != null)
            {
                TranslateToolTips();
            }
        }

        private void RaiseAlignmentChange(KeyTextAlignment alignment)
        {
            // Writes the field directly instead of going through the Alignment setter. As a
            // result, a click does not move the darkened highlight or the focus; only the setter
            // does that.
            _alignment = alignment;
            // The drop-down is closed before subscribers run, so handlers see it already closed.
            if (_host != null)
            {
                _host.CloseDropDown();
            }

            // With no subscribers, the click only stores the value and closes the host.
            if (AlignmentChanged != null)
            {
                AlignmentChanged(this, new AlignmentEventArgs(alignment));
            }
        }

        /// <summary>
        /// Handles the AlignTopLeft event of the buttonAlignTopLeft control.
        /// </summary>
        /// <param name="sender">
        /// The source of the event.
        /// </param>
        /// <param name="e">
        /// The <see cref="System.EventArgs"/> instance containing the event data.
        /// </param>
        private void buttonAlignTopLeft_Click(object sender, EventArgs e)
        {
            // Each of the nine click handlers passes its own fixed alignment to
            // RaiseAlignmentChange. They are wired to their buttons in InitializeComponent.
            RaiseAlignmentChange(KeyTextAlignment.TOPLEFT);
        }

        /// <summary>
        /// Handles the AlignTopCenter event of the buttonAlignTopCenter control.
        /// </summary>
        /// <param name="sender">
        /// The source of the event.
        /// </param>
        /// <param name="e">
        /// The <see cref="System.EventArgs"/> instance containing the event data.
        /// </param>
        private void buttonAlignTopCenter_Click(object sender, EventArgs e)
        {
            RaiseAlignmentChange(KeyTextAlignment.TOPMIDDLE);
        }

        /// <summary>
        /// Handles the AlignTopRight event of the buttonAlignTopRight control.
        /// </summary>
        /// <param name="sender">
        /// The source of the event.
        /// </param>
        /// <param name="e">
        /// The <see cref="System.EventArgs"/> instance containing the event data.
        /// </param>
        private void buttonAlignTopRight_Click(object sender, EventArgs e)
        {
            RaiseAlignmentChange(KeyTextAlignment.TOPRIGHT);
        }

        /// <summary>
        /// Handles the AlignMiddleLeft event of the buttonAlignMiddleLeft control.
        /// </summary>
        /// <param name="sender">
        /// The source of the event.
        /// </param>
        /// <param name="e">
        /// The <see cref="System.EventArgs"/> instance containing the event data.
        /// </param>
        private void buttonAlignMiddleLeft_Click(object sender, EventArgs e)
        {
            RaiseAlignmentChange(KeyTextAlignment.MIDDLELEFT);
        }

        /// <summary>
        /// Handles the AlignMiddleCenter event of the buttonAlignMiddleCenter control.
        /// </summary>
        /// <param name="sender">
        /// The source of the event.
        /// </param>
        /// <param name="e">
        /// The <see cref="System.EventArgs"/> instance containing the event data.
        /// </param>
        private void buttonAlignMiddleCenter_Click(object sender, EventArgs e)
        {
            RaiseAlignmentChange(KeyTextAlignment.MIDDLEMIDDLE);
        }

        /// <summary>
        /// Handles the AlignMiddleRight event of the buttonAlignMiddleRight control.
        /// </summary>
        /// <param name="sender">
        /// The source of the event.
        /// </param>
        /// <param name="e">
        /// The <see cref="System.EventArgs"/> instance containing the event data.
        /// </param>
        private void buttonAlignMiddleRight_Click(object sender, EventArgs e)
        {
            RaiseAlignmentChange(KeyTextAlignment.MIDDLERIGHT);
        }

        /// <summary>
        /// Handles the AlignBottomLeft event of the buttonAlignBottomLeft control.
        /// </summary>
        /// <param name="sender">
        /// The source of the event.
        /// </param>
        /// <param name="e">
        /// The <see cref="System.EventArgs"/> instance containing the event data.
        /// </param>
        private void buttonAlignBottomLeft_Click(object sender, EventArgs e)
        {
            RaiseAlignmentChange(KeyTextAlignment.BOTTOMLEFT);
        }

        /// <summary>
        /// Handles the AlignBottomCenter event of the buttonAlignBottomCenter control.
        /// </summary>
        /// <param name="sender">
        /// The source of the event.
        /// </param>
        /// <param name="e">
        /// The <see cref="System.EventArgs"/> instance containing the event data.
        /// </param>
        private void buttonAlignBottomCenter_Click(object sender, EventArgs e)
        {
            RaiseAlignmentChange(KeyTextAlignment.BOTTOMMIDDLE);
        }

        /// <summary>
        /// Handles the AlignBottomRight event of the buttonAlignBottomRight control.
        /// </summary>
        /// <param name="sender">
        /// The source of the event.
        /// </param>
        /// <param name="e">
        /// The <see cref="System.EventArgs"/> instance containing the event data.
        /// </param>
        private void buttonAlignBottomRight_Click(object sender, EventArgs e)
        {
            RaiseAlignmentChange(KeyTextAlignment.BOTTOMRIGHT);
        }

        /// <summary>
        /// The drop-down host passes itself in and gets this control back to display. The stored
        /// host is what later lets a click close the drop-down.
        /// </summary>
        public Control GetUIControl(IControlDropDownHost host)
        {
            _host = host;
            return this;
        }

        public void ResizeUIControl()
        {
            
        }

        public void ResizeUIControl(int suggestedWidth)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        #endregion

        /// <summary>
        /// The AlignmentChanged subscribers are dropped together with the components container,
        /// which the constructor always creates. After disposal, no handler stays referenced
        /// through this control.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
                AlignmentChanged = null;
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the 3×3 table: columns at 25/50/25 percent and rows at a third each. Each button
        /// sits in the cell its name gives, for example BottomLeft at column 0, row 2. With 2-pixel
        /// margins, the widths add up to 38 + 76 + 38 = 152 and the heights to 3 × 34 = 102, which
        /// is the control's size. The tooltip strings here are later replaced by TranslateToolTips.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.buttonAlignBottomLeft = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonAlignTopLeft = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonAlignMiddleCenter = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonAlignTopCenter = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonAlignTopRight = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonAlignMiddleLeft = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonAlignMiddleRight = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonAlignBottomCenter = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonAlignBottomRight = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.toolTip = new System.Windows.Forms.ToolTip(this.components);
            this.tableLayoutPanel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.AutoSize = true;
            this.tableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.tableLayoutPanel1.ColumnCount = 3;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25F));
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50F));
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25F));
            this.tableLayoutPanel1.Controls.Add(this.buttonAlignBottomLeft, 0, 2);
            this.tableLayoutPanel1.Controls.Add(this.buttonAlignTopLeft, 0, 0);
            this.tableLayoutPanel1.Controls.Add(this.buttonAlignMiddleCenter, 1, 1);
            this.tableLayoutPanel1.Controls.Add(this.buttonAlignTopCenter, 1, 0);
            this.tableLayoutPanel1.Controls.Add(this.buttonAlignTopRight, 2, 0);
            this.tableLayoutPanel1.Controls.Add(this.buttonAlignMiddleLeft, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.buttonAlignMiddleRight, 2, 1);
            this.tableLayoutPanel1.Controls.Add(this.buttonAlignBottomCenter, 1, 2);
            this.tableLayoutPanel1.Controls.Add(this.buttonAlignBottomRight, 2, 2);
            this.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 3;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333F));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(152, 102);
            this.tableLayoutPanel1.TabIndex = 0;
            // 
            // buttonAlignBottomLeft
            // 
            this.buttonAlignBottomLeft.BackColor = System.Drawing.Color.Transparent;
            this.buttonAlignBottomLeft.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAlignBottomLeft.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAlignBottomLeft.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAlignBottomLeft.CornerRadius = 3;
            this.buttonAlignBottomLeft.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonAlignBottomLeft.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonAlignBottomLeft.DrawFocusRect = false;
            this.buttonAlignBottomLeft.Image = global::KeyboardDesigner.Properties.Resources.text_align_left;
            this.buttonAlignBottomLeft.ImageAlign = System.Drawing.ContentAlignment.BottomLeft;
            this.buttonAlignBottomLeft.Location = new System.Drawing.Point(2, 70);
            this.buttonAlignBottomLeft.Margin = new System.Windows.Forms.Padding(2);
            this.buttonAlignBottomLeft.Name = "buttonAlignBottomLeft";
            this.buttonAlignBottomLeft.Padding = new System.Windows.Forms.Padding(1);
            this.buttonAlignBottomLeft.RoundButton = false;
            this.buttonAlignBottomLeft.Size = new System.Drawing.Size(34, 30);
            this.buttonAlignBottomLeft.TabIndex = 1;
            this.toolTip.SetToolTip(this.buttonAlignBottomLeft, "BOTTOM LEFT");
            this.buttonAlignBottomLeft.Click += new System.EventHandler(this.buttonAlignBottomLeft_Click);
            // 
            // buttonAlignTopLeft
            // 
            this.buttonAlignTopLeft.BackColor = System.Drawing.Color.Transparent;
            this.buttonAlignTopLeft.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAlignTopLeft.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAlignTopLeft.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAlignTopLeft.CornerRadius = 3;
            this.buttonAlignTopLeft.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonAlignTopLeft.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonAlignTopLeft.DrawFocusRect = false;
            this.buttonAlignTopLeft.Image = global::KeyboardDesigner.Properties.Resources.text_align_left;
            this.buttonAlignTopLeft.ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            this.buttonAlignTopLeft.Location = new System.Drawing.Point(2, 2);
            this.buttonAlignTopLeft.Margin = new System.Windows.Forms.Padding(2);
            this.buttonAlignTopLeft.Name = "buttonAlignTopLeft";
            this.buttonAlignTopLeft.Padding = new System.Windows.Forms.Padding(1);
            this.buttonAlignTopLeft.RoundButton = false;
            this.buttonAlignTopLeft.Size = new System.Drawing.Size(34, 30);
            this.buttonAlignTopLeft.TabIndex = 0;
            this.toolTip.SetToolTip(this.buttonAlignTopLeft, "TOP LEFT");
            this.buttonAlignTopLeft.Click += new System.EventHandler(this.buttonAlignTopLeft_Click);
            // 
            // buttonAlignMiddleCenter
            // 
            this.buttonAlignMiddleCenter.BackColor = System.Drawing.Color.Transparent;
            this.buttonAlignMiddleCenter.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAlignMiddleCenter.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAlignMiddleCenter.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAlignMiddleCenter.CornerRadius = 3;
            this.buttonAlignMiddleCenter.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonAlignMiddleCenter.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonAlignMiddleCenter.DrawFocusRect = false;
            this.buttonAlignMiddleCenter.Image = global::KeyboardDesigner.Properties.Resources.text_align_center;
            this.buttonAlignMiddleCenter.Location = new System.Drawing.Point(40, 36);
            this.buttonAlignMiddleCenter.Margin = new System.Windows.Forms.Padding(2);
            this.buttonAlignMiddleCenter.Name = "buttonAlignMiddleCenter";
            this.buttonAlignMiddleCenter.Padding = new System.Windows.Forms.Padding(1);
            this.buttonAlignMiddleCenter.RoundButton = false;
            this.buttonAlignMiddleCenter.Size = new System.Drawing.Size(72, 30);
            this.buttonAlignMiddleCenter.TabIndex = 1;
            this.toolTip.SetToolTip(this.buttonAlignMiddleCenter, "MIDDLE MIDDLE");
            this.buttonAlignMiddleCenter.Click += new System.EventHandler(this.buttonAlignMiddleCenter_Click);
            // 
            // buttonAlignTopCenter
            // 
            this.buttonAlignTopCenter.BackColor = System.Drawing.Color.Transparent;
            this.buttonAlignTopCenter.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAlignTopCenter.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAlignTopCenter.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAlignTopCenter.CornerRadius = 3;
            this.buttonAlignTopCenter.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonAlignTopCenter.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonAlignTopCenter.DrawFocusRect = false;
            this.buttonAlignTopCenter.Image = global::KeyboardDesigner.Properties.Resources.text_align_center;
            this.buttonAlignTopCenter.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            this.buttonAlignTopCenter.Location = new System.Drawing.Point(40, 2);
            this.buttonAlignTopCenter.Margin = new System.Windows.Forms.Padding(2);
            this.buttonAlignTopCenter.Name = "buttonAlignTopCenter";
            this.buttonAlignTopCenter.Padding = new System.Windows.Forms.Padding(1);
            this.buttonAlignTopCenter.RoundButton = false;
            this.buttonAlignTopCenter.Size = new System.Drawing.Size(72, 30);
            this.buttonAlignTopCenter.TabIndex = 1;
            this.toolTip.SetToolTip(this.buttonAlignTopCenter, "TOP MIDDLE");
            this.buttonAlignTopCenter.Click += new System.EventHandler(this.buttonAlignTopCenter_Click);
            // 
            // buttonAlignTopRight
            // 
            this.buttonAlignTopRight.BackColor = System.Drawing.Color.Transparent;
            this.buttonAlignTopRight.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAlignTopRight.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAlignTopRight.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAlignTopRight.CornerRadius = 3;
            this.buttonAlignTopRight.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonAlignTopRight.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonAlignTopRight.DrawFocusRect = false;
            this.buttonAlignTopRight.Image = global::KeyboardDesigner.Properties.Resources.text_align_right;
            this.buttonAlignTopRight.ImageAlign = System.Drawing.ContentAlignment.TopRight;
            this.buttonAlignTopRight.Location = new System.Drawing.Point(116, 2);
            this.buttonAlignTopRight.Margin = new System.Windows.Forms.Padding(2);
            this.buttonAlignTopRight.Name = "buttonAlignTopRight";
            this.buttonAlignTopRight.Padding = new System.Windows.Forms.Padding(1);
            this.buttonAlignTopRight.RoundButton = false;
            this.buttonAlignTopRight.Size = new System.Drawing.Size(34, 30);
            this.buttonAlignTopRight.TabIndex = 1;
            this.toolTip.SetToolTip(this.buttonAlignTopRight, "TOP RIGHT");
            this.buttonAlignTopRight.Click += new System.EventHandler(this.buttonAlignTopRight_Click);
            // 
            // buttonAlignMiddleLeft
            // 
            this.buttonAlignMiddleLeft.BackColor = System.Drawing.Color.Transparent;
            this.buttonAlignMiddleLeft.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAlignMiddleLeft.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAlignMiddleLeft.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAlignMiddleLeft.CornerRadius = 3;
            this.buttonAlignMiddleLeft.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonAlignMiddleLeft.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonAlignMiddleLeft.DrawFocusRect = false;
            this.buttonAlignMiddleLeft.Image = global::KeyboardDesigner.Properties.Resources.text_align_left;
            this.buttonAlignMiddleLeft.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.buttonAlignMiddleLeft.Location = new System.Drawing.Point(2, 36);
            this.buttonAlignMiddleLeft.Margin = new System.Windows.Forms.Padding(2);
            this.buttonAlignMiddleLeft.Name = "buttonAlignMiddleLeft";
            this.buttonAlignMiddleLeft.Padding = new System.Windows.Forms.Padding(1);
            this.buttonAlignMiddleLeft.RoundButton = false;
            this.buttonAlignMiddleLeft.Size = new System.Drawing.Size(34, 30);
            this.buttonAlignMiddleLeft.TabIndex = 1;
            this.toolTip.SetToolTip(this.buttonAlignMiddleLeft, "MIDDLE LEFT");
            this.buttonAlignMiddleLeft.Click += new System.EventHandler(this.buttonAlignMiddleLeft_Click);
            // 
            // buttonAlignMiddleRight
            // 
            this.buttonAlignMiddleRight.BackColor = System.Drawing.Color.Transparent;
            this.buttonAlignMiddleRight.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAlignMiddleRight.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAlignMiddleRight.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAlignMiddleRight.CornerRadius = 3;
            this.buttonAlignMiddleRight.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonAlignMiddleRight.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonAlignMiddleRight.DrawFocusRect = false;
            this.buttonAlignMiddleRight.Image = global::KeyboardDesigner.Properties.Resources.text_align_right;
            this.buttonAlignMiddleRight.ImageAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.buttonAlignMiddleRight.Location = new System.Drawing.Point(116, 36);
            this.buttonAlignMiddleRight.Margin = new System.Windows.Forms.Padding(2);
            this.buttonAlignMiddleRight.Name = "buttonAlignMiddleRight";
            this.buttonAlignMiddleRight.Padding = new System.Windows.Forms.Padding(1);
            this.buttonAlignMiddleRight.RoundButton = false;
            this.buttonAlignMiddleRight.Size = new System.Drawing.Size(34, 30);
            this.buttonAlignMiddleRight.TabIndex = 1;
            this.toolTip.SetToolTip(this.buttonAlignMiddleRight, "MIDDLE RIGHT");
            this.buttonAlignMiddleRight.Click += new System.EventHandler(this.buttonAlignMiddleRight_Click);
            // 
            // buttonAlignBottomCenter
            // 
            this.buttonAlignBottomCenter.BackColor = System.Drawing.Color.Transparent;
            this.buttonAlignBottomCenter.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAlignBottomCenter.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAlignBottomCenter.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAlignBottomCenter.CornerRadius = 3;
            this.buttonAlignBottomCenter.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonAlignBottomCenter.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonAlignBottomCenter.DrawFocusRect = false;
            this.buttonAlignBottomCenter.Image = global::KeyboardDesigner.Properties.Resources.text_align_center;
            this.buttonAlignBottomCenter.ImageAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.buttonAlignBottomCenter.Location = new System.Drawing.Point(40, 70);
            this.buttonAlignBottomCenter.Margin = new System.Windows.Forms.Padding(2);
            this.buttonAlignBottomCenter.Name = "buttonAlignBottomCenter";
            this.buttonAlignBottomCenter.Padding = new System.Windows.Forms.Padding(1);
            this.buttonAlignBottomCenter.RoundButton = false;
            this.buttonAlignBottomCenter.Size = new System.Drawing.Size(72, 30);
            this.buttonAlignBottomCenter.TabIndex = 1;
            this.toolTip.SetToolTip(this.buttonAlignBottomCenter, "BOTTOM MIDDLE");
            this.buttonAlignBottomCenter.Click += new System.EventHandler(this.buttonAlignBottomCenter_Click);
            // 
            // buttonAlignBottomRight
            // 
            this.buttonAlignBottomRight.BackColor = System.Drawing.Color.Transparent;
            this.buttonAlignBottomRight.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAlignBottomRight.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAlignBottomRight.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAlignBottomRight.CornerRadius = 3;
            this.buttonAlignBottomRight.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonAlignBottomRight.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonAlignBottomRight.DrawFocusRect = false;
            this.buttonAlignBottomRight.Image = global::KeyboardDesigner.Properties.Resources.text_align_right;
            this.buttonAlignBottomRight.ImageAlign = System.Drawing.ContentAlignment.BottomRight;
            this.buttonAlignBottomRight.Location = new System.Drawing.Point(116, 70);
            this.buttonAlignBottomRight.Margin = new System.Windows.Forms.Padding(2);
            this.buttonAlignBottomRight.Name = "buttonAlignBottomRight";
            this.buttonAlignBottomRight.Padding = new System.Windows.Forms.Padding(1);
            this.buttonAlignBottomRight.RoundButton = false;
            this.buttonAlignBottomRight.Size = new System.Drawing.Size(34, 30);
            this.buttonAlignBottomRight.TabIndex = 1;
            this.toolTip.SetToolTip(this.buttonAlignBottomRight, "BOTTOM RIGHT");
            this.buttonAlignBottomRight.Click += new System.EventHandler(this.buttonAlignBottomRight_Click);
            // 
            // AlignmentSelector
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.BackColor = System.Drawing.Color.Transparent;
            this.Controls.Add(this.tableLayoutPanel1);
            this.MinimumSize = new System.Drawing.Size(100, 100);
            this.Name = "AlignmentSelector";
            this.Size = new System.Drawing.Size(152, 102);
            this.tableLayoutPanel1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        /// <summary>
        /// The container owns the tooltip, so disposing it in Dispose also disposes the tooltip.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Parent of all nine buttons; SetColorAndFocus walks its Controls collection.
        /// </summary>
        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel1;
        private RibbonButton buttonAlignTopLeft;
        private RibbonButton buttonAlignBottomLeft;
        private RibbonButton buttonAlignMiddleCenter;
        private RibbonButton buttonAlignTopCenter;
        private RibbonButton buttonAlignTopRight;
        private RibbonButton buttonAlignMiddleLeft;
        private RibbonButton buttonAlignMiddleRight;
        private RibbonButton buttonAlignBottomCenter;
        private RibbonButton buttonAlignBottomRight;
        /// <summary>
        /// Shared by all nine buttons; its texts are set first here and then again by
        /// TranslateToolTips.
        /// </summary>
        private System.Windows.Forms.ToolTip toolTip;
    }

    /// <summary>
    /// Provides the event data for an alignment change.
    /// </summary>
    /// 
    class AlignmentEventArgs : EventArgs
    {
        /// <summary>
        /// Set once in the constructor and read-only afterwards, so every handler of one event sees
        /// the same alignment.
        /// </summary>
        private readonly KeyTextAlignment _alignment;

        /// <summary>
        /// Initializes a new instance of <see cref="AlignmentEventArgs"/> with the specified value.
        /// </summary>
        /// <param name="alignment">The new alignment.</param>
        public AlignmentEventArgs(KeyTextAlignment alignment)
        {
            _alignment = alignment;
        }

        /// <summary>
        /// Gets the new alignment.
        /// </summary>
        public KeyTextAlignment Alignment
        {
            // Holds the alignment that was clicked, the same value RaiseAlignmentChange stored in
            // the selector.
            get { return _alignment; }
        }
    }
}
