using System.Drawing;
using System.Windows.Forms;

namespace KeyboardDesigner.UI.KeyboardUI
{
    /// <summary>
    /// The borderless, half-transparent window that follows the mouse with the image of the keys
    /// being dragged. One window is shared; each setup gives it a new image.
    /// </summary>
    internal class DragPreviewer : Form
    {
        private static DragPreviewer _instance;

        private DragPreviewer()
        {
            FormBorderStyle = FormBorderStyle.None;
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.Manual;
            TopMost = true;
            Opacity = 0.6;
            BackgroundImageLayout = ImageLayout.None;
        }

        protected override bool ShowWithoutActivation { get { return true; } }

        /// <summary>Returns the shared previewer showing a copy of the image, sized to it.</summary>
        public static DragPreviewer SetupDragPreviewer(Image image)
        {
            if (_instance == null || _instance.IsDisposed)
                _instance = new DragPreviewer();
            Image old = _instance.BackgroundImage;
            _instance.BackgroundImage = new Bitmap(image);
            if (old != null)
                old.Dispose();
            _instance.Size = image.Size;
            _instance.Tag = null;
            return _instance;
        }
    }
}
