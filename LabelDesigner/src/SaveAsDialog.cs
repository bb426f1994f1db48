/*
 * A fixed-size modal dialog with a name box and OK and Cancel buttons. The caller sets the
 * properties, shows the dialog and reads LabelDesignName back after OK.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace LabelDesigner
{
    /// <summary>
    /// Asks for the name of the design being saved under a new name; the scale and printer files
    /// travel through it unchanged.
    /// </summary>
    public class SaveAsDialog : Form
    {
        private TextBox nameTextBox = new TextBox();

        public SaveAsDialog(ApplicationData data)
        {
            Text = data.LanguageResource.GetString("Save As");
            FormBorderStyle = FormBorderStyle.FixedDialog;
            StartPosition = FormStartPosition.CenterParent;
            MinimizeBox = false;
            MaximizeBox = false;
            ClientSize = new Size(320, 90);

            Label nameLabel = new Label { Text = data.LanguageResource.GetString("Label design name"), Location = new Point(10, 12), AutoSize = true };
            nameTextBox.SetBounds(10, 32, 300, 20);
            // Each button carries a DialogResult, so a click closes the modal dialog and
            // ShowDialog returns that value without any click handler.
            Button ok = new Button { Text = data.LanguageResource.GetString("OK"), DialogResult = DialogResult.OK, Location = new Point(154, 60) };
            Button cancel = new Button { Text = data.LanguageResource.GetString("Cancel"), DialogResult = DialogResult.Cancel, Location = new Point(235, 60) };
            Controls.AddRange(new Control[] { nameLabel, nameTextBox, ok, cancel });
            // Enter presses OK and Esc presses Cancel.
            AcceptButton = ok;
            CancelButton = cancel;
        }

        public string LabelDesignName
        {
            get { return nameTextBox.Text; }
            set { nameTextBox.Text = value; }
        }

        /// <summary>
        /// A disabled box still returns its text, so a preset name can be shown without being
        /// edited and still be read after OK.
        /// </summary>
        public bool LabelDesignNameEntryEnabled
        {
            get { return nameTextBox.Enabled; }
            set { nameTextBox.Enabled = value; }
        }

        public string ScaleFile { get; set; }

        public string PrinterFile { get; set; }
    }
}
