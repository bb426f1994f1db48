/*
 * A Windows Forms control that draws a thin separator line, horizontal when wider than tall and
 * vertical otherwise. The LineStyle setter stores the style and calls OnResize, which snaps the
 * thin dimension to the style's thickness: 1 pixel for Single, 2 for Inset and Outset. It then
 * invalidates the control so OnPaint redraws. OnPaint picks a dark and a light system colour for
 * each style, drawing dark over light for Inset and light over dark for Outset.
 */
using System;
using System.Windows.Forms;
using System.Drawing;

namespace DormeTo.Utilities.Controls
{
    /// <summary>
    /// This enum defines the types of lines we can draw
    /// </summary>
    public enum LineStyle
    {
        Single, Inset, Outset
    }

    /// <summary>
    /// This class is a simple line control we can place around the content cells 
    /// of the step controls
    /// </summary>
    public class LineControl : Control
    {
        /// <summary>
        /// Backing field for LineStyle, which both OnPaint and OnResize read directly.
        /// </summary>
        private LineStyle m_CellBorderStyle;
        public LineStyle LineStyle
        {
            get
            {
                return m_CellBorderStyle;
            }
            set
            {
                m_CellBorderStyle = value;
                // Calling OnResize here applies the thickness rule at once, so switching a 100x1
                // Single line to Inset makes it 100x2 without waiting for a real resize.
                OnResize(EventArgs.Empty);
                Invalidate();
            }
        }
        public LineControl()
            : base()
        {
            // With UserPaint and double buffering the control draws itself entirely in OnPaint,
            // and ResizeRedraw repaints it whenever its size changes.
            SetStyle(ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor | ControlStyles.AllPaintingInWmPaint | ControlStyles.DoubleBuffer | ControlStyles.OptimizedDoubleBuffer, true);

            // This goes through the property setter, so the constructor already applies the Inset
            // thickness to the default size.
            LineStyle = LineStyle.Inset;
            // A separator should never receive focus through the Tab key.
            TabStop = false;
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            switch (m_CellBorderStyle)
            {
                case LineStyle.Single:
                    using (Pen p1 = new Pen(SystemColors.ControlDark, 1))
                    {
                        // OnResize uses the same orientation test, so a square control such as 2x2
                        // counts as vertical.
                        if (this.Width > this.Height)
                        {
                            //draw horizontal line
                            e.Graphics.DrawLine(p1, 0, 0, this.Width, 0);
                        }
                        else
                        {
                            e.Graphics.DrawLine(p1, 0, 0, 0, this.Height);
                        }
                    }
                    break;
                case LineStyle.Inset:
                    using (Pen p1 = new Pen(SystemColors.ControlDark, 1))
                    {
                        using (Pen p2 = new Pen(SystemColors.ControlLightLight, 1))
                        {
                            //line is horizontal
                            if (this.Width > this.Height)
                            {
                                // For Inset, the dark row goes on top and the light row beneath,
                                // filling the two-pixel height that OnResize enforces and giving a
                                // sunken groove.
                                e.Graphics.DrawLine(p1, 0, 0, this.Width, 0);    //dark
                                e.Graphics.DrawLine(p2, 0, 1, this.Width, 1);    //light
                            }//line is Vertical
                            else
                            {
                                e.Graphics.DrawLine(p1, 0, 0, 0, this.Height);    //dark
                                e.Graphics.DrawLine(p2, 1, 0, 1, this.Height);    //light
                            }
                        }
                    }
                    break;
                case LineStyle.Outset:
                    using (Pen p1 = new Pen(SystemColors.ControlDark, 1))
                    {
                        using (Pen p2 = new Pen(SystemColors.ControlLightLight, 1))
                        {
                            if (this.Width > this.Height)
                            {
                                // Outset reverses the order, light first and dark second, so the
                                // line looks raised.
                                e.Graphics.DrawLine(p2, 0, 0, this.Width, 0);    //light
                                e.Graphics.DrawLine(p1, 0, 1, this.Width, 1);    //dark
                            }
                            else
                            {
                                e.Graphics.DrawLine(p2, 0, 0, 0, this.Height);    //light
                                e.Graphics.DrawLine(p1, 1, 0, 1, this.Height);    //dark
                            }
                        }
                    }
                    break;
            }
        }
        protected override void OnResize(EventArgs e)
        {
            // The default of 1 also covers any style value outside the three named ones.
            int lineThickness = 1;
            switch (m_CellBorderStyle)
            {
                case LineStyle.Single:
                    lineThickness = 1;
                    break;
                case LineStyle.Inset:
                case LineStyle.Outset:
                    lineThickness = 2;
                    break;
                default:
                    break;
            }

            // Only the thin dimension is forced: a 200x10 Inset control becomes 200x2, and a
            // 10x200 Single one becomes 1x200. Setting the size raises resize again, and the
            // inequality checks end that second pass because the value already matches.
            if (this.Width > this.Height)
            {
                if (this.Height != lineThickness)
                    this.Height = lineThickness;
            }
            else
            {
                if (this.Width != lineThickness)
                    this.Width = lineThickness;
            }


            // The base call comes last, so Resize handlers see the corrected size.
            base.OnResize(e);
        }
    }
}
