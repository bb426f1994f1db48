/*
 * Gives the ribbon controls push-button behaviour. Mouse and Space-key events move a
 * Normal/Hot/Pressed state, and each change calls PrepareBuffer, which derived classes override to
 * redraw their cached image. A mouse click, or releasing Space while pressed, goes through
 * PerformClick to the public Click delegate. IButtonControl lets a form mark the button as
 * default, which sets the IsDefault flag used when drawing.
 */
using DormeTo.Utilities.Controls.Ribbon;
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;

namespace KeyboardDesigner.UI.Ribbon
{
    internal abstract class BaseRibbonButton : BaseRibbonControl, IButtonControl
    {
        private bool _isDefault = false;
        private DialogResult _result;
        /// <summary>
        /// A plain delegate field rather than an event, so any holder can assign or invoke it;
        /// PerformClick calls it only when set.
        /// </summary>
        public EventHandler Click;
        private Color m_baseDownColor = SystemColors.ControlDarkDark;
        private PushButtonState m_state = PushButtonState.Normal;


        protected BaseRibbonButton() : base()
        {

            // BaseColor and BaseHighlightColor live on BaseRibbonControl; here they start as
            // system control colors.
            BaseColor = SystemColors.Control;
            BaseHighlightColor = SystemColors.ControlLightLight;
        }

        protected PushButtonState State { get { return m_state; } }


        /// <summary>
        /// Rebuilds at once so a new pressed color shows without waiting for a state change.
        /// </summary>
        public Color BaseDownColor { get { return m_baseDownColor; } set { m_baseDownColor = value; PrepareBuffer(); } }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space && m_state != PushButtonState.Pressed)
            {
                m_state = PushButtonState.Pressed;
                PrepareBuffer();
            }
            base.OnKeyDown(e);
        }

        /// <summary>
        /// A keyboard click needs Space pressed and then released here: OnKeyDown sets Pressed, and
        /// this handler clicks only if the state is still Pressed. Releasing any key then returns
        /// the state to Normal.
        /// </summary>
        protected override void OnKeyUp(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space && State == PushButtonState.Pressed)
                PerformClick();

            if (m_state != PushButtonState.Normal)
            {
                m_state = PushButtonState.Normal;
                PrepareBuffer();
            }
            base.OnKeyUp(e);
        }

        /// <summary>
        /// try/finally makes the base handler and its event run even if rebuilding the buffer
        /// throws; the handlers below follow the same pattern.
        /// </summary>
        protected override void OnEnabledChanged(EventArgs e)
        {
            try
            {
                PrepareBuffer();
            }
            finally
            {
                base.OnEnabledChanged(e);
            }
        }

        /// <summary>
        /// Taking focus runs OnGotFocus, which rebuilds the buffer with the new Pressed state, so
        /// the rebuild is done directly only when already focused.
        /// </summary>
        protected override void OnMouseDown(MouseEventArgs e)
        {
            try
            {
                m_state = PushButtonState.Pressed;

                if (!this.Focused)
                {
                    this.Focus();
                }
                else
                {
                    PrepareBuffer();
                }
            }
            finally
            {
                base.OnMouseDown(e);
            }
        }


        protected override void OnResize(EventArgs e)
        {
            try
            {
                PrepareBuffer();
            }
            finally
            {
                base.OnResize(e);
            }
        }

        protected override void OnGotFocus(EventArgs e)
        {
            try
            {
                PrepareBuffer();
            }
            finally
            {
                base.OnGotFocus(e);
            }
        }

        protected override void OnLostFocus(EventArgs e)
        {
            try
            {
                PrepareBuffer();
            }
            finally
            {
                base.OnLostFocus(e);
            }
        }

        /// <summary>
        /// Moves to Hot only with no mouse button held, so dragging after a press keeps Pressed,
        /// and only on change, so plain movement doesn't rebuild every time.
        /// </summary>
        protected override void OnMouseMove(MouseEventArgs e)
        {
            try
            {
                if (m_state != PushButtonState.Hot && e.Button == System.Windows.Forms.MouseButtons.None)
                {
                    m_state = PushButtonState.Hot;
                    PrepareBuffer();
                }
            }
            finally
            {
                base.OnMouseMove(e);
            }
        }

        protected override void OnMouseEnter(EventArgs e)
        {
            try
            {
                m_state = PushButtonState.Hot;
                PrepareBuffer();
            }
            finally
            {
                base.OnMouseEnter(e);
            }
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            try
            {
                m_state = PushButtonState.Normal;
                PrepareBuffer();
            }
            finally
            {
                base.OnMouseLeave(e);
            }
        }


        /// <summary>
        /// Fires Click for each mouse click, regardless of the Pressed state.
        /// </summary>
        protected override void OnMouseClick(MouseEventArgs e)
        {
            PerformClick();
            base.OnMouseClick(e);
        }


        protected bool IsDefault
        {
            get
            {
                return _isDefault;
            }
            private set
            {
                _isDefault = value;
            }
        }


        #region IButtonControl Members

        public DialogResult DialogResult
        {
            get
            {
                return _result;
            }
            set
            {
                _result = value;
            }
        }

        /// <summary>
        /// Called by the containing form when it makes this its default button; derived classes
        /// draw a stronger focus outline for it.
        /// </summary>
        public void NotifyDefault(bool value)
        {
            IsDefault = value;
            PrepareBuffer();
        }

        public void PerformClick()
        {
            if (Click != null) Click(this, EventArgs.Empty);
        }

        #endregion
    }

    
}
