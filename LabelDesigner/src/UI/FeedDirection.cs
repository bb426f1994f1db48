/*
 * Draws a 50-pixel arrow, horizontal or vertical, centred in the control, to show which way labels
 * feed. Both the Paint and SizeChanged handlers call DrawArrow. DrawArrow reads VerticalControl
 * and Direction at the moment it draws, so setting those properties only changes what the next
 * drawing shows. A resize also invalidates the control, so a full repaint follows the immediate
 * redraw.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace LabelDesigner.UI
{
    public class FeedDirection : UserControl
    {
        private bool verticalControl;

        private LabelFeedDirection feedDirection = LabelFeedDirection.Down;
        private Container components;

        public FeedDirection()
        {
            //  This call is required by the Windows.Forms Designer.
            InitializeComponent();

            //  Hook Form Events
            Resize += new EventHandler(Resize_Control);
        }

        //  Clean up any resources being used.
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        //  Required method for Designer support - do not modify
        //  the contents of this method with the code editor.
        private void InitializeComponent()
        {
            this.Name = "FeedDirection";
            this.Size = new System.Drawing.Size(344, 40);
            this.SizeChanged += new EventHandler(this.FeedDirection_SizeChanged);
            this.Paint += new PaintEventHandler(this.FeedDirection_Paint);
        }

        #endregion Component Designer generated code

        private void FeedDirection_Paint(object sender, PaintEventArgs e)
        {
            // Skips drawing when the area to repaint lies outside the control's own bounds.
            if (!e.ClipRectangle.IntersectsWith(new Rectangle(0, 0, this.Width - 1, this.Height - 1)))
            { return; }

            DrawArrow(e.Graphics);
        }

        private void FeedDirection_SizeChanged(object sender, EventArgs e)
        {
            // Draws straight onto the control's surface at once, without waiting for a Paint
            // event.
            Graphics formGraphics = CreateGraphics();
            DrawArrow(formGraphics);
        }

        private void DrawArrow(Graphics graphic)
        {
            GraphicsPath graphicsPath = new GraphicsPath();
            Pen myPen = new Pen(SystemColors.ControlDark, 2);
            if (verticalControl == false)
            {
                // In the horizontal case, left is the start x that centres the 50-pixel shaft, and
                // right holds the vertical centre. For a 344 by 40 control, left is 147 and right
                // is 20, so the shaft runs from (147,20) to (197,20).
                int left = Width / 2 - 25;
                int right = Height / 2;

                graphicsPath.AddLine(left, right, left + 50, right);
                // Every direction except Left puts the head at the right end. In the example, the
                // barbs run from (197,20) to (187,10) and to (187,30).
                if (feedDirection != LabelFeedDirection.Left)
                {
                    graphicsPath.AddLine(left + 50, right, left + 40, right - 10);
                    graphicsPath.AddLine(left + 50, right, left + 40, right + 10);
                }
                else
                {
                    graphicsPath.AddLine(left, right, left + 10, right - 10);
                    graphicsPath.AddLine(left, right, left + 10, right + 10);
                }
            }
            else
            {
                // In the vertical case, down holds the horizontal centre and up the start y. The
                // head sits at the bottom only for Down and at the top for every other direction.
                int down = Width / 2;
                int up = Height / 2 - 25;

                graphicsPath.AddLine(down, up, down, up + 50);
                if (feedDirection == LabelFeedDirection.Down)
                {
                    graphicsPath.AddLine(down, up + 50, down - 10, up + 40);
                    graphicsPath.AddLine(down, up + 50, down + 10, up + 40);
                }
                else
                {
                    graphicsPath.AddLine(down, up, down - 10, up + 10);
                    graphicsPath.AddLine(down, up, down + 10, up + 10);
                }
            }
            graphic.DrawPath(myPen, graphicsPath);
        }

        private void Resize_Control(object sender, System.EventArgs e)
        {
            Invalidate();
        }

        public bool VerticalControl
        {
            get { return verticalControl; }
            set { verticalControl = value; }
        }

        public LabelFeedDirection Direction
        {
            get { return feedDirection; }
            set { feedDirection = value; }
        }
    }
}
