/*
 * Draws a ruler along one edge of the label area, with a tick for each whole unit of the label's
 * width or height. The setters store the label size, scroll position, zoom and orientation, then
 * repaint. OnPaint draws nothing until SetApplicationData has supplied the unit-to-pixel
 * conversion and LabelSize is non-empty. Tick positions are shifted by the scroll position plus
 * the label margin.
 */
using System;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace LabelDesigner.UI
{
    /// <summary>
    /// Horizontal or vertical ruler beside the label area, marked in millimetres at the current
    /// zoom and scrolled with the label (RuleLocation).
    /// </summary>
    public class Ruler : UserControl
    {
        private ApplicationData m_ApplicationData;
        private SizeF labelSize = SizeF.Empty;
        private Size drawingSize = Size.Empty;
        private Point ruleLocation = Point.Empty;
        private float zoom = 1f;
        private bool vertical;

        public Ruler()
        {
            // Double buffering keeps the ruler from flickering, since every setter forces a full
            // repaint.
            DoubleBuffered = true;
            BackColor = SystemColors.Control;
        }

        public void SetApplicationData(ApplicationData data)
        {
            m_ApplicationData = data;
        }

        /// <summary>
        /// Size in pixels of the drawing the ruler measures.
        /// </summary>
        public void LabelDrawingSize(Size size)
        {
            drawingSize = size;
            Invalidate();
        }

        public SizeF LabelSize
        {
            get { return labelSize; }
            set { labelSize = value; Invalidate(); }
        }

        public Point RuleLocation
        {
            get { return ruleLocation; }
            set { ruleLocation = value; Invalidate(); }
        }

        public float Zoom
        {
            get { return zoom; }
            set { zoom = value; Invalidate(); }
        }

        public bool Vertical
        {
            get { return vertical; }
            set { vertical = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (m_ApplicationData == null || labelSize.IsEmpty)
            {
                return;
            }

            Graphics g = e.Graphics;
            float length = vertical ? labelSize.Height : labelSize.Width;
            // The offset follows the label as it scrolls. The margin is added so that tick 0 lines
            // up with the label's edge rather than the control's edge.
            int offset = (vertical ? ruleLocation.Y : ruleLocation.X) + LabelArea.LabelMargin;
            using (Font font = new Font(FontFamily.GenericSansSerif, 7f))
            {
                // Ticks run from 0 to the whole-number part of the length, so a length of 52.7
                // gives ticks 0 to 52.
                for (int mm = 0; mm <= (int)length; mm++)
                {
                    float pixel = offset + (vertical ? m_ApplicationData.UnitsToPixelYF((float)mm) : m_ApplicationData.UnitsToPixelXF((float)mm));
                    // Ticks at multiples of 10 are 12 pixels long and numbered, multiples of 5 are
                    // 8 pixels, and the rest are 4; for example, 15 gives 8 and 20 gives 12.
                    int tick = mm % 10 == 0 ? 12 : (mm % 5 == 0 ? 8 : 4);
                    if (vertical)
                    {
                        // On a vertical ruler, ticks grow from the right edge and the numbers sit
                        // at x = 1.
                        g.DrawLine(Pens.Black, Width - tick, pixel, Width, pixel);
                        if (mm % 10 == 0)
                            g.DrawString(mm.ToString(CultureInfo.InvariantCulture), font, Brushes.Black, 1, pixel);
                    }
                    else
                    {
                        // On a horizontal ruler, ticks grow up from the bottom edge and the
                        // numbers sit at y = 1.
                        g.DrawLine(Pens.Black, pixel, Height - tick, pixel, Height);
                        if (mm % 10 == 0)
                            g.DrawString(mm.ToString(CultureInfo.InvariantCulture), font, Brushes.Black, pixel, 1);
                    }
                }
            }
        }
    }
}
