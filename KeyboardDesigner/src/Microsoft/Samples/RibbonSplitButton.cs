using System;
using System.Drawing;
using System.Windows.Forms;
using KeyboardDesigner.UI.Ribbon;

namespace Microsoft.Samples
{
    /// <summary>
    /// A ribbon button with a drop-down part at its right: a click there, or anywhere when the
    /// button has no Click handler, opens the ContextMenuStrip under the button.
    /// </summary>
    internal class RibbonSplitButton : RibbonButton
    {
        private const int SplitWidth = 14;

        protected override void OnMouseUp(MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left && ContextMenuStrip != null && (Click == null || e.X >= Width - SplitWidth))
            {
                ContextMenuStrip.Show(this, new Point(0, Height));
                return;
            }
            base.OnMouseUp(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int x = Width - SplitWidth / 2 - 3, y = Height / 2 - 1;
            e.Graphics.FillPolygon(SystemBrushes.ControlText, new[] { new Point(x, y), new Point(x + 7, y), new Point(x + 3, y + 4) });
        }
    }
}
