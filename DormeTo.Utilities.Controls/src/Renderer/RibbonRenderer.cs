#region Namespaces

using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms.VisualStyles;

using DormeTo.Utilities.Controls.Ribbon;

#endregion

namespace DormeTo.Utilities.Controls.Renderer
{
    /// <summary>
    /// Paints ribbon-style surfaces: bands, tabs and buttons, shaded from a highlight colour to a
    /// base colour.
    /// </summary>
    public abstract class RibbonRenderer : RenderEngine
    {
        /// <summary>
        /// A band shaded from highlightColor at the top to baseColor over gradientRatio (0 to 1) of
        /// its height; the rest is baseColor.
        /// </summary>
        public static void PaintRibbon(Graphics g, Rectangle rect, float gradientRatio, Color baseColor, Color highlightColor)
        {
            if (rect.Width < 1 || rect.Height < 1)
            {
                return;
            }
            using (SolidBrush back = new SolidBrush(baseColor))
            {
                g.FillRectangle(back, rect);
            }
            int height = (int)(rect.Height * System.Math.Max(0f, System.Math.Min(1f, gradientRatio)));
            if (height < 1)
            {
                return;
            }
            Rectangle top = new Rectangle(rect.X, rect.Y, rect.Width, height);
            using (LinearGradientBrush brush = new LinearGradientBrush(new Rectangle(top.X, top.Y - 1, top.Width, top.Height + 1), highlightColor, baseColor, LinearGradientMode.Vertical))
            {
                g.FillRectangle(brush, top);
            }
        }

        /// <summary>
        /// A tab with rounded top corners; the shading follows the state.
        /// </summary>
        public static void PaintTab(Graphics g, Rectangle rect, int radius, ButtonState state, Color baseColor, Color highlightColor)
        {
            Color top = highlightColor, bottom = baseColor;
            switch (state)
            {
                case ButtonState.Normal:
                    top = baseColor;
                    break;
                case ButtonState.Down:
                    top = baseColor;
                    bottom = highlightColor;
                    break;
                case ButtonState.Disabled:
                    top = bottom = SystemColors.ControlLight;
                    break;
            }
            using (GraphicsPath path = CreateRoundRectPath(new RectangleF(rect.X, rect.Y, rect.Width, rect.Height + radius * 2), radius))
            using (LinearGradientBrush brush = new LinearGradientBrush(new Rectangle(rect.X, rect.Y - 1, rect.Width + 1, rect.Height + 2), top, bottom, LinearGradientMode.Vertical))
            {
                Region clip = g.Clip;
                g.SetClip(new Rectangle(rect.X, rect.Y, rect.Width + 1, rect.Height + 1), CombineMode.Intersect);
                g.FillPath(brush, path);
                using (Pen pen = new Pen(SystemColors.ControlDark))
                {
                    g.DrawPath(pen, path);
                }
                g.Clip = clip;
            }
        }

        /// <summary>
        /// A rounded button face: highlight to base when normal, brighter when hot, base to
        /// downColor when pressed, flat grey when disabled.
        /// </summary>
        public static void PaintButton(Graphics g, Rectangle rect, int radius, PushButtonState state, Color baseColor, Color highlightColor, Color downColor)
        {
            Color top = highlightColor, bottom = baseColor;
            switch (state)
            {
                case PushButtonState.Hot:
                    bottom = Blend(baseColor, highlightColor);
                    break;
                case PushButtonState.Pressed:
                    top = baseColor;
                    bottom = downColor;
                    break;
                case PushButtonState.Disabled:
                    top = bottom = SystemColors.ControlLight;
                    break;
            }
            using (GraphicsPath path = CreateRoundRectPath(rect, radius))
            using (LinearGradientBrush brush = new LinearGradientBrush(new Rectangle(rect.X, rect.Y - 1, rect.Width + 1, rect.Height + 2), top, bottom, LinearGradientMode.Vertical))
            {
                g.FillPath(brush, path);
            }
        }

        private static Color Blend(Color a, Color b)
        {
            return Color.FromArgb((a.A + b.A) / 2, (a.R + b.R) / 2, (a.G + b.G) / 2, (a.B + b.B) / 2);
        }
    }
}
