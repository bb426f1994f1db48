/*
 * Button that cannot take focus and draws itself flat: with Selectable turned off, a click leaves
 * focus where it was, and OnPaint replaces the default drawing with a filled background, a flat
 * border and centred text.
 */
using System;
using System.Windows.Forms;
using System.Drawing;

namespace RUA_Interface
{
    class NoFocusCueButton: Button 
    {
        
        public NoFocusCueButton () : base()
        {
            this.SetStyle(ControlStyles.Selectable, false);
            this.PreviewKeyDown += new PreviewKeyDownEventHandler(NoFocusCueButton_PreviewKeyDown);
        }

        /// <summary>
        /// Marking the arrow keys and Space as input keys sends them to the key events instead of
        /// letting them act as dialog navigation keys.
        /// </summary>
        private void NoFocusCueButton_PreviewKeyDown(Object sender, PreviewKeyDownEventArgs e)
        {
            if (           e.KeyCode == Keys.Up
                     || e.KeyCode == Keys.Down
                     || e.KeyCode == Keys.Left
                     || e.KeyCode == Keys.Right
                     || e.KeyCode == Keys.Space)
            {
                e.IsInputKey = true;
            }
        }

        /// <summary>
        /// With no base.OnPaint call, neither visual styles nor a focus rectangle are drawn; the
        /// text is centred across the whole client area in the control's own fore colour.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            // draw the button background using the background color for the button.
            SolidBrush backBrush = new SolidBrush(BackColor);
            SolidBrush foreBrush = new SolidBrush(ForeColor);
            e.Graphics.FillRectangle(backBrush, ClientRectangle);

            // draw the border of the button.
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.Flat);

            // Format the text for center alignment.
            StringFormat drawFormat = new StringFormat();
            drawFormat.LineAlignment = StringAlignment.Center;
            drawFormat.Alignment = StringAlignment.Center;

            e.Graphics.DrawString(Text, Font, foreBrush, new RectangleF(ClientRectangle.X, ClientRectangle.Y,
                 ClientRectangle.Width, ClientRectangle.Height), drawFormat);
        }
    }
}
