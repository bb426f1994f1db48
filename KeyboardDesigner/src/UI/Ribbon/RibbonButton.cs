/*
 * Paints a ribbon button into a cached 32-bit ARGB bitmap and copies that bitmap to the screen on
 * paint. PrepareBuffer draws the background, bevel border, focus outline, aligned text and image
 * for the current state, then invalidates. The look-changing setters and the state handlers in
 * BaseRibbonButton call it, and OnPaint builds it lazily if none exists. Setting Text or the
 * auto-size options measures the text and resizes the button while the parent's layout is
 * suspended.
 */
using DormeTo.Utilities.Controls.Renderer;
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;
using ContentAlignment = System.Drawing.ContentAlignment;

using KeyboardDesigner.UI.Renderer;
using KeyboardDesigner.UI.Ribbon;
using System.ComponentModel;
using System.Drawing.Drawing2D;

namespace KeyboardDesigner.UI.Ribbon
{
    internal class RibbonButton : BaseRibbonButton
    {
        /// <summary>
        /// Gate for ResizeToText; setting it true resizes immediately.
        /// </summary>
        private bool _autoSizeEnabled = true;
        [System.ComponentModel.DefaultValueAttribute(true)]
        public bool AutoSizeEnabled
        {
            get { return _autoSizeEnabled; }
            set
            {
                _autoSizeEnabled = value;
                if (AutoSizeEnabled) ResizeToText();
            }
        }

        /// <summary>
        /// ResizeToText only tells GrowOnly apart from the other modes.
        /// </summary>
        private AutoSizeMode _autoSizeMode;

        [System.ComponentModel.DefaultValueAttribute(AutoSizeMode.GrowAndShrink)]
        public AutoSizeMode AutoSizeMode
        {
            get { return _autoSizeMode; }
            set
            {
                _autoSizeMode = value;
                if (AutoSizeEnabled) ResizeToText();
            }
        }

        /// <summary>
        /// Unlike DrawBorder, this setter doesn't rebuild the buffer, so the change appears at the
        /// next state change, focus change or resize.
        /// </summary>
        bool _drawBorderOnHover = false;
        [System.ComponentModel.DefaultValueAttribute(false)]
        public bool DrawBorderOnHover
        {
            get { return _drawBorderOnHover; }
            set { _drawBorderOnHover = value; }
        }

        /// <summary>
        /// Each text change resizes when AutoSizeEnabled is on; empty text leaves the size alone.
        /// </summary>
        public override string Text
        {
            get
            {
                return base.Text;
            }
            set
            {
                base.Text = value;
                ResizeToText();
            }
        }

        /// <summary>
        /// Like DrawBorderOnHover, this setter takes effect only at the next buffer rebuild.
        /// </summary>
        private bool _drawFocusRect = true;
        [System.ComponentModel.DefaultValueAttribute(true)]
        public bool DrawFocusRect
        {
            get { return _drawFocusRect; }
            set { _drawFocusRect = value; }
        }

        private bool _drawBorder = true;
        [System.ComponentModel.DefaultValueAttribute(true)]
        public bool DrawBorder
        {
            get { return _drawBorder; }
            set { _drawBorder = value; PrepareBuffer(); }
        }

        bool _transparent = false;
        [System.ComponentModel.DefaultValueAttribute(false)]
        public bool TransparentBackground
        {
            get
            { return _transparent; }
            set { _transparent = value; PrepareBuffer(); }
        }


        private bool round = false;

        public bool RoundButton
        {
            get { return round; }
            set { round = value; PrepareBuffer(); }
        }

        /// <summary>
        /// Hides Control.Size, so the square rule applies only through a RibbonButton-typed
        /// reference. With RoundButton on, 40×20 becomes 40×40; turning RoundButton on alone does
        /// not reshape the button.
        /// </summary>
        public new Size Size
        {
            get { return base.Size; }
            set
            {
                if (RoundButton) value.Height = value.Width;
                base.Size = value;
                PrepareBuffer();
            }
        }



        /// <summary>
        /// Starts at 50×20 with a transparent background; the AutoSizeEnabled setter runs
        /// ResizeToText here, which returns at once while Text is empty.
        /// </summary>
        public RibbonButton() : base()
        {
            AutoSizeEnabled = true;
            this.BackColor = Color.Transparent;

            this.AutoSize = false;
            Size = new Size(50, 20);
        }


