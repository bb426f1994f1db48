/*
 * Turns a ribbon button into a drop-down host. A borderless, topmost ShadowForm wraps a padded
 * panel that shows the control supplied by the assigned IControlDropDownButton. Mouse-down, or the
 * Down key while ShowSplit is on, sets the private state to Pressed and calls DropDown. DropDown
 * raises Opening, resizes the supplied control, places the popup under the button (moving it left
 * or up at the primary screen's edges) and shows it. When the popup loses activation it hides and
 * the button's look is reset, and a flag set there keeps the click that closed it from reopening
 * it.
 */
using DormeTo.Utilities.Controls.Renderer;
using System;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using KeyboardDesigner.UI.Renderer;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.Ribbon;
using VisualStyles = System.Windows.Forms.VisualStyles;

namespace Microsoft.Samples {
    internal class RibbonDropDownButton : RibbonButton, IControlDropDownHost
    {
        /// <summary>
        /// Width in pixels of the arrow strip at the right edge; GetPreferredSize also adds it to
        /// the button's width.
        /// </summary>
        private const int PushButtonWidth = 14;
        /// <summary>
        /// Push state read by this class's OnPaint and hover/focus logic; it is kept apart from the
        /// state BaseRibbonButton tracks for its back buffer.
        /// </summary>
        private VisualStyles.PushButtonState _state;
        /// <summary>
        /// Twice the system 3-D border width; it insets the arrow strip vertically and pads the
        /// preferred width.
        /// </summary>
        private static int BorderSize = System.Windows.Forms.SystemInformation.Border3DSize.Width * 2;


        /// <summary>
        /// Raised first in DropDown, before the supplied control is resized and the popup placed,
        /// so handlers can still change its content.
        /// </summary>
        public event EventHandler Opening;

        /// <summary>
        /// True when the popup closed with the cursor over the button. The popup deactivates before
        /// the button receives the mouse-down, so ShowContextMenuStrip consumes this flag and a
        /// click on the button closes the open popup instead of reopening it.
        /// </summary>
        private bool skipNextOpen;
        private Rectangle dropDownRectangle = new Rectangle();

        // Represents the current state of ButtonItem.ShowSplit property.
        private bool showSplit = true;

        /// <summary>
        /// One popup window per button, created here and afterwards only shown and hidden.
        /// </summary>
        private ShadowForm _hostForm = new ShadowForm();
        private Panel containerPanel = new Panel();

        /// <summary>
        /// StartPosition is Manual because DropDown and OnParentChanged place the popup themselves;
        /// Deactivate is wired so the popup hides as soon as another window takes activation.
        /// </summary>
        public RibbonDropDownButton()
        {
            AutoSize = true;
            _hostForm.FormBorderStyle = FormBorderStyle.None;
            _hostForm.Deactivate += new EventHandler(_hostForm_Deactivate);
            _hostForm.BackColor = KDToolStripRenderer.GetInstance().ColorTable.MenuStripGradientEnd;
            _hostForm.StartPosition = FormStartPosition.Manual;
            _hostForm.ShowInTaskbar = false;
            _hostForm.TopMost = true;

            containerPanel.BorderStyle = BorderStyle.FixedSingle;
            containerPanel.BackColor = Color.Transparent;
            containerPanel.AutoSize = true;
            containerPanel.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            containerPanel.Padding = new Padding(1);
            containerPanel.Margin = new Padding(0);

            _hostForm.Controls.Add(containerPanel);
        }

        private IControlDropDownButton _uiControl;

        /// <summary>
        /// Setting this replaces the popup's content. If a previous supplier exists and the button
        /// sits in a window, that supplier is added to the top-level control viewed as IContainer.
        /// The new supplier's control for this host then fills the panel, and the form starts at
        /// that control's size, never narrower than the button, before auto-sizing. With null, the
        /// panel keeps its old child and DropDown does nothing.
        /// </summary>
        public IControlDropDownButton UIControl
        {
            get
            {
                return _uiControl;
            }
            set
            {
                if (_uiControl != null && this.Parent != null && this.Parent.TopLevelControl != null)
                {
                    ((IContainer)this.Parent.TopLevelControl).Add((IComponent)_uiControl);
                }
                _uiControl = value;
                if (_uiControl != null)
                {
                    Control child = _uiControl.GetUIControl(this);
                    if (child != null)
                    {
                        //とりあえずの大きさ
                        _hostForm.Size = child.Size;
                        if(_hostForm.Width < Width)
                        {
                            _hostForm.Width = Width;
                        }
                        _hostForm.AutoSize = true;
                        _hostForm.AutoSizeMode = AutoSizeMode.GrowAndShrink;

                        // Clearing first leaves exactly one supplied control in the panel when the
                        // supplier is swapped.
                        containerPanel.Controls.Clear();
                        containerPanel.Controls.Add(child);
                    }
                }
            }
        }

