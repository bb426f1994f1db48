/*
 * Builds a fixed-size modal dialog entirely in code: two rows of a translated label and a text
 * box, taken from the code's Label1/Length1 and Label2/Length2, then OK and Cancel buttons. The
 * caller shows it and then reads Value1 and Value2.
 */
using System.Drawing;
using System.Windows.Forms;
using Localisation;
using TextEditor.Objects.SubstitutionCode;

namespace TextEditor.User_Interface
{
    /// <summary>
    /// Asks the two values of a substitution code that has labels (LABEL1/LENGTH1, LABEL2/LENGTH2 in
    /// deweylist.xml); each value is at most its length long.
    /// </summary>
    public class DialogSubCodeAttributes : Form
    {
        private readonly TextBox textBoxValue1;
        private readonly TextBox textBoxValue2;

        public DialogSubCodeAttributes(DeweyCodeNode deweyCode)
        {
            Text = deweyCode.DisplayText;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MaximizeBox = false;
            MinimizeBox = false;
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterParent;
            ClientSize = new Size(300, 110);

            textBoxValue1 = AddValue(deweyCode.Label1, deweyCode.Length1, 12);
            textBoxValue2 = AddValue(deweyCode.Label2, deweyCode.Length2, 42);

            // Because the buttons carry a DialogResult, a click ends ShowDialog with that result.
            // AcceptButton and CancelButton also tie Enter and Escape to them.
            Button buttonOK = new Button { Text = Translate.GetScreenText("OK"), DialogResult = DialogResult.OK, Location = new Point(132, 76) };
            Button buttonCancel = new Button { Text = Translate.GetScreenText("Cancel"), DialogResult = DialogResult.Cancel, Location = new Point(213, 76) };
            Controls.Add(buttonOK);
            Controls.Add(buttonCancel);
            AcceptButton = buttonOK;
            CancelButton = buttonCancel;
        }

        /// <summary>
        /// Returns the box text whichever button closed the dialog, so callers check DialogResult
        /// before using it.
        /// </summary>
        public string Value1
        {
            get { return textBoxValue1.Text; }
        }

        public string Value2
        {
            get { return textBoxValue2.Text; }
        }

        /// <summary>
        /// Rows are placed by their top coordinate (12 and 42, so 30 pixels apart), above the
        /// buttons at 76.
        /// </summary>
        private TextBox AddValue(string label, int length, int top)
        {
            // A null label becomes an empty string before translation. The label sits 3 pixels
            // below the box top so its text lines up with the box text.
            Controls.Add(new Label { Text = Translate.GetScreenText(label ?? ""), Location = new Point(12, top + 3), AutoSize = true });
            TextBox textBox = new TextBox { Location = new Point(132, top), Width = 156 };
            // A length of zero or less leaves the TextBox's default MaxLength in place.
            if (length > 0)
            {
                textBox.MaxLength = length;
            }
            Controls.Add(textBox);
            return textBox;
        }
    }
}
