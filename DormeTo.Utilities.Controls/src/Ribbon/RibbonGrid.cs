/*
 * A DataGridView subclass that paints ribbon-style column and row headers over the standard
 * drawing and turns the Enter key into an EnterPressed event. OnPaint first lets the grid draw
 * itself. It then covers the column header band with a ribbon gradient and a border, and redraws
 * each visible column's header text on top. OnRowPostPaint does the same for each row's header
 * cell, using a darker base colour when the row is selected. ProcessCmdKey catches a bare Enter
 * before the grid's own key handling sees it.
 */
#region Namespaces

using System.Drawing;
using System.Windows.Forms;
using System.Security.Permissions;

using DormeTo.Utilities.Controls.Renderer;

#endregion

namespace DormeTo.Utilities.Controls.Ribbon
{
    #region class RibbonGrid

    /// <summary>
    /// This class is the grid for the parts per package control matrix
    /// </summary>
    public class RibbonGrid : DataGridView
    {
        #region event enterpress

        /// <summary>
        /// Occurs when user presses the "Enter" key
        /// </summary>
        public event System.EventHandler EnterPressed;

        #endregion event enterpress

        #region constructor

        // Constructor    
        //-------------
        public RibbonGrid()
        {
            // These styles make the grid paint through OnPaint into a buffer, so the base drawing
            // and the header overpainting below reach the screen together.
            SetStyle(ControlStyles.UserPaint, true);
            SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            SetStyle(ControlStyles.DoubleBuffer, true);
            SetStyle(ControlStyles.ResizeRedraw, true);
            SetStyle(ControlStyles.OptimizedDoubleBuffer, true);
        }

        #endregion constructor

        #region overridden event implementations

        // ==========================
        // Overridden event functions
        // ==========================
        #region OnPaint

        /// <summary>
        /// Overridden OnPaint
        /// </summary>
        /// <param name="e"></param>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);

            // The ribbon starts at x = -1 and spans Width - 1, with height ColumnHeadersHeight -
            // 1. The border then covers the full width from (0, 0) at the same height.
            RibbonRenderer.PaintRibbon(e.Graphics, new Rectangle(-1, 0, this.Width - 1, this.ColumnHeadersHeight - 1), 1.0F, SystemColors.Control, Color.White);
            RenderEngine.DrawBorder(e.Graphics, new Rectangle(0, 0, this.Width, this.ColumnHeadersHeight - 1), 1, 1.0F, SystemColors.ControlDarkDark, true);

            // The header text must be redrawn because the ribbon above paints over the grid's own
            // header text; here it is centred vertically and left-aligned.
            StringFormat sf = new StringFormat();
            sf.LineAlignment = StringAlignment.Center;
            sf.Alignment = StringAlignment.Near;

            foreach (DataGridViewColumn c in this.Columns)
            {
                if (c.Visible == true)
                {
                    // Row index -1 selects the column header cell, and cutOverflow true clips it
                    // to the visible part, so a column scrolled fully out of view gets an empty
                    // rectangle.
                    e.Graphics.DrawString(c.HeaderText, this.Font, Brushes.Black, this.GetCellDisplayRectangle(this.Columns.IndexOf(c), -1, true), sf);
                }
            }

            // The StringFormat is disposed by hand because it is created without a using block.
            sf.Dispose();
        }

        #endregion OnPaint

        #region OnRowPostPaint

        /// <summary>
        /// Overridden OnRowPostPaint
        /// </summary>
        /// <param name="e"></param>
        protected override void OnRowPostPaint(DataGridViewRowPostPaintEventArgs e)
        {
            base.OnRowPostPaint(e);

            // Selection is a flag inside State, so it is masked out rather than compared for
            // equality.
            if ((e.State & DataGridViewElementStates.Selected) == DataGridViewElementStates.Selected)
            {
                // The row header ribbon mirrors the column header: x = -1, width RowHeadersWidth +
                // 1, one pixel shorter than the row; selected rows use ControlDark as the base
                // colour.
                RibbonRenderer.PaintRibbon(e.Graphics, new Rectangle(-1, e.RowBounds.Top, this.RowHeadersWidth + 1, e.RowBounds.Height - 1), 1.0F, SystemColors.ControlDark, Color.White);
            }
            else
            {
                RibbonRenderer.PaintRibbon(e.Graphics, new Rectangle(-1, e.RowBounds.Top, this.RowHeadersWidth + 1, e.RowBounds.Height - 1), 1.0F, SystemColors.Control, Color.White);
            }
            // The border starts at x = 0 and matches RowHeadersWidth exactly, again one pixel
            // shorter than the row.
            RenderEngine.DrawBorder(e.Graphics, new Rectangle(0, e.RowBounds.Top, this.RowHeadersWidth, e.RowBounds.Height - 1), 1, 1.0F, SystemColors.ControlDarkDark, true);
        }

        #endregion OnRowPostPaint

        #region ProcessCmdKey

        /// <summary>
        /// Overridden ProcessCmdKey
        /// </summary>
        /// <param name="msg"></param>
        /// <param name="keyData"></param>
        /// <returns></returns>
        [SecurityPermission(SecurityAction.LinkDemand, Flags = SecurityPermissionFlag.UnmanagedCode)]
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            // Only a bare Enter matches; Shift+Enter and Ctrl+Enter carry modifier bits and fall
            // through to the base grid.
            if (keyData == (Keys.Enter))
            {
                if (EnterPressed != null)
                { EnterPressed(this, System.EventArgs.Empty); }
                
                // Returning true marks the key as handled even when no one subscribes, so the
                // grid's default Enter handling never runs.
                return true;
            }
            return base.ProcessCmdKey(ref msg, keyData);
        }

        #endregion ProcessCmdKey

        #endregion overridden event implementations
    }

    #endregion RibbonGrid
}
