// Stand-in: on-screen keyboard of the MP (touch) mode. Shows the text in an edit box with OK and
// Cancel; Value holds the text after OK (the start text otherwise).
using System.Drawing;
using System.Windows.Forms;

namespace KeyboardExe
{
    public class KeyboardForm : Form
    {
        private readonly TextBox textBox = new TextBox();

        public object Value { get; private set; }

        public KeyboardForm()
        {
            Text = "Keyboard Form";
            FormBorderStyle = FormBorderStyle.FixedDialog;
            ClientSize = new Size(320, 70);
            textBox.SetBounds(10, 10, 300, 20);
            Button ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(154, 38) };
            Button cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(235, 38) };
            Controls.AddRange(new Control[] { textBox, ok, cancel });
            AcceptButton = ok;
            CancelButton = cancel;
        }

        /// <summary>
        /// Lets the user edit text (at most maxLength characters) under the given caption.
        /// </summary>
        public void DoKeyboard(string text, string caption, int maxLength)
        {
            Text = caption;
            textBox.MaxLength = maxLength > 0 ? maxLength : 32767;
            textBox.Text = text;
            Value = text;
            if (ShowDialog() == DialogResult.OK)
            {
                Value = textBox.Text;
            }
        }
    }
}
