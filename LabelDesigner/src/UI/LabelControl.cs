/*
 * A Label that paints itself. Each paint clears to BackColor, turns TextAlign into a horizontal
 * StringAlignment, and draws the text with a one-pixel black border around the whole control.
 * While Selected is true, a highlight rectangle sized to the measured text sits behind the text,
 * and the text is drawn in the highlight-text colour instead of ForeColor.
 */
using System.Windows.Forms;
using System.Drawing;

namespace LabelDesigner.UI
{
    class LabelControl : Label
    {
        private bool _selected;

        public bool Selected
        {
            set
            {
                _selected = value;
                // Invalidate queues a repaint so a change to the highlight state shows on the next
                // paint.
                Invalidate();
            }
            get
            {
                return _selected;
            }
        }

        public LabelControl()
        {
            // With UserPaint and AllPaintingInWmPaint set, OnPaint does all the drawing, and the
            // Clear call below paints the background.
            SetStyle(ControlStyles.UserPaint, true);
            SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            // A new control starts selected, so it paints highlighted until Selected is set to
            // false.
            _selected = true;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            e.Graphics.Clear(BackColor);

            StringFormat sFormat = new StringFormat();
            #region Set Alignment
            // Only the horizontal part of TextAlign is used. LineAlignment keeps its default, so
            // the text is drawn from the top of the control.
            switch (this.TextAlign)
            {
                case ContentAlignment.BottomCenter:
                    sFormat.Alignment = StringAlignment.Center;
                    break;
                case ContentAlignment.BottomLeft:
                    sFormat.Alignment = StringAlignment.Near;
                    break;
                case ContentAlignment.BottomRight:
                    sFormat.Alignment = StringAlignment.Far;
                    break;
                case ContentAlignment.MiddleCenter:
                    sFormat.Alignment = StringAlignment.Center;
                    break;
                case ContentAlignment.MiddleLeft:
                    sFormat.Alignment = StringAlignment.Near;
                    break;
                case ContentAlignment.MiddleRight:
                    sFormat.Alignment = StringAlignment.Far;
                    break;
                case ContentAlignment.TopCenter:
                    sFormat.Alignment = StringAlignment.Center;
                    break;
                case ContentAlignment.TopLeft:
                    sFormat.Alignment = StringAlignment.Near;
                    break;
                case ContentAlignment.TopRight:
                    sFormat.Alignment = StringAlignment.Far;
                    break;
            }
            #endregion

            SizeF measure = e.Graphics.MeasureString(this.Text, this.Font);
            // The width is reduced by one pixel per character. For example, "ABC" measured at 30
            // becomes 27.
            measure.Width -= this.Text.Length;
            #region Get measurements...
            if (_selected)
            {
                // For a control 100 wide and a width of 27, Far starts the fill at x=73 and Center
                // at (100-27)/2=36. Each fill is 25 wide and starts 2 pixels down.
                if (sFormat.Alignment == StringAlignment.Far)
                    e.Graphics.FillRectangle(new SolidBrush(SystemColors.Highlight), new Rectangle(this.Width - (int)measure.Width, 2, (int)measure.Width - 2, (int)measure.Height));
                else if (sFormat.Alignment == StringAlignment.Near)
                    e.Graphics.FillRectangle(new SolidBrush(SystemColors.Highlight), new Rectangle(2, 2, (int)measure.Width - 2, (int)measure.Height));
                else if (sFormat.Alignment == StringAlignment.Center)
                    e.Graphics.FillRectangle(new SolidBrush(SystemColors.Highlight), new Rectangle((this.Width - (int)measure.Width) / 2, 2, (int)measure.Width - 2, (int)measure.Height));
            }
            #endregion
            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit;
            if (_selected)
            {
                // The text box stops one pixel short on the right and bottom, the same rectangle
                // as the border drawn last.
                e.Graphics.DrawString(this.Text, this.Font, new SolidBrush(SystemColors.HighlightText), new Rectangle(0, 0, this.Width - 1, this.Height - 1), sFormat);
            }
            else
            {
                e.Graphics.DrawString(this.Text, this.Font, new SolidBrush(this.ForeColor), new Rectangle(0, 0, this.Width - 1, this.Height - 1), sFormat);
            }
            e.Graphics.DrawRectangle(new Pen(Color.Black, 1.0f), new Rectangle(0, 0, this.Width - 1, this.Height - 1));
        }
    }
}
