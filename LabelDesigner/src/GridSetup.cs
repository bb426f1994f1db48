/*
 * A dialog for editing the label designer's grid: spacing, whether the grid is shown, and whether
 * items snap to it. The constructor seeds the spacing box from saved settings, and the Load
 * handler then sets the two toggle buttons and the spacing from the shared ApplicationData. Each
 * toggle keeps its state only in its FlatStyle: Popup means On and System means Off. Done reads
 * those styles and the spacing back into ApplicationData and saves spacing and snap to the
 * settings file; Cancel restores the spacing captured at load. In touch mode, clicking the spacing
 * box opens an on-screen keypad, and CustomNumericUpDown hides its spin arrows.
 */
using System;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace LabelDesigner
{
    /// <summary>
    /// Summary description for GridSetup.
    /// </summary>
    public class GridSetup : System.Windows.Forms.Form
    {
        #region Fields

        private System.Windows.Forms.Button cancelButton;
        private System.Windows.Forms.Button doneButton;
        /// <summary>
        /// Set up in InitializeComponent with one decimal place, a 0.1 step and a range of 0.1 to
        /// 30, so any value assigned outside that range throws.
        /// </summary>
        private CustomNumericUpDown widthNumericUpDown;
        /// <summary>
        /// On/Off is read from FlatStyle rather than from the text, so the text and the style must
        /// be changed together.
        /// </summary>
        private System.Windows.Forms.Button showGridButton;
        private System.Windows.Forms.Label gridSpaceLabel;
        private System.Windows.Forms.Label gridLabel;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label snapToLabel;
        private System.Windows.Forms.Button snapToButton;

        /// <summary>
        /// The spacing shown before GridSetup_Load overwrites it with ApplicationData.GridWidth;
        /// Cancel puts it back.
        /// </summary>
        private decimal oldValue;
        #endregion

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

        private ApplicationData m_ApplicationData;
        /// <summary>
        /// Null if ApplicationData.TouchControls is not a TouchControls, because of the "as" cast;
        /// it is only used when TouchMode is on.
        /// </summary>
        private TouchControls m_TouchControls;

        public GridSetup(ApplicationData data)
        {
            m_ApplicationData = data;
            m_TouchControls = m_ApplicationData.TouchControls as TouchControls;

            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();
            // Apply the language
            gridSpaceLabel.Text = m_ApplicationData.LanguageResource.GetString("Grid space");
            // The same lookups run again in GridSetup_Load, which also overrides these On texts
            // from the real state.
            showGridButton.Text = m_ApplicationData.LanguageResource.GetString("On");
            gridLabel.Text = m_ApplicationData.LanguageResource.GetString("Grid");
            cancelButton.Text = m_ApplicationData.LanguageResource.GetString("&Cancel");
            doneButton.Text = m_ApplicationData.LanguageResource.GetString("&Done");
            snapToLabel.Text = m_ApplicationData.LanguageResource.GetString("Snap To Grid");
            snapToButton.Text = m_ApplicationData.LanguageResource.GetString("On");
            Text = m_ApplicationData.LanguageResource.GetString("Grid Set up");
            // Set initial state of Grid buttons and graphic engine
            m_ApplicationData.SnapToGrid = Properties.Settings.Default.SnapToGrid;
            m_ApplicationData.GridVisible = m_ApplicationData.GridVisible;
            // If there was a valid grid size value in the Settings file, apply it

            if (Properties.Settings.Default.GridSize > 0)
            {
                // The assignment runs through DynamicInvoke, so an out-of-range value surfaces as
                // a TargetInvocationException wrapping the setter's exception, which the catch
                // below handles; e.g. a saved 45 exceeds the maximum of 30 and ends at 10.
                try
                {
                    ((MethodInvoker)delegate
                    {
                        widthNumericUpDown.Value = Properties.Settings.Default.GridSize;
                    }).DynamicInvoke();
                }
                catch (TargetInvocationException)
                {
                    // Not valid, show an error message
                    CustomMessageBox.Show(m_ApplicationData.LanguageResource.
                        GetString("Grid Size value not in a correct format"),
                        m_ApplicationData.LanguageResource.GetString("Grid Size Error"),
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1,
                        m_ApplicationData.MBOption);
                    // Fallback spacing after an invalid saved value, the same as when no positive
                    // value was saved.
                    widthNumericUpDown.Value = 10;

                }
            }
            else
            {
                // Item wasn't present, set to default
                widthNumericUpDown.Value = 10;
            }
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.gridSpaceLabel = new System.Windows.Forms.Label();
            this.showGridButton = new System.Windows.Forms.Button();
            this.gridLabel = new System.Windows.Forms.Label();
            this.cancelButton = new System.Windows.Forms.Button();
            this.doneButton = new System.Windows.Forms.Button();
            this.widthNumericUpDown = new CustomNumericUpDown();
            this.label2 = new System.Windows.Forms.Label();
            this.snapToLabel = new System.Windows.Forms.Label();
            this.snapToButton = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.widthNumericUpDown)).BeginInit();
            this.SuspendLayout();
            // 
            // gridSpace
            // 
            this.gridSpaceLabel.AutoEllipsis = true;
            this.gridSpaceLabel.Location = new System.Drawing.Point(8, 16);
            this.gridSpaceLabel.Name = "gridSpaceLabel";
            this.gridSpaceLabel.Size = new System.Drawing.Size(100, 23);
            this.gridSpaceLabel.TabIndex = 2;
            this.gridSpaceLabel.Text = "Grid space";
            this.gridSpaceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // showGridButton
            // 
            this.showGridButton.AutoEllipsis = true;
            this.showGridButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.showGridButton.Location = new System.Drawing.Point(136, 48);
            this.showGridButton.Name = "showGridButton";
            this.showGridButton.Size = new System.Drawing.Size(48, 23);
            this.showGridButton.TabIndex = 6;
            this.showGridButton.Text = "On";
            this.showGridButton.Click += new System.EventHandler(this.showGridButton_Click);
            // 
            // gridLabel
            // 
            this.gridLabel.AutoEllipsis = true;
            this.gridLabel.Location = new System.Drawing.Point(8, 48);
            this.gridLabel.Name = "gridLabel";
            this.gridLabel.Size = new System.Drawing.Size(100, 23);
            this.gridLabel.TabIndex = 7;
            this.gridLabel.Text = "Grid ";
            this.gridLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // cancelButton
            // 
            this.cancelButton.AutoEllipsis = true;
            this.cancelButton.CausesValidation = false;
            this.cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.cancelButton.Location = new System.Drawing.Point(136, 128);
            this.cancelButton.Name = "cancelButton";
            this.cancelButton.Size = new System.Drawing.Size(75, 23);
            this.cancelButton.TabIndex = 8;
            this.cancelButton.Text = "&Cancel";
            this.cancelButton.Click += new System.EventHandler(this.cancelButton_Click);
            // 
            // doneButton
            // 
            this.doneButton.AutoEllipsis = true;
            this.doneButton.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.doneButton.Location = new System.Drawing.Point(48, 128);
            this.doneButton.Name = "doneButton";
            this.doneButton.Size = new System.Drawing.Size(75, 23);
            this.doneButton.TabIndex = 9;
            this.doneButton.Text = "&Done";
            this.doneButton.Click += new System.EventHandler(this.doneButton_Click);
            // 
            // widthNumericUpDown
            // 
            this.widthNumericUpDown.DecimalPlaces = 1;
            this.widthNumericUpDown.Increment = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.widthNumericUpDown.Location = new System.Drawing.Point(136, 16);
            this.widthNumericUpDown.Maximum = new decimal(new int[] {
            30,
            0,
            0,
            0});
            this.widthNumericUpDown.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.widthNumericUpDown.Name = "widthNumericUpDown";
            this.widthNumericUpDown.Size = new System.Drawing.Size(48, 20);
            this.widthNumericUpDown.TabIndex = 11;
            this.widthNumericUpDown.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.widthNumericUpDown.Click += new System.EventHandler(this.widthNumericUpDown_Click);
            this.widthNumericUpDown.ValueChanged += new System.EventHandler(this.widthNumericUpDown_ValueChanged);
            // 
            // label2
            // 
            this.label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.label2.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.label2.Location = new System.Drawing.Point(8, 112);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(208, 3);
            this.label2.TabIndex = 12;
            // 
            // snapToLabel
            // 
            this.snapToLabel.AutoEllipsis = true;
            this.snapToLabel.Location = new System.Drawing.Point(8, 80);
            this.snapToLabel.Name = "snapToLabel";
            this.snapToLabel.Size = new System.Drawing.Size(100, 23);
            this.snapToLabel.TabIndex = 14;
            this.snapToLabel.Text = "Snap To Grid";
            this.snapToLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // snapToButton
            // 
            this.snapToButton.AutoEllipsis = true;
            this.snapToButton.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.snapToButton.Location = new System.Drawing.Point(136, 80);
            this.snapToButton.Name = "snapToButton";
            this.snapToButton.Size = new System.Drawing.Size(48, 23);
            this.snapToButton.TabIndex = 13;
            this.snapToButton.Text = "On";
            this.snapToButton.Click += new System.EventHandler(this.snapToButton_Click);
            // 
            // GridSetup
            // 
            this.AcceptButton = this.doneButton;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.CancelButton = this.cancelButton;
            this.ClientSize = new System.Drawing.Size(218, 159);
            this.Controls.Add(this.snapToLabel);
            this.Controls.Add(this.snapToButton);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.widthNumericUpDown);
            this.Controls.Add(this.doneButton);
            this.Controls.Add(this.cancelButton);
            this.Controls.Add(this.gridLabel);
            this.Controls.Add(this.showGridButton);
            this.Controls.Add(this.gridSpaceLabel);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "GridSetup";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Grid Set up";
            this.Load += new System.EventHandler(this.GridSetup_Load);
            ((System.ComponentModel.ISupportInitialize)(this.widthNumericUpDown)).EndInit();
            this.ResumeLayout(false);
        }
        #endregion

        private void showGridButton_Click(object sender, System.EventArgs e)
        {
            // Flips between the two styles: System (Off) becomes Popup (On) and the reverse;
            // nothing is applied until Done.
            if (showGridButton.FlatStyle == FlatStyle.System)
            {
                showGridButton.FlatStyle = FlatStyle.Popup;
                showGridButton.Text = m_ApplicationData.LanguageResource.GetString("On");
            }
            else
            {
                showGridButton.FlatStyle = FlatStyle.System;
                showGridButton.Text = m_ApplicationData.LanguageResource.GetString("Off");
            }
        }

        private void snapToButton_Click(object sender, EventArgs e)
        {
            // The same flip as the grid button, but for snap-to-grid.
            if (snapToButton.FlatStyle == FlatStyle.System)
            {
                snapToButton.FlatStyle = FlatStyle.Popup;
                snapToButton.Text = m_ApplicationData.LanguageResource.GetString("On");
            }
            else
            {
                snapToButton.FlatStyle = FlatStyle.System;
                snapToButton.Text = m_ApplicationData.LanguageResource.GetString("Off");
            }
        }

        /// <summary>
        /// The button's DialogResult is OK, so a modal form closes after this handler returns.
        /// </summary>
        private void doneButton_Click(object sender, System.EventArgs e)
        {
            // Update the snap to grid and grid Visible

            if (snapToButton.FlatStyle == FlatStyle.System)
            {
                // A System style means the user left the button Off.
                m_ApplicationData.SnapToGrid = false;
            }
            else
            {
                m_ApplicationData.SnapToGrid = true;
            }

            // Grid visibility goes only to ApplicationData; only the spacing and snap setting are
            // written to the settings below.
            if (showGridButton.FlatStyle == FlatStyle.System)
            {
                m_ApplicationData.GridVisible = false;
            }
            else
            {
                m_ApplicationData.GridVisible = true;
            }

            if (m_ApplicationData.TouchMode)
            {
                widthNumericUpDown.ResumeLayout();
            }

            // Any exception from these assignments or from Save arrives wrapped in a
            // TargetInvocationException; its inner message is then used as a key for the language
            // lookup shown to the user.
            try
            {
                ((MethodInvoker)delegate
                {
                    m_ApplicationData.GridWidth = widthNumericUpDown.Value;

                    // Stored as a decimal, so one decimal place survives; the constructor reads it
                    // back and accepts only positive values.
                    Properties.Settings.Default.GridSize = (widthNumericUpDown.Value);

                    Properties.Settings.Default.SnapToGrid = m_ApplicationData.SnapToGrid;
                    Properties.Settings.Default.Save();
                }).DynamicInvoke();
            }
            catch (TargetInvocationException ex)
            {
                CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString(ex.InnerException.Message),
                    m_ApplicationData.LanguageResource.GetString("Config File Error"),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error,
                    MessageBoxDefaultButton.Button1,
                    m_ApplicationData.MBOption);
            }

        }

        /// <summary>
        /// Re-localizes the texts, sets each toggle from ApplicationData, records oldValue and sets
        /// the spin-arrow visibility before loading the spacing. ApplicationData.GridWidth must lie
        /// within 0.1 to 30, since nothing here catches the setter's exception.
        /// </summary>
        private void GridSetup_Load(object sender, System.EventArgs e)
        {
            gridSpaceLabel.Text = m_ApplicationData.LanguageResource.GetString("Grid space");
            showGridButton.Text = m_ApplicationData.LanguageResource.GetString("On");
            gridLabel.Text = m_ApplicationData.LanguageResource.GetString("Grid");
            cancelButton.Text = m_ApplicationData.LanguageResource.GetString("&Cancel");
            doneButton.Text = m_ApplicationData.LanguageResource.GetString("&Done");
            snapToLabel.Text = m_ApplicationData.LanguageResource.GetString("Snap To Grid");
            snapToButton.Text = m_ApplicationData.LanguageResource.GetString("On");
            Text = m_ApplicationData.LanguageResource.GetString("Grid Set up");
            // Set up the buttons
            if (m_ApplicationData.SnapToGrid)
            {
                snapToButton.FlatStyle = FlatStyle.Popup;
                snapToButton.Text = m_ApplicationData.LanguageResource.GetString("On");
            }
            else
            {
                snapToButton.FlatStyle = FlatStyle.System;
                snapToButton.Text = m_ApplicationData.LanguageResource.GetString("Off");
            }
            if (m_ApplicationData.GridVisible)
            {
                showGridButton.FlatStyle = FlatStyle.Popup;
                showGridButton.Text = m_ApplicationData.LanguageResource.GetString("On");
            }
            else
            {
                showGridButton.FlatStyle = FlatStyle.System;
                showGridButton.Text = m_ApplicationData.LanguageResource.GetString("Off");
            }

            oldValue = widthNumericUpDown.Value;     // keep track of the value from the Options dialog box
            // In touch mode the spin arrows are hidden, so input goes through the keypad opened by
            // the Click handler.
            if (m_ApplicationData.TouchMode)
            {
                widthNumericUpDown.StopEvents = true;
            }
            else
            {
                widthNumericUpDown.StopEvents = false;
            }
            // Get the grid Width
            widthNumericUpDown.Value = m_ApplicationData.GridWidth;
        }

        /// <summary>
        /// Esc also lands here, because the form's CancelButton is this button; ApplicationData and
        /// the settings are left as they were.
        /// </summary>
        private void cancelButton_Click(object sender, EventArgs e)
        {
            widthNumericUpDown.Value = oldValue;
        }

        /// <summary>
        /// Runs only in touch mode. MPMode picks between the two keypads, and both get the current
        /// value in invariant-culture text and whole-number bounds.
        /// </summary>
        private void widthNumericUpDown_Click(object sender, EventArgs e)
        {
            if (m_ApplicationData.TouchMode)
            {
                if (m_ApplicationData.MPMode)
                {
                    // Convert.ToInt64 rounds the decimal bounds, so the keypad sees 0 to 30 while
                    // the box allows 0.1 to 30.
                    m_TouchControls.ShowMPDecimal(("Grid Width"), widthNumericUpDown.Value.ToString(CultureInfo.InvariantCulture), Convert.ToInt64(widthNumericUpDown.Minimum, CultureInfo.InvariantCulture), Convert.ToInt64(widthNumericUpDown.Maximum, CultureInfo.InvariantCulture), 1);
                }
                else
                {
                    m_TouchControls.ShowNumbers(("Grid Width"), widthNumericUpDown.Value.ToString(CultureInfo.InvariantCulture), Convert.ToInt64(widthNumericUpDown.Minimum, CultureInfo.InvariantCulture), Convert.ToInt64(widthNumericUpDown.Maximum, CultureInfo.InvariantCulture), 1);
                }

                // Any result other than Cancel is taken as accepted input.
                if (m_TouchControls.DialogResult != DialogResult.Cancel)
                {
                    try
                    {
                        ((MethodInvoker)delegate
                        {
                            // A value that does not parse throws inside the delegate; it is
                            // wrapped in a TargetInvocationException, swallowed below, and the
                            // spacing is left unchanged.
                            decimal newValue = decimal.Parse(m_TouchControls.Value, CultureInfo.InvariantCulture);
                            // Checks against the real decimal bounds that the keypad could not
                            // carry: an entered 0 passes the keypad's 0 to 30 but is ignored here,
                            // and 0.5 is accepted.
                            if (newValue >= widthNumericUpDown.Minimum && newValue <= widthNumericUpDown.Maximum)
                            {
                                widthNumericUpDown.Value = decimal.Parse(m_TouchControls.Value, CultureInfo.InvariantCulture);
                            }
                        }).DynamicInvoke();
                    }
                    catch (TargetInvocationException)
                    {

                    }
                }
            }
        }

        private void widthNumericUpDown_ValueChanged(object sender, EventArgs e)
        {

        }
    }
    /// <summary>
    /// A NumericUpDown whose spin arrows can be hidden. The constructor treats child 0 as the arrow
    /// buttons and child 1 as the edit box, and StopEvents relies on that order.
    /// </summary>
    class CustomNumericUpDown : NumericUpDown
    {
        private Control buttons;
        private Control editBox;
        public CustomNumericUpDown()
            : base()
        {
            buttons = this.Controls[0];
            editBox = this.Controls[1];
        }

        /// <summary>
        /// A setter only. True suspends layout on both children and hides the arrows while the edit
        /// box stays visible; false resumes layout and makes both visible.
        /// </summary>
        public bool StopEvents
        {
            set
            {
                if (value)
                {
                    buttons.SuspendLayout();
                    editBox.SuspendLayout();
                    buttons.Visible = false;
                }
                else
                {
                    buttons.ResumeLayout();
                    editBox.ResumeLayout();
                    buttons.Visible = true;
                    editBox.Visible = true;
                }
            }
        }
    }
}
