using System.Drawing;
using System.Windows.Forms;
using KeyboardDesigner.UI.Controls;

namespace KeyboardDesigner.UI.Filters
{
    /// <summary>The hidden owner window of the preview open dialog.</summary>
    internal class DummyForm : Form
    {
        private readonly CustomPreviewDialog _dialog;

        public DummyForm(CustomPreviewDialog dialog)
        {
            _dialog = dialog;
            FormBorderStyle = FormBorderStyle.None;
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.Manual;
            Size = new Size(1, 1);
        }

        /// <summary>Set once the file dialog is about to open.</summary>
        public bool WatchForActivate { get; set; }
    }
}
