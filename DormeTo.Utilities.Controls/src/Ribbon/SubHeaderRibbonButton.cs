#region Namespaces

using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;

using DormeTo.Utilities.Controls.Renderer;

#endregion

namespace DormeTo.Utilities.Controls.Ribbon
{
    /// <summary>
    /// A ribbon-style push button for sub headers and wizard button bars. It can serve as a form's
    /// AcceptButton or CancelButton and, with AutoSizeEnabled, grows to fit its text.
    /// </summary>
    public class SubHeaderRibbonButton : BaseRibbonControl, IButtonControl
    {
        private PushButtonState _state = PushButtonState.Normal;
        private Color _baseDownColor = SystemColors.ControlDark;
        private bool _roundButton;
        private bool _autoSizeEnabled = true;
        private bool _isDefault;

        public SubHeaderRibbonButton()
        {
            BackColor = Color.Transparent;
            Size = new Size(80, 24);
        }

        public Color BaseDownColor
        {
            get { return _baseDownColor; }
            set { _baseDownColor = value; PrepareBuffer(); }
        }

        /// <summary>
        /// A round button uses half its width as corner radius.
        /// </summary>
        [DefaultValue(false)]
        public bool RoundButton
        {
            get { return _roundButton; }
            set { _roundButton = value; PrepareBuffer(); }
        }

        /// <summary>
        /// When true, the button widens to fit its text (never below MinimumSize).
        /// </summary>
        [DefaultValue(true)]
        public bool AutoSizeEnabled
        {
            get { return _autoSizeEnabled; }
            set { _autoSizeEnabled = value; ResizeToText(); }
        }

        [DefaultValue(false)]
        public bool UseVisualStyleBackColor { get; set; }

        /// <summary>
        /// Repaints the button from its current state and texts.
        /// </summary>
        public void Redraw()
        {
            ResizeToText();
            PrepareBuffer();
        }

        private void ResizeToText()
        {
            if (!_autoSizeEnabled || string.IsNullOrEmpty(Text))
            {
                return;
            }
            Size text = TextRenderer.MeasureText(Text, Font);
            Width = Math.Max(MinimumSize.Width, text.Width + Padding.Horizontal + 16);
        }

        protected override void PrepareBuffer()
        {
            base.PrepareBuffer();
            if (Width < 2 || Height < 2)
            {
                return;
            }
            _backBuffer = new Bitmap(Width, Height);
            using (Graphics g = Graphics.FromImage(_backBuffer))
            {
                RenderEngine.SetGraphicQuality(g);
                Rectangle rect = new Rectangle(0, 0, Width - 1, Height - 1);
                int radius = _roundButton ? rect.Width / 2 : CornerRadius;
                PushButtonState state = Enabled ? _state : PushButtonState.Disabled;
                RibbonRenderer.PaintButton(g, rect, radius, state, BaseColor, BaseHighlightColor, BaseDownColor);
                RenderEngine.DrawBevelBorder(g, rect, state == PushButtonState.Pressed ? Color.Gray : Color.White, radius);
                if ((Focused || _isDefault) && Enabled)
                {
                    rect.Inflate(-3, -3);
                    using (Pen pen = new Pen(Color.FromArgb(_isDefault ? 240 : 200, BaseDownColor)))
                    using (var path = RenderEngine.CreateRoundRectPath(rect, radius))
                    {
                        pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;
                        g.DrawPath(pen, path);
                    }
                }
                using (StringFormat sf = RenderEngine.StringFormat)
                using (Brush brush = new SolidBrush(Enabled ? ForeColor : SystemColors.GrayText))
                {
                    g.DrawString(Text, Font, brush, new Rectangle(0, 0, Width, Height), sf);
                }
            }
        }

        private void SetState(PushButtonState state)
        {
            if (_state != state)
            {
                _state = state;
                PrepareBuffer();
            }
        }

        protected override void OnMouseEnter(EventArgs e)
        {
            SetState(PushButtonState.Hot);
            base.OnMouseEnter(e);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            SetState(PushButtonState.Normal);
            base.OnMouseLeave(e);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                Focus();
                SetState(PushButtonState.Pressed);
            }
            base.OnMouseDown(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            SetState(ClientRectangle.Contains(e.Location) ? PushButtonState.Hot : PushButtonState.Normal);
            base.OnMouseUp(e);
        }

        protected override void OnKeyUp(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
            {
                PerformClick();
            }
            base.OnKeyUp(e);
        }

        protected override void OnEnabledChanged(EventArgs e)
        {
            PrepareBuffer();
            base.OnEnabledChanged(e);
        }

        protected override void OnGotFocus(EventArgs e)
        {
            PrepareBuffer();
            base.OnGotFocus(e);
        }

        protected override void OnLostFocus(EventArgs e)
        {
            PrepareBuffer();
            base.OnLostFocus(e);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            ResizeToText();
            base.OnTextChanged(e);
        }

        #region IButtonControl Members

        [DefaultValue(DialogResult.None)]
        public DialogResult DialogResult { get; set; }

        public void NotifyDefault(bool value)
        {
            _isDefault = value;
            PrepareBuffer();
        }

        public void PerformClick()
        {
            if (CanSelect)
            {
                OnClick(EventArgs.Empty);
            }
        }

        #endregion
    }
}
