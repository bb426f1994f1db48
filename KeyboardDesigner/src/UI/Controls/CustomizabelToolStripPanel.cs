/*
 * Flow layout panel that paints its whole area with a horizontal gradient in KDColorTable's tool
 * strip panel colors, double-buffered and redrawn on resize. SuspandPaint and ResumePaint switch
 * window redrawing off and on with WM_SETREDRAW, so callers can rearrange children without
 * flicker.
 */
#region

using NativeMethods = DormeTo.Utilities.NativeMethods;
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.Renderer;

#endregion

namespace KeyboardDesigner.UI.Controls
{
    internal class CustomizabelToolStripPanel : FlowLayoutPanel
    {
        /// <summary>
        /// A flag, not a counter: two SuspandPaint calls are undone by one ResumePaint.
        /// </summary>
        private bool isPaintSuspanded;

        public CustomizabelToolStripPanel()
        {
            SetStyle(ControlStyles.UserPaint, true);
            SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            SetStyle(ControlStyles.DoubleBuffer, true);
            SetStyle(ControlStyles.ResizeRedraw, true);
            SetStyle(ControlStyles.OptimizedDoubleBuffer, true);
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
        }

        public void SuspandPaint()
        {
            // Both methods do nothing while the panel is hidden or has no handle, so a panel
            // hidden after suspending keeps the flag set.
            if (!Visible || !IsHandleCreated)
            {
                return;
            }
            if (!isPaintSuspanded)
            {
                int noError = (int) NativeMethods.SendMessage(Handle, NativeMethods.WM_SETREDRAW, IntPtr.Zero, IntPtr.Zero);
                // WM_SETREDRAW returns 0 when handled, so the flag changes only on that result.
                if (noError == 0)
                {
                    isPaintSuspanded = true;
                }
            }
        }

        public void ResumePaint()
        {
            if (!Visible || !IsHandleCreated)
            {
                return;
            }
            if (isPaintSuspanded)
            {
                int noError = (int) NativeMethods.SendMessage(Handle, NativeMethods.WM_SETREDRAW, new IntPtr(1), IntPtr.Zero);
                if (noError == 0)
                {
                    isPaintSuspanded = false;
                }
                // Redraw was off, so the panel and its children are repainted.
                Invalidate(true);
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaintBackground(e);
            var rr = new Rectangle(0, 0, Width, Height);
            using (var linearBrush = new LinearGradientBrush(rr,
                KDColorTable.Instance.ToolStripPanelGradientBegin,
                KDColorTable.Instance.ToolStripPanelGradientEnd,
                LinearGradientMode.Horizontal))
            {
                e.Graphics.FillRectangle(linearBrush, rr);
            }
        }
    }
}
