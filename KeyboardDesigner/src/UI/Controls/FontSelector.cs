/*
 * A drop-down list of font names that, when owner drawing is enabled, measures and paints each
 * entry in the typeface it names. SetFonts replaces the items, and the control keeps them sorted.
 * The measure and draw overrides then read each item's text back as the font family used to render
 * it.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace KeyboardDesigner.UI.Controls
{
    /// <summary>
    /// Font Selector
    /// </summary>
    internal class FontSelector : ComboBox
    {
        /// <summary>
        /// Starts at the default drop-down width and only grows when a measured entry is wider.
        /// </summary>
        private int maxWidth;
        public FontSelector()
        {
            SetStyle(ControlStyles.DoubleBuffer, true);
            // DropDownList stops free typing, so a selection can only be one of the supplied
            // names.
            this.DropDownStyle = ComboBoxStyle.DropDownList;
            this.FlatStyle = FlatStyle.Popup;
            this.Sorted = true;
            this.maxWidth = this.DropDownWidth;
        }
        /// <summary>
        /// Set Fonts
        /// </summary>
        public void SetFonts(string[] fontNames)
        {
            // Clearing first makes a repeat call replace the list rather than append to it; an
            // empty array leaves the list empty.
            this.Items.Clear();
            foreach (string fontName in fontNames)
            {
                this.Items.Add(fontName);
            }
        }
        protected override void OnMeasureItem(MeasureItemEventArgs e)
        {
            // An index of -1 means there is no item, so only real entries are sized.
            if (e.Index > -1)
            {
                string fontName = this.Items[e.Index].ToString();
                SizeF stringSize = e.Graphics.MeasureString(fontName, new Font(fontName, 9f));
                // Adds 4 pixels of padding, so a measured height of 13.6 gives an item height of
                // 17.
                e.ItemHeight = (int)stringSize.Height + 4;
                e.ItemWidth = (int)stringSize.Width;
                if (stringSize.Width > maxWidth)
                {
                    maxWidth = (int)stringSize.Width;
                }
            }
            base.OnMeasureItem(e);
        }
        protected override void OnDropDown(EventArgs e)
        {
            // Set to a fixed 200 pixels each time the list opens.
            this.DropDownWidth = 200;
            base.OnDropDown(e);
        }
        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            if (e.Index > -1)
            {
                string fontName = this.Items[e.Index].ToString();
                Font f = new Font(fontName, 10f);
                Color backColor;
                Color foreColor;

                // The focused item swaps the control's foreground and background colours to show
                // it as highlighted.
                if ((e.State & DrawItemState.Focus) == DrawItemState.Focus)
                {
                    backColor = this.ForeColor;
                    foreColor = this.BackColor;
                }
                else
                {
                    foreColor = this.ForeColor;
                    backColor = this.BackColor;
                }

                e.Graphics.FillRectangle(new SolidBrush(backColor), e.Bounds);
                e.Graphics.DrawString(fontName, f, new SolidBrush(foreColor), (RectangleF)e.Bounds);
                f.Dispose();
            }
            base.OnDrawItem(e);
        }
    }
}
