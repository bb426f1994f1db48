/*
 * Modal Windows Forms dialog that shows one label-field value in a multi-line monospaced text box
 * and hands the edited text back through UserText. The constructor fills the box from the caller's
 * string and, for fixed-string attributes, makes it read-only and disables OK. ValidateText checks
 * the text against the attribute's Minimum and Maximum, as a numeric range for number and color
 * attributes and as a character-count range for data attributes. It warns through CustomMessageBox
 * and replaces the text with a corrected value.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using System.Globalization;
using System.Reflection;

namespace LabelDesigner.UI
{
    public class DialogPlainTextEditor : Form
    {
        /// <summary>
        /// Attribute being edited; its type chooses the validation branch and its Minimum, Maximum
        /// and DP give the limits.
        /// </summary>
        private readonly FieldAttributes selectedAttribute;
        /// <summary>
        /// Supplies the localized strings and the message-box option used by every prompt.
        /// </summary>
        private readonly ApplicationData applicationData;

        private IContainer components;
        private TextBox textBoxEditor;
        private Button buttonCancel;
        private Button buttonOK;
        private Label label_Readonly;

        /// <summary>
        /// InitializeComponent must run first, since the text box, OK button and label only exist
        /// after it.
        /// </summary>
        public DialogPlainTextEditor(FieldAttributes selectedAttribute, ApplicationData applicationData, string textValue)
        {
            InitializeComponent();

            this.selectedAttribute = selectedAttribute;
            this.applicationData = applicationData;
            textBoxEditor.Text = textValue;

            // A fixed-string attribute can be viewed but not changed, so OK is disabled and the
            // label swaps its prompt for a localized notice.
            if (selectedAttribute.AttributeType == FieldAttributeType.FixedString)
            {
                textBoxEditor.ReadOnly = true;
                buttonOK.Enabled = false;
                label_Readonly.Text = this.applicationData.LanguageResource.GetString("This is a pre-defined property it cannot be edited");
            }
        }

        private void DialogPlainTextEditor_FormClosing(object sender, FormClosingEventArgs e)
        {
        }

        /// <summary>
        /// Nothing happens when there is no attribute or the box is empty. cellValueStr is captured
        /// before any branch rewrites the box, so both limit checks in a branch test the value as
        /// entered.
        /// </summary>
        private void ValidateText()
        {
            float cellValue = 0;
            string cellValueStr = textBoxEditor.Text;

            if (selectedAttribute == null || string.IsNullOrEmpty(textBoxEditor.Text))
            {
                return;
            }

            try
            {
                // The checks run inside a delegate called with DynamicInvoke. An exception thrown
                // inside it, such as a FormatException from float.Parse, therefore arrives wrapped
                // in TargetInvocationException.
                MethodInvoker validateValue = delegate
                {
                    if ((selectedAttribute.AttributeType == FieldAttributeType.Number)
                        || selectedAttribute.AttributeType == FieldAttributeType.Color)
                    {
                        // A lone decimal point is not parsed, so it raises no error prompt.
                        if (textBoxEditor.Text != ".")
                        {
                            // The invariant culture means "1.5" parses as one and a half whatever
                            // the user's regional settings are.
                            cellValue = float.Parse(cellValueStr, CultureInfo.InvariantCulture);

                            if (cellValue < selectedAttribute.Minimum)
                            {
                                CustomMessageBox.Show(
                                    applicationData.LanguageResource.GetString("Minimum value") + " " + selectedAttribute.Minimum + " " + applicationData.LanguageResource.GetString("allowed"),
                                    applicationData.LanguageResource.GetString("Input Error"),
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Warning,
                                                    MessageBoxDefaultButton.Button1,
                                                    applicationData.MBOption);
                                // The box reverts to the attribute's current screen value, rounded
                                // to DP decimals and written in invariant form, then is fully
                                // selected for retyping. For example, a screen value of 12.3456
                                // with DP 2 becomes "12.35".
                                textBoxEditor.Text = Convert.ToString(Math.Round(Convert.ToDouble(selectedAttribute.RetrieveScreenValue(), CultureInfo.InvariantCulture), selectedAttribute.DP), CultureInfo.InvariantCulture);
                                textBoxEditor.SelectionStart = 0;
                                textBoxEditor.SelectionLength = textBoxEditor.Text.Length;
                            }
                            // This is a separate test from the minimum check and still compares
                            // the originally parsed cellValue.
                            if (cellValue > selectedAttribute.Maximum)
                            {
                                CustomMessageBox.Show(
                                    applicationData.LanguageResource.GetString("Maximum of") + " " + selectedAttribute.Maximum + " " + applicationData.LanguageResource.GetString("allowed"),
                                    applicationData.LanguageResource.GetString("Input Error"),
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Warning,
                                                    MessageBoxDefaultButton.Button1,
                                                    applicationData.MBOption);
                                textBoxEditor.Text = Convert.ToString(Math.Round(Convert.ToDouble(selectedAttribute.RetrieveScreenValue(), CultureInfo.InvariantCulture), selectedAttribute.DP), CultureInfo.InvariantCulture);
                                textBoxEditor.SelectionStart = 0;
                                textBoxEditor.SelectionLength = textBoxEditor.Text.Length;
                            }
                        }
                    }
                    else if (selectedAttribute.AttributeType == FieldAttributeType.Data)
                    {
                        // For data attributes the limits count characters, not numeric size.
                        if (cellValueStr.Length < selectedAttribute.Minimum)
                        {
                            CustomMessageBox.Show(applicationData.LanguageResource.GetString("Minimum of") + " " + selectedAttribute.Minimum + " " + applicationData.LanguageResource.GetString("characters required"),
                                applicationData.LanguageResource.GetString("Input Error"),
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Warning,
                                                    MessageBoxDefaultButton.Button1,
                                                    applicationData.MBOption);
                            textBoxEditor.Text = applicationData.LanguageResource.GetString(cellValueStr);
                        }

                        if (cellValueStr.Length > selectedAttribute.Maximum)
                        {
                            CustomMessageBox.Show(
                                                applicationData.LanguageResource.GetString("Maximum of") + " " + selectedAttribute.Maximum + " " + applicationData.LanguageResource.GetString("characters required"),
                                                applicationData.LanguageResource.GetString("Input Error"),
                                                                        MessageBoxButtons.OK,
                                                                        MessageBoxIcon.Warning,
                                                                        MessageBoxDefaultButton.Button1,
                                                                        applicationData.MBOption);
                            // The cast drops any fraction of Maximum. With Maximum 5, "ABCDEFG" is
                            // cut to "ABCDE" before being passed through the language resource and
                            // written back.
                            cellValueStr = cellValueStr.Substring(0, (int)selectedAttribute.Maximum);

                            textBoxEditor.Text = applicationData.LanguageResource.GetString(cellValueStr);
                        }
                    }
                };

                // The catch shows the inner exception's message to the user.
                validateValue.DynamicInvoke();
            }
            catch (TargetInvocationException err)
            {
                CustomMessageBox.Show(err.InnerException.Message, applicationData.LanguageResource.GetString("Input Error"),
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information,
                                MessageBoxDefaultButton.Button1,
                                applicationData.MBOption);
            }
        }

        /// <summary>
        /// Callers read this after the dialog closes; it holds whatever the box contains at that
        /// moment.
        /// </summary>
        public string UserText
        {
            get { return textBoxEditor.Text; }
        }

        /// <summary>
        /// The components container is disposed only when disposing is true and it has been
        /// created; base.Dispose then releases the form itself.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Because OK and Cancel carry DialogResult values and are set as AcceptButton and
        /// CancelButton, Enter or Escape closes the dialog with the matching result. The anchors
        /// keep the text box stretching and the buttons pinned to the bottom-right corner.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(DialogPlainTextEditor));
            textBoxEditor = new TextBox();
            buttonCancel = new Button();
            buttonOK = new Button();
            label_Readonly = new Label();
            this.SuspendLayout();

            textBoxEditor.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            textBoxEditor.BorderStyle = BorderStyle.FixedSingle;
            textBoxEditor.Font = new Font("Courier New", 10F, FontStyle.Regular, GraphicsUnit.Point, 0);
            textBoxEditor.Location = new Point(12, 27);
            textBoxEditor.Multiline = true;
            textBoxEditor.Name = "textBoxEditor";
            textBoxEditor.Size = new Size(497, 266);
            textBoxEditor.TabIndex = 0;

            buttonCancel.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            buttonCancel.DialogResult = DialogResult.Cancel;
            buttonCancel.Location = new Point(434, 299);
            buttonCancel.Name = "buttonCancel";
            buttonCancel.Size = new Size(75, 23);
            buttonCancel.TabIndex = 1;
            buttonCancel.Text = "Cancel";
            buttonCancel.UseVisualStyleBackColor = true;

            buttonOK.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            buttonOK.DialogResult = DialogResult.OK;
            buttonOK.Location = new Point(353, 299);
            buttonOK.Name = "buttonOK";
            buttonOK.Size = new Size(75, 23);
            buttonOK.TabIndex = 2;
            buttonOK.Text = "OK";
            buttonOK.UseVisualStyleBackColor = true;

            label_Readonly.Location = new Point(12, 9);
            label_Readonly.Name = "label_Readonly";
            label_Readonly.Size = new Size(497, 15);
            label_Readonly.TabIndex = 3;
            label_Readonly.Text = "Enter value below:";

            this.AcceptButton = buttonOK;
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.CancelButton = buttonCancel;
            this.ClientSize = new Size(521, 334);
            this.Controls.Add(label_Readonly);
            this.Controls.Add(buttonOK);
            this.Controls.Add(buttonCancel);
            this.Controls.Add(textBoxEditor);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "DialogPlainTextEditor";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.FormClosing += new FormClosingEventHandler(DialogPlainTextEditor_FormClosing);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