        /// <summary>
        /// Runs on loss of activation and from CloseDropDown. It hides the popup, recomputes the
        /// push state from the cursor and focus, and records whether the cursor is over the button.
        /// </summary>
        private void _hostForm_Deactivate(object sender, EventArgs e)
        {
            _hostForm.Hide();
            SetButtonDrawState();
            // The cursor is converted into button coordinates to compare with the client
            // rectangle.
            skipNextOpen = ClientRectangle.Contains(PointToClient(Cursor.Position));
        }

        /// <summary>
        /// Does nothing without a supplier. Example: a 60×20 button at screen (1850, 200), a
        /// 150×300 popup and a 1920×1080 primary screen give a start point of (1850, 220). Because
        /// 1850+150 passes 1920, the popup moves left by 150−60 to 1760, aligning the right edges.
        /// Because 220+300 fits, Y stays. Had it overflowed the bottom, it would move up by 300+20,
        /// ending at the button's top.
        /// </summary>
        public void DropDown()
        {
            if (UIControl != null)
            {
                if (Opening != null)
                    Opening(this, EventArgs.Empty);

                UIControl.ResizeUIControl(Width - 10); //幅のリサイズ
                // Bounds is in the parent's client coordinates, so the parent converts it to
                // screen coordinates; only the primary screen's bounds are checked.
                Point p = Parent.PointToScreen(this.Bounds.Location);
                p.Offset(0, this.Height);

                if (p.X + _hostForm.Width > Screen.PrimaryScreen.Bounds.Right)
                {
                    p.Offset(-(_hostForm.Width - Width), 0);
                }

                if (p.Y + _hostForm.Height > Screen.PrimaryScreen.Bounds.Bottom)
                {
                    p.Offset(0, -(_hostForm.Height + Height));
                }
                _hostForm.Location = p;

                _hostForm.Show();
            }
        }

        /// <summary>
        /// Pre-places the popup under the button when it gets a parent; DropDown repeats this
        /// calculation before every show.
        /// </summary>
        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            if (Parent != null)
            {
                Point p = Parent.PointToScreen(this.Bounds.Location);
                p.Offset(0, this.Height);
                _hostForm.Location = p;
            }

        }

        /// <summary>
        /// Closes through the same path as loss of activation, so the state and skipNextOpen update
        /// the same way, then gives focus back to the form holding the button.
        /// </summary>
        public void CloseDropDown()
        {
            _hostForm_Deactivate(_hostForm, EventArgs.Empty);

            if (Parent != null)
            {
                Form f = Parent.FindForm();
                if (f != null)
                {
                    f.Focus();
                }
            }
        }

        /// <summary>
        /// Write-only. The focus, mouse-down, enter and leave overrides and GetPreferredSize branch
        /// on this value, so a change invalidates the button and relayouts the parent. When false,
        /// those overrides defer to the base button and mouse-down no longer opens the popup.
        /// </summary>
        [System.ComponentModel.DefaultValue(true)]
        public bool ShowSplit
        {
            set
            {
                if (value != showSplit)
                {
                    showSplit = value;
                    Invalidate();
                    if (Parent != null)
                        Parent.PerformLayout();
                }
            }
        }

        /// <summary>
        /// Hides the base State; an equal value is ignored, so repeated hover events cause no
        /// repaint.
        /// </summary>
        private VisualStyles.PushButtonState State
        {
            get
            {
                return _state;
            }
            set
            {
                if (!_state.Equals(value))
                {
                    _state = value;
                    Invalidate();
                }
            }
        }

        /// <summary>
        /// Widens only in split mode with non-empty text whose measured width plus the arrow
        /// exceeds the base width. Example: if Border3DSize.Width were 2, BorderSize is 4 and the
        /// width grows by 14 + 8 = 22 pixels; the height is unchanged.
        /// </summary>
        public override Size GetPreferredSize(Size proposedSize)
        {
            Size s = base.GetPreferredSize(proposedSize);
            if (showSplit && !string.IsNullOrEmpty(Text))
            {
                Size size = TextRenderer.MeasureText(Text, this.Font);
                if (size.Width + PushButtonWidth > s.Width)
                {
                    return s + new Size(PushButtonWidth + BorderSize * 2, 0);
                }
            }
            return s;
        }

