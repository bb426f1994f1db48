/*
 * A label control that renders itself from a cached bitmap. PrepareBuffer draws into BackBuffer a
 * tab-shaped ribbon background, the Text aligned by TextAlign, and the Image placed by ImageAlign
 * and Padding. It always uses the hover state and the base class's colours and corner radius.
 * OnPaint builds the buffer on the first paint and afterwards only copies from it, so any change
 * to the look takes effect only after PrepareBuffer runs again.
 */
#region Namespaces

using System.Drawing;
using System.Windows.Forms;

using DormeTo.Utilities.Language;
using DormeTo.Utilities.Controls.Renderer;

#endregion

namespace DormeTo.Utilities.Controls.Ribbon
{
    /// <summary>
    /// This class is the label for the RibbonCombobox, sits just above comboboxes and textboxes
    /// </summary>
    public class RibbonLabel : BaseRibbonControl
    {
        #region constructor

        // Constructor
        //-------------
        public RibbonLabel()
            : base()
        {
            // AutoSize is turned off so the fixed 50x20 starting size holds.
            BackColor = Color.Transparent;
            AutoSize = false;
            Size = new Size(50, 20);
        }

        #endregion constructor

        #region private methods

        /// <summary>
        /// OnPaint
        /// </summary>
        /// <param name="e"></param>
        protected override void OnPaint(PaintEventArgs e)
        {
            // The buffer is built on the first paint, when nothing has prepared it yet.
            if (BackBuffer == null)
            { PrepareBuffer(); }
            // The same clip rectangle serves as source and destination because the buffer matches
            // the control pixel for pixel, so only the invalidated area is copied.
            e.Graphics.DrawImage(BackBuffer, e.ClipRectangle, e.ClipRectangle, GraphicsUnit.Pixel);
        }

       //Paint background
        /// <summary>
        /// Prepare buffer
        /// </summary>
        protected override void PrepareBuffer()
        {
            //If buffer already exists, dispose it
            if (BackBuffer != null)
            { BackBuffer.Dispose(); }
            // The field is cleared before the new bitmap is created, so it never refers to the
            // disposed one.
            BackBuffer = null;


            // ajust area to draw for ribbon renderer
            if (Height < 2 || Width < 2)
            {
                // Both dimensions reset together, so a 1x30 label becomes 2x2; this keeps rectBack
                // below at least 1x1.
                Width = 2;
                Height = 2;
            }

            //Create buffer
            BackBuffer = new Bitmap(Width, Height);

            Graphics g = Graphics.FromImage(BackBuffer);

            RenderEngine.SetGraphicQuality(g);

            //Paint back color
            Rectangle rectBack = new Rectangle(0, 0, Width - 1, Height - 1);
            // rectBack is one pixel smaller each way, so a 50x20 label paints a 49x19 tab.
            RibbonRenderer.PaintTab(g, rectBack, base.CornerRadius, ButtonState.Hover, base.BaseColor, base.BaseHighlightColor);

            //Paint Text
            StringFormat strFormat = new StringFormat();
            // The horizontal part of TextAlign maps to Alignment and the vertical part to
            // LineAlignment, with Near meaning left or top and Far meaning right or bottom.
            switch (TextAlign)
            {
                case ContentAlignment.BottomCenter:
                    strFormat.Alignment = StringAlignment.Center;
                    strFormat.LineAlignment = StringAlignment.Far;
                    break;

                case ContentAlignment.BottomLeft:
                    strFormat.Alignment = StringAlignment.Near;
                    strFormat.LineAlignment = StringAlignment.Far;
                    break;

                case ContentAlignment.BottomRight:
                    strFormat.Alignment = StringAlignment.Far;
                    strFormat.LineAlignment = StringAlignment.Far;
                    break;

                case ContentAlignment.MiddleCenter:
                    strFormat.Alignment = StringAlignment.Center;
                    strFormat.LineAlignment = StringAlignment.Center;
                    break;

                case ContentAlignment.MiddleLeft:
                    strFormat.Alignment = StringAlignment.Near;
                    strFormat.LineAlignment = StringAlignment.Center;
                    break;

                case ContentAlignment.MiddleRight:
                    strFormat.Alignment = StringAlignment.Far;
                    strFormat.LineAlignment = StringAlignment.Center;
                    break;

                case ContentAlignment.TopCenter:
                    strFormat.Alignment = StringAlignment.Center;
                    strFormat.LineAlignment = StringAlignment.Near;
                    break;

                case ContentAlignment.TopLeft:
                    strFormat.Alignment = StringAlignment.Near;
                    strFormat.LineAlignment = StringAlignment.Near;
                    break;

                case ContentAlignment.TopRight:
                    strFormat.Alignment = StringAlignment.Far;
                    strFormat.LineAlignment = StringAlignment.Near;
                    break;
            }
            // The text is laid out in the same rectangle as the background tab.
            g.DrawString(Text, Font, new SolidBrush(ForeColor), rectBack, strFormat);
            strFormat.Dispose();

            //Paint Image
            if (Image != null)
            {
                // If ImageAlign matches none of the nine cases, x and y stay 0 and the image sits
                // in the top-left corner, ignoring Padding.
                int x = 0;
                int y = 0;
                switch (ImageAlign)
                {
                    case ContentAlignment.BottomCenter:
                        // Centre cases split the spare space with integer division and ignore
                        // Padding: on a 50-wide label a 16-wide image gets x = 17.
                        x = (Width - this.Image.Width) / 2;
                        // Bottom cases subtract the image height and Padding.Bottom: on a 20-high
                        // label a 16-high image with Padding.Bottom 3 gets y = 1.
                        y = Height - this.Image.Height - Padding.Bottom;
                        break;

                    case ContentAlignment.BottomLeft:
                        x = Padding.Left;
                        y = Height - this.Image.Height - Padding.Bottom;
                        break;

                    case ContentAlignment.BottomRight:
                        x = Width - this.Image.Width - Padding.Right;
                        y = Height - this.Image.Height - Padding.Bottom;
                        break;

                    case ContentAlignment.MiddleCenter:
                        x = (Width - this.Image.Width) / 2;
                        y = (Height - this.Image.Height) / 2;
                        break;

                    case ContentAlignment.MiddleLeft:
                        x = Padding.Left;
                        y = (Height - this.Image.Height) / 2;
                        break;

                    case ContentAlignment.MiddleRight:
                        x = Width - this.Image.Width - Padding.Right;
                        y = (Height - this.Image.Height) / 2;
                        break;

                    case ContentAlignment.TopCenter:
                        x = (Width - this.Image.Width) / 2;
                        y = Padding.Top;
                        break;

                    case ContentAlignment.TopLeft:
                        x = Padding.Left;
                        y = Padding.Top;
                        break;

                    case ContentAlignment.TopRight:
                        x = Width - this.Image.Width - Padding.Right;
                        y = Padding.Top;
                        break;
                }
                // The image is drawn at its own size without scaling, and any part beyond the
                // bitmap is cut off.
                g.DrawImage(Image, new Rectangle(x, y, Image.Width, Image.Height));
            }

            // This requests a repaint so the new buffer reaches the screen; when PrepareBuffer was
            // called from OnPaint, the follow-up paint finds the buffer present and just copies
            // it.
            Invalidate();
        }
    
        #endregion private methods

    }
}
