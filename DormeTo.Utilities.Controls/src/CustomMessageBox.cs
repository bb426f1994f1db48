using System.Drawing;
using System.Windows.Forms;

using DormeTo.Utilities.Language;

namespace DormeTo.Utilities.Controls
{
    /// <summary>
    /// A message box whose button captions go through the caller's language manager.
    /// </summary>
    public class CustomMessageBox : Form
    {
        private CustomMessageBoxResult _result;

        private CustomMessageBox(string text, string caption, CustomMessageBoxButton buttons, CustomMessageBoxIcon icon, CustomMessageBoxResult defaultResult, LanguageCollection languageManager)
        {
            Text = caption;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MinimizeBox = MaximizeBox = ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterParent;
            AutoSize = true;
            AutoSizeMode = AutoSizeMode.GrowAndShrink;
            Padding = new Padding(12);

            var table = new TableLayoutPanel { AutoSize = true, ColumnCount = 2, Dock = DockStyle.Fill };
            table.Controls.Add(new PictureBox { Image = GetIcon(icon).ToBitmap(), Size = new Size(32, 32), Margin = new Padding(0, 0, 12, 12) }, 0, 0);
            table.Controls.Add(new Label { Text = text, AutoSize = true, MaximumSize = new Size(400, 0), Margin = new Padding(0, 8, 0, 12) }, 1, 0);
            var panel = new FlowLayoutPanel { AutoSize = true, FlowDirection = FlowDirection.RightToLeft, Dock = DockStyle.Fill };
            table.Controls.Add(panel, 0, 1);
            table.SetColumnSpan(panel, 2);
            Controls.Add(table);

            CustomMessageBoxResult[] results = GetResults(buttons);
            _result = System.Array.IndexOf(results, CustomMessageBoxResult.Cancel) >= 0 ? CustomMessageBoxResult.Cancel : results[results.Length - 1];
            for (int i = results.Length - 1; i >= 0; i--)
            {
                CustomMessageBoxResult result = results[i];
                string key = result.ToString().ToUpperInvariant().Replace("TOALL", " TO ALL");
                var button = new Button { Text = languageManager != null ? languageManager.GetScreenText(key) : key, AutoSize = true };
                button.Click += delegate { _result = result; Close(); };
                panel.Controls.Add(button);
                if (result == defaultResult)
                {
                    AcceptButton = button;
                    ActiveControl = button;
                }
                if (result == CustomMessageBoxResult.Cancel || results.Length == 1)
                {
                    CancelButton = button;
                }
            }
        }

        /// <summary>
        /// Shows the message and returns the button the user chose; closing the box gives the
        /// Cancel button's result, or the last button's when there is none.
        /// </summary>
        public static CustomMessageBoxResult ShowMessageBox(IWin32Window owner, string text, string caption, CustomMessageBoxButton buttons, CustomMessageBoxIcon icon, CustomMessageBoxResult defaultResult, LanguageCollection languageManager)
        {
            using (var box = new CustomMessageBox(text, caption, buttons, icon, defaultResult, languageManager))
            {
                box.ShowDialog(owner);
                return box._result;
            }
        }

        private static CustomMessageBoxResult[] GetResults(CustomMessageBoxButton buttons)
        {
            switch (buttons)
            {
                case CustomMessageBoxButton.OkCancel:
                    return new[] { CustomMessageBoxResult.Ok, CustomMessageBoxResult.Cancel };
                case CustomMessageBoxButton.YesNo:
                    return new[] { CustomMessageBoxResult.Yes, CustomMessageBoxResult.No };
                case CustomMessageBoxButton.YesNoAll:
                    return new[] { CustomMessageBoxResult.Yes, CustomMessageBoxResult.YesToAll, CustomMessageBoxResult.No, CustomMessageBoxResult.NoToAll };
                case CustomMessageBoxButton.YesNoCancel:
                    return new[] { CustomMessageBoxResult.Yes, CustomMessageBoxResult.No, CustomMessageBoxResult.Cancel };
                default:
                    return new[] { CustomMessageBoxResult.Ok };
            }
        }

        private static Icon GetIcon(CustomMessageBoxIcon icon)
        {
            switch (icon)
            {
                case CustomMessageBoxIcon.Warning:
                    return SystemIcons.Warning;
                case CustomMessageBoxIcon.Question:
                    return SystemIcons.Question;
                case CustomMessageBoxIcon.Exclamation:
                    return SystemIcons.Exclamation;
                case CustomMessageBoxIcon.Error:
                    return SystemIcons.Error;
                default:
                    return SystemIcons.Information;
            }
        }
    }
}