        /// <summary>
        /// Marking Down as an input key makes WinForms pass it to OnKeyDown instead of using it for
        /// focus navigation, which Down-to-open needs.
        /// </summary>
        protected override bool IsInputKey(Keys keyData)
        {
            if (keyData.Equals(Keys.Down) && showSplit)
            {
                return true;
            }
            return base.IsInputKey(keyData);
        }

        /// <summary>
        /// In split mode the base handler is skipped; Pressed and Disabled are kept so an open
        /// popup stays drawn as pressed.
        /// </summary>
        protected override void OnGotFocus(EventArgs e)
        {
            if (!showSplit)
            {
                base.OnGotFocus(e);
                return;
            }
            if (!State.Equals(VisualStyles.PushButtonState.Pressed) && !State.Equals(VisualStyles.PushButtonState.Disabled))
            {
                State = VisualStyles.PushButtonState.Default;
            }
        }

        /// <summary>
        /// Down opens the popup first; the base handler then still treats Space as a press.
        /// </summary>
        protected override void OnKeyDown(KeyEventArgs kevent)
        { 
            if (showSplit && kevent.KeyCode.Equals(Keys.Down))
            {
                ShowContextMenuStrip();
            }
            base.OnKeyDown(kevent);
        }

        /// <summary>
        /// Releasing Space with no mouse button held returns this class's state to Normal; the base
        /// handler still decides whether a click fires.
        /// </summary>
        protected override void OnKeyUp(KeyEventArgs kevent)
        { 
            if (kevent.KeyCode.Equals(Keys.Space) && Control.MouseButtons.Equals(MouseButtons.None))
            {
                State = VisualStyles.PushButtonState.Normal;
            }
            base.OnKeyUp(kevent);
        }

        protected override void OnLostFocus(EventArgs e)
        {
            if (!showSplit)
            {
                base.OnLostFocus(e);
                return;
            }
            if (!State.Equals(VisualStyles.PushButtonState.Pressed) && !State.Equals(VisualStyles.PushButtonState.Disabled))
            {
                State = VisualStyles.PushButtonState.Normal;
            }
        }