        /// <summary>
        /// Width is the measured string plus horizontal padding plus two pixels per character;
        /// height is the measured height plus vertical padding plus the font's Size. Example: "OK"
        /// measured 24×15, zero padding and a 9-point font give 28×24. Checked case by case, both
        /// GrowOnly and the other modes end with each dimension the larger of the rounded
        /// measurement and MinimumSize; the current Size is never consulted.
        /// </summary>
        private void ResizeToText()
        {
            if (!AutoSizeEnabled) return;
            if (this.Text.Length < 1) return;
            using (var g = CreateGraphics())
            {
                var marginSize = g.MeasureString(Text, this.Font);
                marginSize.Width += Padding.Left + Padding.Right;
                marginSize.Height += Padding.Top + Padding.Bottom;
                marginSize.Width += Text.Length * 2;
                marginSize.Height += this.Font.Size * 1;
                // Sibling layout waits until the new size and buffer exist, then resumes and runs
                // once.
                if (Parent != null) Parent.SuspendLayout();
                var newSize = MinimumSize;
                if (newSize.Width < marginSize.Width || newSize.Height < marginSize.Height)
                {
                    newSize = Size.Round(marginSize);
                }
                if (AutoSizeMode != System.Windows.Forms.AutoSizeMode.GrowOnly)
                {
                    if (newSize.Width > marginSize.Width ||
                        newSize.Height > marginSize.Height)
                    {
                        newSize = Size.Round(marginSize);
                    }
                }
                if (newSize.Width < MinimumSize.Width)
                {
                    newSize.Width = MinimumSize.Width;
                }
                if (newSize.Height < MinimumSize.Height)
                {
                    newSize.Height = MinimumSize.Height;
                }
                // Goes through RibbonButton's own Size setter, so a round button is squared and
                // the buffer rebuilt.
                this.Size = newSize;

                OnResize(EventArgs.Empty);

                if (Parent != null)
                {
                    Parent.ResumeLayout(); Parent.PerformLayout();
                }
            }
        }

