using System;
using System.Drawing;
using System.Windows.Forms;

namespace LAC.UI.Controls
{
    /// <summary>
    /// The wait indicator the wizard shows while it checks the licence: an (animated) image with a
    /// message beside it, inside an optional border.
    /// </summary>
    internal class PictureProgress : Control
    {
        private Image m_AnimImage;
        private string m_Message = string.Empty;
        private BorderStyle m_BorderStyle = BorderStyle.None;

        public PictureProgress()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint | ControlStyles.SupportsTransparentBackColor, true);
        }

        public Image AnimImage
        {
            get { return m_AnimImage; }
            set
            {
                if (m_AnimImage != null && ImageAnimator.CanAnimate(m_AnimImage)) ImageAnimator.StopAnimate(m_AnimImage, OnFrameChanged);
                m_AnimImage = value;
                if (m_AnimImage != null && ImageAnimator.CanAnimate(m_AnimImage)) ImageAnimator.Animate(m_AnimImage, OnFrameChanged);
                Invalidate();
            }
        }

        public string Message
        {
            get { return m_Message; }
            set { m_Message = value ?? string.Empty; Invalidate(); }
        }

        public BorderStyle BorderStyle
        {
            get { return m_BorderStyle; }
            set { m_BorderStyle = value; Invalidate(); }
        }

        private void OnFrameChanged(object sender, EventArgs e)
        {
            if (IsHandleCreated && !IsDisposed) BeginInvoke(new MethodInvoker(Invalidate));
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int textLeft = 10;
            if (m_AnimImage != null)
            {
                ImageAnimator.UpdateFrames(m_AnimImage);
                e.Graphics.DrawImage(m_AnimImage, 10, (Height - m_AnimImage.Height) / 2, m_AnimImage.Width, m_AnimImage.Height);
                textLeft += m_AnimImage.Width + 10;
            }
            TextRenderer.DrawText(e.Graphics, m_Message, Font, new Rectangle(textLeft, 0, Width - textLeft - 5, Height), ForeColor,
                TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
            if (m_BorderStyle == BorderStyle.FixedSingle)
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
            else if (m_BorderStyle == BorderStyle.Fixed3D)
                ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.Sunken);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) AnimImage = null;
            base.Dispose(disposing);
        }
    }
}