        /// <summary>
        /// In split mode any mouse button opens the popup, and the base handler, which would set
        /// its own pressed state and take focus, is skipped.
        /// </summary>
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (!showSplit)
            {
                base.OnMouseDown(e);
                return;
            }
            ShowContextMenuStrip();
        }

        protected override void OnMouseEnter(EventArgs e)
        {
            if (!showSplit)
            {
                base.OnMouseEnter(e);
                return;
            }
            if (!State.Equals(VisualStyles.PushButtonState.Pressed) && !State.Equals(VisualStyles.PushButtonState.Disabled))
            {
                State = VisualStyles.PushButtonState.Hot;
            }
        }

        /// <summary>
        /// A focused button falls back to Default, others to Normal.
        /// </summary>
        protected override void OnMouseLeave(EventArgs e)
        {
            if (!showSplit)
            {
                base.OnMouseLeave(e);
                return;
            }
            if (!State.Equals(VisualStyles.PushButtonState.Pressed) && !State.Equals(VisualStyles.PushButtonState.Disabled))
            {
                if (Focused)
                {
                    State = VisualStyles.PushButtonState.Default;
                }
                else
                {
                    State = VisualStyles.PushButtonState.Normal;
                }
            }
        }

        /// <summary>
        /// Without a supplier no popup deactivation will reset the Pressed state set on mouse-down,
        /// so the state is reset here on release.
        /// </summary>
        protected override void OnMouseUp(MouseEventArgs mevent)
        {
            if (UIControl == null)
            {
                SetButtonDrawState();
            }

            base.OnMouseUp(mevent);
        }

        /// <summary>
        /// Paints directly from this class's State instead of RibbonButton's back buffer:
        /// background, white bevel border, arrow strip, dashed focus outline and text. No Image is
        /// drawn here.
        /// </summary>
        protected override void OnPaint(PaintEventArgs pevent)
        {
            #region ボタン本来の描画
            Size size = Size;
            // Grown to 2×2 so the width−1 by height−1 rectangle below is never empty or negative.
            if (size.Height < 2 || size.Width < 2)
            {
                this.Width = 2;
                this.Height = 2;
            }

            var g = pevent.Graphics;

            RenderEngine.SetGraphicQuality(g);

            int radius;
            Rectangle rectangle = new Rectangle(0, 0, this.Width - 1, this.Height - 1);
            if (RoundButton)
            {
                radius = rectangle.Width / 2;
            }
            else
            {
                radius = CornerRadius;
            }

            if ((!TransparentBackground || State != VisualStyles.PushButtonState.Normal))
            {
                RibbonRenderer.PaintButton(g, rectangle, radius, State, BaseColor, BaseHighlightColor, BaseDownColor);
            }

            if (DrawBorder ||
                (this.DrawBorderOnHover && State != VisualStyles.PushButtonState.Normal))
            {
                RenderEngine.DrawBevelBorder(g, rectangle, Color.White, radius);
            }

            var clientRect = this.ClientRectangle;
            // Example: a 60×20 client area with BorderSize 4 gives a strip at x 45, y 4, 14 wide
            // and 12 high.
            dropDownRectangle = new Rectangle(clientRect.Right - PushButtonWidth - 1, BorderSize, PushButtonWidth, clientRect.Height - BorderSize * 2);

            // Inset the rectangle for the text
            rectangle.Offset(2, 2);
            rectangle.Width -= 4;
            rectangle.Height -= 4;

            PaintArrow(g, dropDownRectangle);
            TextFormatFlags format = TextFormatFlags.VerticalCenter;
            format |= TextFormatFlags.NoPrefix;

            // The default button's outline uses alpha 240 against 200 for a merely focused one, so
            // it shows stronger.
            if (this.Focused || IsDefault)
            {
                if (DrawFocusRect && this.Enabled)
                {
                    Pen pn = new Pen(Color.FromArgb((IsDefault ? 240 : 200), BaseDownColor), 0.001f);
                    pn.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;

                    g.DrawPath(pn, RenderEngine.CreateRoundRectPath(rectangle, radius));
                    pn.Dispose();

                }
            }

            if (!string.IsNullOrEmpty(Text))
            {
                if (State == VisualStyles.PushButtonState.Pressed)
                    rectangle.Offset(0, 1);

                if (this.Enabled)
                {
                    System.Windows.Forms.TextRenderer.DrawText(g, Text, this.Font, rectangle, this.ForeColor, format);
                }
                else
                {
                    // Gray text with a white copy one pixel lower-right gives disabled text an
                    // etched look.
                    System.Windows.Forms.TextRenderer.DrawText(g, Text, this.Font, rectangle, SystemColors.GrayText, format);

                    rectangle.Offset(1, 1);
                    System.Windows.Forms.TextRenderer.DrawText(g, Text, this.Font, rectangle, Color.White, format);
                }
            }
            #endregion
        }


        /// <summary>
        /// Example: the 45, 4, 14×12 strip gives a middle of (52, 10); the even width adds nothing,
        /// so the triangle is (50, 9), (55, 9), (52, 12).
        /// </summary>
        private void PaintArrow(Graphics g, Rectangle dropDownRect)
        {
            Point middle = new Point(Convert.ToInt32(dropDownRect.Left + dropDownRect.Width / 2),
                                        Convert.ToInt32(dropDownRect.Top + dropDownRect.Height / 2));
            middle.X += dropDownRect.Width % 2; // the arrow poins are calculated using uneven numbers so compensate

            Point[] arrow = new Point[]{
                                                   new Point(middle.X - 2, middle.Y - 1),
                                                   new Point(middle.X + 3, middle.Y - 1),
                                                   new Point(middle.X, middle.Y + 2)};

            g.FillPolygon(this.Enabled ? SystemBrushes.ControlText : SystemBrushes.GrayText, arrow);
        }

        /// <summary>
        /// The single opening path for mouse and keyboard. It sets Pressed before showing, so the
        /// button stays drawn pressed while the popup is open.
        /// </summary>
        private void ShowContextMenuStrip()
        {
            if (skipNextOpen)
            {
                skipNextOpen = false; // We were just re-opened after being closed in this 
                // cycle due to PopupClose so just exit without opening. (VSWhidbey 98946)
                return;
            }
            State = VisualStyles.PushButtonState.Pressed;

            DropDown();

        }

        /// <summary>
        /// Needs a parent, because Bounds is in parent coordinates; hover wins over focus, and
        /// focus over Normal.
        /// </summary>
        private void SetButtonDrawState()
        {
            if (Bounds.Contains(Parent.PointToClient(Cursor.Position)))
            {
                State = VisualStyles.PushButtonState.Hot;
            }
            else if (Focused)
            {
                State = VisualStyles.PushButtonState.Default;
            }
            else
            {
                State = VisualStyles.PushButtonState.Normal;
            }
        }
    }
}