        /// <summary>
        /// Disposes the previous bitmap before drawing a fresh one at the current size.
        /// </summary>
        protected override void PrepareBuffer()
        {
            if (_backBuffer != null) _backBuffer.Dispose();
            _backBuffer = null;

            var size = this.Size;
            // At least 2×2, so the bitmap and the width−1 rectangle have positive sizes.
            if (size.Height < 2 || size.Width < 2)
            {
                this.Width = 2;
                this.Height = 2;
            }

            _backBuffer = new Bitmap(this.Width, this.Height, PixelFormat.Format32bppArgb);
            var g = Graphics.FromImage(_backBuffer);
            RenderEngine.SetGraphicQuality(g);

            int radius;
            // One pixel smaller, so the outline's right and bottom edges stay inside the bitmap; a
            // round button's radius is half of it, e.g. 19 for a 40-pixel width.
            Rectangle rectangle = new Rectangle(0, 0, this.Width - 1, this.Height - 1);
            if (RoundButton)
            {
                radius = rectangle.Width / 2;
            }
            else
            {
                radius = CornerRadius;
            }

            // A transparent button paints no background while Normal, only when its state differs.
            if ((!TransparentBackground || State != PushButtonState.Normal))
            {
                RibbonRenderer.PaintButton(g, rectangle, radius, State, BaseColor, BaseHighlightColor, BaseDownColor);
            }

            if (DrawBorder ||
                (this.DrawBorderOnHover && State != PushButtonState.Normal))
            {
                // Gray when pressed, white otherwise.
                RenderEngine.DrawBevelBorder(g, rectangle, (State == PushButtonState.Pressed ? Color.Gray : Color.White), radius);
            }

            // Inset the rectangle for the text
            rectangle.Offset(2, 2);
            rectangle.Width -= 4;
            rectangle.Height -= 4;

            // Paint the focus rect
            if (this.Focused || IsDefault)
            {
                if (DrawFocusRect && this.Enabled)
                {
                    // The default button gets alpha 240 against 200 when only focused.
                    Pen pn = new Pen(Color.FromArgb((IsDefault ? 240 : 200), BaseDownColor), 0.001f);
                    pn.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;

                    g.DrawPath(pn, RenderEngine.CreateRoundRectPath(rectangle, radius));
                    pn.Dispose();
                }
            }

            //文字列を表示

            StringFormat textPosition = new StringFormat();
            // Top/Middle/Bottom map to LineAlignment Near/Center/Far and Left/Center/Right to
            // Alignment Near/Center/Far; BottomRight, for example, gives Far, Far.
            switch (TextAlign)
            {
                case ContentAlignment.BottomCenter:
                    textPosition.Alignment = StringAlignment.Center;
                    textPosition.LineAlignment = StringAlignment.Far;
                    break;
                case ContentAlignment.BottomLeft:
                    textPosition.Alignment = StringAlignment.Near;
                    textPosition.LineAlignment = StringAlignment.Far;
                    break;
                case ContentAlignment.BottomRight:
                    textPosition.Alignment = StringAlignment.Far;
                    textPosition.LineAlignment = StringAlignment.Far;
                    break;
                case ContentAlignment.MiddleCenter:
                    textPosition.Alignment = StringAlignment.Center;
                    textPosition.LineAlignment = StringAlignment.Center;
                    break;
                case ContentAlignment.MiddleLeft:
                    textPosition.Alignment = StringAlignment.Near;
                    textPosition.LineAlignment = StringAlignment.Center;
                    break;
                case ContentAlignment.MiddleRight:
                    textPosition.Alignment = StringAlignment.Far;
                    textPosition.LineAlignment = StringAlignment.Center;
                    break;
                case ContentAlignment.TopCenter:
                    textPosition.Alignment = StringAlignment.Center;
                    textPosition.LineAlignment = StringAlignment.Near;
                    break;
                case ContentAlignment.TopLeft:
                    textPosition.Alignment = StringAlignment.Near;
                    textPosition.LineAlignment = StringAlignment.Near;
                    break;
                case ContentAlignment.TopRight:
                    textPosition.Alignment = StringAlignment.Far;
                    textPosition.LineAlignment = StringAlignment.Near;
                    break;
            }

            // A one-pixel downward shift while pressed gives a pushed-in look.
            if (State == PushButtonState.Pressed)
                rectangle.Offset(0, 1);

            if (this.Enabled)
            {
                g.DrawString(Text, Font, new SolidBrush(ForeColor), rectangle, textPosition);
            }
            else
            {
                // Gray then white one pixel lower-right gives disabled text an etched look.
                g.DrawString(Text, Font, new SolidBrush(SystemColors.GrayText), rectangle, textPosition);

                rectangle.Offset(1, 1);
                g.DrawString(Text, Font, new SolidBrush(Color.White), rectangle, textPosition);
            }

            textPosition.Dispose();

            //画像がセットされていたら、描画する。
            if (Image != null)
            {
                // Drawn after the text at its own size, so it covers overlapping text. Example: a
                // 16×16 image in a 60×24 button gives (22, 4) for MiddleCenter, and (41, 6) for
                // BottomRight with right padding 3 and bottom padding 2.
                int ix = 0, iy = 0;

                switch (ImageAlign)
                {
                    case ContentAlignment.BottomCenter:
                        ix = (this.Width - Image.Width) / 2;
                        iy = this.Height - Image.Height - this.Padding.Bottom;
                        break;
                    case ContentAlignment.BottomLeft:
                        ix = this.Padding.Left;
                        iy = this.Height - Image.Height - this.Padding.Bottom;
                        break;
                    case ContentAlignment.BottomRight:
                        ix = this.Width - Image.Width - this.Padding.Right;
                        iy = this.Height - Image.Height - this.Padding.Bottom;
                        break;
                    case ContentAlignment.MiddleCenter:
                        ix = (this.Width - Image.Width) / 2;
                        iy = (this.Height - Image.Height) / 2;
                        break;
                    case ContentAlignment.MiddleLeft:
                        ix = this.Padding.Left;
                        iy = (this.Height - Image.Height) / 2;
                        break;
                    case ContentAlignment.MiddleRight:
                        ix = this.Width - Image.Width - this.Padding.Right;
                        iy = (this.Height - Image.Height) / 2;
                        break;
                    case ContentAlignment.TopCenter:
                        ix = (this.Width - Image.Width) / 2;
                        iy = this.Padding.Top;
                        break;
                    case ContentAlignment.TopLeft:
                        ix = this.Padding.Left;
                        iy = this.Padding.Top;
                        break;
                    case ContentAlignment.TopRight:
                        ix = this.Width - Image.Width - this.Padding.Right;
                        iy = this.Padding.Top;
                        break;
                }

                g.DrawImage(Image, new Rectangle(ix, iy, Image.Width, Image.Height));

            }
            // Invalidating here means callers of PrepareBuffer never need to invalidate
            // themselves.
            this.Invalidate();
        }


        // Painting.
        protected override void OnPaint(PaintEventArgs e)
        {
            // Only the clip rectangle is copied, pixel for pixel at the same position.
            if (_backBuffer == null) PrepareBuffer();
            e.Graphics.DrawImage(_backBuffer, e.ClipRectangle, e.ClipRectangle, GraphicsUnit.Pixel);
        }
    }
}
