using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Renderer;
using KeyboardDesigner.Properties;
using System.Drawing.Design;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// Abstract class for all Painters of the custom types used in keys of the design
    ///
    /// Implements the UITypeEditor, the use of this painter is restricted to the elements that
    /// can show drop down menu only
    /// </summary>
    abstract class IKDValuePainter<T> : IKDValuePainter
    {
        /// <summary>
        /// Paint
        /// </summary>
        /// <param name="args"></param>
        public abstract void PaintValue(PaintValueEventArgs args, T value);

        /// <summary>
        /// Implements the UITypeEditor interface to paint the enum for the values of the type supported
        /// by the implementation based on the value current in the property
        /// </summary>
        /// <param name="args"></param>
        public void PaintValue(PaintValueEventArgs args, object value)
        {
            // The value to paint is read from args.Value. For an enum T it must be a boxed T;
            // otherwise the cast throws.
            PaintValue(args, (T)args.Value);
        }
    }

    /// <summary>
    /// Gradient style painter for KeyGradientStyle
    /// </summary>
    class GredientEnumPainter : IKDValuePainter<KeyGradientStyle>
    {
        /// <summary>
        /// paints the value on the drop down of the property
        /// Based on the gradinet style selected creates the brush for the background and paints the selected
        /// value on the drop down, it does not paint the image of the color, instead it paints the gradient
        /// of colors involved
        /// </summary>
        /// <param name="args"></param>
        public override void PaintValue(PaintValueEventArgs args, KeyGradientStyle value)
        {
            KeyGradientStyle color = (KeyGradientStyle)args.Value;
            // Context.Instance must be a single KeyboardKey, or the cast throws.
            KeyboardKey key = (KeyboardKey)args.Context.Instance;
            GraphicsPath p = new GraphicsPath();
            p.AddRectangle(args.Bounds);
            RectangleF rect = args.Bounds;
            Brush brush;
            switch(color)
            {
                case KeyGradientStyle.NONE:
                    brush = new SolidBrush(key.Colour);
                    break;
                case KeyGradientStyle.CENTRAL:
                    // The key colour is at the centre and the gradient colour at the edges.
                    brush = new PathGradientBrush(p)
                    {
                        CenterPoint = new PointF(rect.Left + (rect.Width / 2), rect.Top + (rect.Height / 2)),
                        CenterColor = key.Colour,
                        SurroundColors = new Color[] { key.GradientColour }
                    };
                    break;
                default:
                    // This relies on each remaining style being numbered one above its
                    // LinearGradientMode. Style 1 maps to Horizontal (0) and style 4 to
                    // BackwardDiagonal (3). Reordering KeyGradientStyle changes the mapping, and a
                    // value outside 1 to 4 is rejected by the brush constructor.
                    brush = new LinearGradientBrush(rect, key.Colour, key.GradientColour, (LinearGradientMode)((int)color - 1));
                    break;
            }
            args.Graphics.FillRectangle(brush, args.Bounds);
            // The brush is disposed after every branch, since each branch creates a new one.
            brush.Dispose();
        }
    }

    /// <summary>
    /// Text alignment style painter for KeyGradientStyle
    /// </summary>
    class TextAlignMentEnumPainter : IKDValuePainter<KeyTextAlignment>
    {
        /// <summary>
        /// paints the value on the drop down of the property
        /// selects the dedicated images for each text align type and paints it on the drop down of the
        /// property
        /// </summary>
        /// <param name="args"></param>
        public override void PaintValue(PaintValueEventArgs args, KeyTextAlignment value)
        {
            KeyTextAlignment alignment = (KeyTextAlignment)args.Value;
            Image image = null;
            // Only the horizontal part of the alignment picks the image, so top, middle and bottom
            // variants look the same.
            switch(alignment)
            {
                case KeyTextAlignment.TOPLEFT:
                case KeyTextAlignment.MIDDLELEFT:
                case KeyTextAlignment.BOTTOMLEFT:
                    image = Resources.text_align_left;
                    break;
                case KeyTextAlignment.TOPMIDDLE:
                case KeyTextAlignment.MIDDLEMIDDLE:
                case KeyTextAlignment.BOTTOMMIDDLE:
                    image = Resources.text_align_center;
                    break;
                case KeyTextAlignment.TOPRIGHT:
                case KeyTextAlignment.MIDDLERIGHT:
                case KeyTextAlignment.BOTTOMRIGHT:
                    image = Resources.text_align_right;
                    break;
            }
            // Any value not listed above draws nothing.
            if(image != null)
            {
                args.Graphics.DrawImage(image, args.Bounds);
            }
        }
    }

    /// <summary>
    /// Border Style painter or KeyBorderStyle type
    /// </summary>
    class BorderStyleEnumPainter : IKDValuePainter<KeyBorderStyle>
    {
        /// <summary>
        /// paints the value on the drop down of the property
        /// selects the dedicated images for each border style type and paints the line
        /// with dash/dot etc. style on the drop down of the property
        /// </summary>
        /// <param name="args"></param>
        public override void PaintValue(PaintValueEventArgs args, KeyBorderStyle value)
        {
            KeyBorderStyle style = (KeyBorderStyle)args.Value;
            KeyboardKey key = (KeyboardKey)args.Context.Instance;
            // The pen is created on every path and disposed at the end, including for styles that
            // draw nothing.
            Pen pen = new Pen(key.BorderColor, 2);
            bool paint = true;
            switch (style)
            {
                case KeyBorderStyle.NONE:
                    paint = false;
                    break;
                case KeyBorderStyle.SOLID:
                    pen.DashStyle = DashStyle.Solid;
                    break;
                case KeyBorderStyle.DASH:
                    pen.DashStyle = DashStyle.Dash;
                    break;
                case KeyBorderStyle.DASHDOT:
                    pen.DashStyle = DashStyle.DashDot;
                    break;
                case KeyBorderStyle.DASHDOTDOT:
                    pen.DashStyle = DashStyle.DashDotDot;
                    break;
                default:
                    paint = false;
                    break;
            }
            if(paint)
            {
                // Draws a horizontal line one pixel below the vertical centre of the bounds.
                args.Graphics.DrawLine(pen, args.Bounds.Left, args.Bounds.Top + args.Bounds.Height / 2 + 1, args.Bounds.Width, args.Bounds.Top + args.Bounds.Height / 2 + 1);
            }
            pen.Dispose();
        }
    }
}
