using System;
using System.Windows.Forms;

namespace KeyboardDesigner.UI.Controls
{
    /// <summary>
    /// A basic listbox that can show hover styles when the mouse moves over it
    /// </summary>
    internal class HotTrackListBox : ListBox
    {
        /// <summary>
        /// Starts at 0, so the first item is drawn hot before the mouse has moved.
        /// </summary>
        private int _hoverIndex;

        /// <summary>
        /// Creates a new instance of this control
        /// </summary>
        public HotTrackListBox()
        {
            // UserPaint makes the OnPaint override run instead of native drawing; the other two
            // styles skip background erasing and buffer the paint to limit flicker.
            SetStyle(ControlStyles.UserPaint, true);
            SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            SetStyle(ControlStyles.OptimizedDoubleBuffer, true);
        }

        /// <summary>
        /// Gets/sets which item in the list is currently hovered over
        /// </summary>
        public int HoverIndex
        {
            get
            {
                return _hoverIndex;
            }

            set
            {
                _hoverIndex = value;
            }
        }

        /// <summary>
        /// Paints the list box
        /// </summary>
        /// <param name="e">The parameters of the paint event</param>
        protected override void OnPaint(PaintEventArgs e)
        {
            for (int i = 0; i < Items.Count; i++)
            {
                // Each item is drawn as HotLight or Default only, so selection state never reaches
                // DrawItem handlers.
                OnDrawItem(new DrawItemEventArgs(e.Graphics,
                                                 Font,
                                                 GetItemRectangle(i),
                                                 i,
                                                 i == HoverIndex
                                                     ? DrawItemState.HotLight
                                                     : DrawItemState.Default));
            }
        }

        /// <summary>
        /// Handles the mouse moving over the control
        /// </summary>
        /// <param name="e">Event handler parameters</param>
        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);

            // Counted from the control's top edge: with ItemHeight 16 and Y 40, 40/16 = 2.5 floors
            // to row 2, which is offset by TopIndex to give the item index.
            int? tmpItemIndex = (int)Math.Floor(e.Y / (decimal)ItemHeight) + TopIndex;
            // Repaint only when the index changes, not on every move; points below the last item
            // leave HoverIndex unchanged.
            if (tmpItemIndex < Items.Count && tmpItemIndex != null && HoverIndex != tmpItemIndex)
            {
                HoverIndex = tmpItemIndex.Value;
                Invalidate();
            }
        }
    }
}
