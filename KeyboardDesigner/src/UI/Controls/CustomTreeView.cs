/*
 * Draws a tree view entirely by hand: each node is painted as a full-width row, with separate
 * styles for hover, selection and untagged nodes. Nodes whose Tag is null act as group headers:
 * they paint bold on dark gray, refuse to collapse, and clicks on them are ignored. A click on a
 * tagged node selects it and raises ItemSelected afterwards through BeginInvoke. Mouse movement
 * records the tagged node under the pointer and repaints when it changes. OnPaint clears the
 * surface and walks every node recursively through DrawNodes into OnDrawNode.
 */
using DormeTo.Utilities.Controls.Renderer;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using KeyboardDesigner.UI.Renderer;

namespace KeyboardDesigner.UI.Controls
{
	class CustomTreeView : TreeView
	{
        public event EventHandler<TreeViewEventArgs> ItemSelected;
        /// <summary>
        /// Last tagged node found under the pointer; OnDrawNode gives it the hover colours.
        /// </summary>
        TreeNode hoverNode;
        private StringAlignment _alignMent = StringAlignment.Center;
        /// <summary>
        /// Write-only; the stored value becomes the horizontal text alignment in OnDrawNode.
        /// </summary>
        [DefaultValue(StringAlignment.Center)]
        public StringAlignment Alignment
        {
            set
            {
                _alignMent = value;
            }
        }

		public CustomTreeView()
		{
			DrawMode = TreeViewDrawMode.OwnerDrawAll;

			// UserPaint together with OwnerDrawAll routes all drawing through the OnPaint override
			// below instead of the native control.
			SetStyle(ControlStyles.UserPaint, true);
			SetStyle(ControlStyles.AllPaintingInWmPaint, true);
			SetStyle(ControlStyles.DoubleBuffer, true);
			SetStyle(ControlStyles.OptimizedDoubleBuffer, true);

			ShowLines = false;
			ShowRootLines = false;
			ShowPlusMinus = false;
			HideSelection = false;
			Indent = 0;
		}

		protected override void OnBeforeCollapse(TreeViewCancelEventArgs e)
		{
			// Header nodes stay expanded so their children are always listed.
			if (e.Node.Tag == null)
			{
				e.Cancel = true;
			}

			base.OnBeforeCollapse(e);
		}
		protected override void OnMouseClick(MouseEventArgs e)
		{
			base.OnMouseClick(e);
			// Hit-test the click point so only clicks that land on a node count.
			TreeViewHitTestInfo info = this.HitTest(e.Location);
			if (info.Node != null)
			{
				if (info.Node.Tag != null)
				{
					this.SelectedNode = info.Node;
					if (ItemSelected != null)
					{
						// The handler is queued to run after the click message has been processed,
						// and it receives the hit-tested node captured here.
						this.BeginInvoke(new MethodInvoker(() =>
						{
							ItemSelected.Invoke(this, new TreeViewEventArgs(info.Node));
						}));
					}
				}
			}
		}
		protected override void OnMouseMove(MouseEventArgs e)
		{
			TreeViewHitTestInfo info = this.HitTest(e.Location);
			if (info.Node != null)
			{
				if (info.Node.Tag != null)
				{
					// On the first hover a repaint is triggered. After that, a repaint happens
					// only when the pointer reaches a different tagged node, so plain movement
					// does not redraw.
					if (hoverNode == null)
					{
						hoverNode = info.Node;
						Invalidate();
					}
					if (!info.Node.Equals(hoverNode))
					{
						hoverNode = info.Node;
						Invalidate();
					}
				}
			}
			base.OnMouseMove(e);
		}
		protected override void OnPaint(PaintEventArgs e)
		{
			e.Graphics.Clear(Color.White);
			DrawNodes(e.Graphics, Nodes);
		}

        private void DrawNodes(Graphics g, TreeNodeCollection nodes)
        {
            foreach (TreeNode node in nodes)
            {
                // The row spans the whole control width from x = 0, so indent does not move the
                // highlight. Children of collapsed nodes are visited too; TreeNode.Bounds is empty
                // for nodes that are not visible, and OnDrawNode skips them.
                OnDrawNode(new DrawTreeNodeEventArgs(g, node, new Rectangle(0, node.Bounds.Top, Width, node.Bounds.Height), node.IsSelected ? TreeNodeStates.Selected : TreeNodeStates.Default));
                if (node.Nodes.Count > 0)
                {
                    DrawNodes(g, node.Nodes);
                }
            }
        }
		protected override void OnDrawNode(DrawTreeNodeEventArgs e)
		{
			// Skips hidden nodes, whose bounds are empty.
			if (e.Bounds.Width < 1 || e.Bounds.Height < 1)
            {
                return;
            }

			RectangleF bounds = e.Bounds;
			StringFormat stringFormat = RenderEngine.StringFormat;
			stringFormat.Alignment = this._alignMent;
			stringFormat.LineAlignment = StringAlignment.Center;

            FontStyle fntStyle = FontStyle.Regular;
			Brush backColor = new SolidBrush(Color.White);
			Brush foreColor = new SolidBrush(Color.Black);

			// The checks run in order, and each later one overrides the earlier: hover, then
			// selection, then header styling. A selected node hides its hover colour, and a header
			// always looks like a header.
			if (hoverNode != null)
			{
				if (e.Node.Equals(hoverNode))
				{
					backColor = new SolidBrush(Color.LightGray);
					foreColor = new SolidBrush(Color.Black);
				}
			}
			if (SelectedNode != null)
			{
				if (SelectedNode.Equals(e.Node))
				{
					backColor = new SolidBrush(SystemColors.Highlight);
					foreColor = new SolidBrush(SystemColors.HighlightText);
				}
			}

			if (e.Node.Tag == null)
			{
				backColor = new SolidBrush(Color.DarkGray);
				foreColor = new SolidBrush(Color.White);
                fntStyle = FontStyle.Bold;
			}

			e.Graphics.FillRectangle(backColor, bounds);
            e.Graphics.DrawString(e.Node.Text, new Font(this.Font, fntStyle), foreColor, bounds, stringFormat);

			foreColor.Dispose();
			backColor.Dispose();
		}
	}
}
