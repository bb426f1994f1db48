/*
 * A dockable window with a toolbar above an owner-drawn TreeView that callers fill through Nodes.
 * Tree events (label edits, selection, key up) and the Add, Edit and Delete buttons are re-raised
 * as this window's own events. For tree events the sender is the inner TreeView, and for toolbar
 * events it is the clicked button. Expand all and collapse all are handled here and raise nothing.
 * While drawing, any node whose Tag is the same reference as the Tag of one of its ancestors is
 * shown in green.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using KeyboardDesigner.Properties;
using WeifenLuo.WinFormsUI.Docking;

namespace KeyboardDesigner.UI.DockWindows
{
    internal class DockTreeView : DockContent
    {
        /// <summary>
        ///     トピック ツリーの中のアイテムのラベルが編集された後に発生します。
        /// </summary>
        public event EventHandler<NodeLabelEditEventArgs> AfterLabelEdit;

        /// <summary>
        ///     ラベルの編集をユーザーが開始した時に発生します。
        /// </summary>
        public event EventHandler<NodeLabelEditEventArgs> BeforeLabelEdit;

        /// <summary>
        ///     新しい System.Windows.Forms.TreeNode が選択された後に発生します。
        /// </summary>
        public event EventHandler<TreeViewEventArgs> AfterSelect;

        /// <summary>
        ///     コントロールがフォーカスを持っているときにキーが解放されると発生します。
        /// </summary>
        public new event EventHandler<KeyEventArgs> KeyUp;

        /// <summary>
        /// Add Toolbar Buttomのみ外部から参照
        /// </summary>
        public event EventHandler<EventArgs> Add;

        /// <summary>
        /// Delete Toolbar Buttomのみ外部から参照
        /// </summary>
        public event EventHandler<EventArgs> Delete;

        /// <summary>
        /// Edit Toolbar Buttomのみ外部から参照
        /// </summary>
        public event EventHandler<EventArgs> Edit;

        public DockTreeView()
        {
            InitializeComponent();
        }

        #region プロパティ

        /// <summary>
        ///     コンテキスト メニューを取得、設定します
        /// </summary>
        [Browsable(false)]
        public ContextMenuStrip ContextMenuStrip
        {
            // The property is write-only. The menu is attached to the inner tree, so it opens on
            // right-clicks over the tree rather than the window.
            set { treeMenu.ContextMenuStrip = value; }
        }

        /// <summary>
        ///     ウィンドウに表示する対象テキストを取得、設定します
        /// </summary>
        public override string Text
        {
            get { return base.Text; }
            set
            {
                // The dock tab shows TabText, so it is set with Text to keep the tab label and the
                // caption the same.
                base.TabText = value;
                base.Text = value;
            }
        }

        public TreeNodeCollection Nodes
        {
            get { return treeMenu.Nodes; }
        }

        public TreeNode SelectedNode
        {
            get { return treeMenu.SelectedNode; }
            set { treeMenu.SelectedNode = value; }
        }

        /// <summary>
        /// Gives callers the inner tree for members this class does not wrap.
        /// </summary>
        public TreeView MenuTreeView
        {
            get { return treeMenu; }
        }

        #endregion

        /// <summary>
        /// The point must be in the inner tree's client coordinates, not the window's.
        /// </summary>
        public TreeViewHitTestInfo HitTest(Point pt)
        {
            return treeMenu.HitTest(pt);
        }

        #region TreeView's Events

        private void treeMenu_AfterLabelEdit(object sender, NodeLabelEditEventArgs e)
        {
            AfterLabelEdit?.Invoke(sender, e);
        }

        private void treeMenu_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // Subscribers run before the tree scrolls, so they see the node where it was.
            AfterSelect?.Invoke(sender, e);

            // 選択中の項目が表示されるようにツリーの表示範囲を調整する
            if (e.Node != null && !e.Node.IsVisible)
            {
                // EnsureVisible expands collapsed ancestors and scrolls until the node is on
                // screen.
                e.Node.EnsureVisible();
            }
        }

        private void treeMenu_BeforeLabelEdit(object sender, NodeLabelEditEventArgs e)
        {
            BeforeLabelEdit?.Invoke(sender, e);
        }

        private void treeMenu_KeyUp(object sender, KeyEventArgs e)
        {
            KeyUp?.Invoke(sender, e);
        }

        #endregion

        #region TreeViewのドロー

        /// <summary>
        /// With DrawMode set to OwnerDrawText, only the text area is drawn here. There are four
        /// cases: a recursive node is drawn highlighted when selected and in green otherwise; any
        /// other node is drawn highlighted when selected and by the tree's default drawing
        /// otherwise.
        /// </summary>
        private void treeMenu_DrawNode(object sender, DrawTreeNodeEventArgs e)
        {
            if (e.Node == null)
            {
                return;
            }

            //特定条件でのノードとノードテキストを文字色など変える
            var tree = (TreeView)sender;

            var nodeSelected = (e.State & TreeNodeStates.Selected) == TreeNodeStates.Selected;

            if (IsRecursiveNode(e.Node))
            {
                if (nodeSelected)
                {
                    // A null NodeFont means the node uses the tree's font.
                    var font = e.Node.NodeFont ?? e.Node.TreeView.Font;

                    e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds);

                    TextRenderer.DrawText(e.Graphics,
                        e.Node.Text, font, e.Bounds,
                        SystemColors.HighlightText,
                        TextFormatFlags.Default);
                }
                else
                {
                    var font = e.Node.NodeFont ?? e.Node.TreeView.Font;

                    e.Graphics.FillRectangle(SystemBrushes.Window, e.Bounds);

                    TextRenderer.DrawText(e.Graphics,
                        e.Node.Text, font,
                        e.Bounds,
                        Color.Green,
                        TextFormatFlags.Default);
                }
            }
            else
            {
                if (nodeSelected)
                {
                    var font = e.Node.NodeFont ?? e.Node.TreeView.Font;

                    e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds);

                    TextRenderer.DrawText(e.Graphics,
                        e.Node.Text, font, e.Bounds,
                        SystemColors.HighlightText,
                        TextFormatFlags.Default);
                }
                else
                {
                    // Hands drawing back to the tree so ordinary unselected nodes look standard.
                    e.DrawDefault = true;
                }
            }
        }

        /// <summary>
        /// Example: for Root (Tag A) &gt; Child (Tag B) &gt; Leaf (Tag A), Leaf returns true
        /// because it matches Root. Child returns false. A top-level node has no parent, so it
        /// returns false.
        /// </summary>
        private bool IsRecursiveNode(TreeNode node)
        {
            var parentNode = node.Parent;

            return IsRecursiveNode(node, parentNode);

        }
        private bool IsRecursiveNode(TreeNode node, TreeNode parentNode)
        {
            if (parentNode == null) { return false; }

            // Tag is typed object, so == compares references. Two equal boxed values in separate
            // boxes do not match.
            if (node.Tag == parentNode.Tag) { return true; }

            // Climbs one ancestor per call until the top, so the cost per drawn node grows with
            // its depth.
            return IsRecursiveNode(node, parentNode.Parent);
        }
        #endregion

        #region ToolStripButtonClicks

        private void toolStripButtonAdd_Click(object sender, EventArgs e)
        {
            Add?.Invoke(sender, e);
        }

        private void toolStripButtonDelete_Click(object sender, EventArgs e)
        {
            Delete?.Invoke(sender, e);
        }

        private void toolStripButtonExpandAll_Click(object sender, EventArgs e)
        {
            treeMenu.ExpandAll();
        }

        private void toolStripButtonCollapseAll_Click(object sender, EventArgs e)
        {
            treeMenu.CollapseAll();
        }

        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            // This is the Edit button, the one with the pen icon and the "Edit Menu" tooltip.
            Edit?.Invoke(sender, e);
        }

        #endregion

        #region 破棄
        /// <summary>
        /// 使用中のリソースをすべてクリーンアップします。
        /// </summary>
        /// <param name="disposing">マネージド リソースを破棄する場合は true を、破棄しない場合は false を指定。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                // InitializeComponent never assigns components, so it stays null unless set
                // elsewhere.
                components?.Dispose();
            }

            base.Dispose(disposing);
        } 
        #endregion

        #region Windows フォーム デザイナーで生成されたコード

        private IContainer components;
        private TreeView treeMenu;
        private ToolStrip toolStrip1;
        private ToolStripButton toolStripButtonAdd;
        private ToolStripButton toolStripButtonDelete;
        private ToolStripButton toolStripButtonExpandAll;
        private ToolStripButton toolStripButtonCollapseAll;
        /// <summary>
        /// The Edit button. It sits second on the toolbar, after Add.
        /// </summary>
        private ToolStripButton toolStripButton1;

        /// <summary>
        /// treeMenu is added to Controls before toolStrip1. Docking lays controls out in reverse
        /// order, so the toolbar takes the top edge first and the Fill-docked tree gets the space
        /// below it.
        /// </summary>
        private void InitializeComponent()
        {
            var resources = new ComponentResourceManager(typeof(DockTreeView));
            this.treeMenu = new TreeView();
            this.toolStrip1 = new ToolStrip();
            this.toolStripButtonAdd = new ToolStripButton();
            this.toolStripButtonDelete = new ToolStripButton();
            this.toolStripButtonExpandAll = new ToolStripButton();
            this.toolStripButtonCollapseAll = new ToolStripButton();
            this.toolStripButton1 = new ToolStripButton();
            this.toolStrip1.SuspendLayout();
            this.SuspendLayout();
            //
            // treeMenu
            //
            this.treeMenu.BorderStyle = BorderStyle.FixedSingle;
            this.treeMenu.Dock = DockStyle.Fill;
            this.treeMenu.DrawMode = TreeViewDrawMode.OwnerDrawText;
            this.treeMenu.HideSelection = false;
            this.treeMenu.LabelEdit = true;
            this.treeMenu.Location = new Point(0, 27);
            this.treeMenu.Margin = new Padding(0);
            this.treeMenu.Name = "treeMenu";
            this.treeMenu.Size = new Size(299, 299);
            this.treeMenu.TabIndex = 2;
            this.treeMenu.BeforeLabelEdit += new NodeLabelEditEventHandler(this.treeMenu_BeforeLabelEdit);
            this.treeMenu.AfterLabelEdit += new NodeLabelEditEventHandler(this.treeMenu_AfterLabelEdit);
            this.treeMenu.DrawNode += new DrawTreeNodeEventHandler(this.treeMenu_DrawNode);
            this.treeMenu.AfterSelect += new TreeViewEventHandler(this.treeMenu_AfterSelect);
            this.treeMenu.KeyUp += new KeyEventHandler(this.treeMenu_KeyUp);
            //
            // toolStrip1
            //
            this.toolStrip1.GripStyle = ToolStripGripStyle.Hidden;
            this.toolStrip1.ImageScalingSize = new Size(20, 20);
            this.toolStrip1.Items.AddRange(new ToolStripItem[]
            {
                this.toolStripButtonAdd,
                this.toolStripButton1,
                this.toolStripButtonDelete,
                this.toolStripButtonExpandAll,
                this.toolStripButtonCollapseAll
            });
            this.toolStrip1.Location = new Point(0, 0);
            this.toolStrip1.Name = "toolStrip1";
            this.toolStrip1.Size = new Size(299, 27);
            this.toolStrip1.TabIndex = 3;
            this.toolStrip1.Text = "toolStrip1";
            //
            // toolStripButtonAdd
            //
            this.toolStripButtonAdd.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.toolStripButtonAdd.Image = Resources.AddIcon;
            this.toolStripButtonAdd.ImageTransparentColor = Color.Magenta;
            this.toolStripButtonAdd.Name = "toolStripButtonAdd";
            this.toolStripButtonAdd.Size = new Size(24, 24);
            this.toolStripButtonAdd.Text = "toolStripButton1";
            this.toolStripButtonAdd.ToolTipText = "Add New Menu";
            this.toolStripButtonAdd.Click += new EventHandler(this.toolStripButtonAdd_Click);
            //
            // toolStripButtonDelete
            //
            this.toolStripButtonDelete.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.toolStripButtonDelete.Image = Resources.Delete;
            this.toolStripButtonDelete.ImageTransparentColor = Color.Magenta;
            this.toolStripButtonDelete.Name = "toolStripButtonDelete";
            this.toolStripButtonDelete.Size = new Size(24, 24);
            this.toolStripButtonDelete.Text = "toolStripButton2";
            this.toolStripButtonDelete.ToolTipText = "Delete Menu";
            this.toolStripButtonDelete.Click += new EventHandler(this.toolStripButtonDelete_Click);
            //
            // toolStripButtonExpandAll
            //
            this.toolStripButtonExpandAll.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.toolStripButtonExpandAll.Image = Resources.expand_all;
            this.toolStripButtonExpandAll.ImageTransparentColor = Color.Magenta;
            this.toolStripButtonExpandAll.Name = "toolStripButtonExpandAll";
            this.toolStripButtonExpandAll.Size = new Size(24, 24);
            this.toolStripButtonExpandAll.Text = "toolStripButton3";
            this.toolStripButtonExpandAll.ToolTipText = "Expand All Menus";
            this.toolStripButtonExpandAll.Click += new EventHandler(this.toolStripButtonExpandAll_Click);
            //
            // toolStripButtonCollapseAll
            //
            this.toolStripButtonCollapseAll.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.toolStripButtonCollapseAll.Image = Resources.collapse_all;
            this.toolStripButtonCollapseAll.ImageTransparentColor = Color.Magenta;
            this.toolStripButtonCollapseAll.Name = "toolStripButtonCollapseAll";
            this.toolStripButtonCollapseAll.Size = new Size(24, 24);
            this.toolStripButtonCollapseAll.Text = "toolStripButton4";
            this.toolStripButtonCollapseAll.ToolTipText = "Collapse All Menus";
            this.toolStripButtonCollapseAll.Click += new EventHandler(this.toolStripButtonCollapseAll_Click);
            //
            // toolStripButton1
            //
            this.toolStripButton1.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.toolStripButton1.Image = Resources.Pen;
            this.toolStripButton1.ImageTransparentColor = Color.Magenta;
            this.toolStripButton1.Name = "toolStripButton1";
            this.toolStripButton1.Size = new Size(24, 24);
            this.toolStripButton1.Text = "toolStripButton1";
            this.toolStripButton1.ToolTipText = "Edit Menu";
            this.toolStripButton1.Click += new EventHandler(this.toolStripButton1_Click);
            //
            // DockTreeView
            //
            this.AllowEndUserDocking = false;
            this.AutoScaleDimensions = new SizeF(8F, 16F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(299, 326);
            this.CloseButton = false;
            this.ControlBox = false;
            this.Controls.Add(this.treeMenu);
            this.Controls.Add(this.toolStrip1);
            this.DockAreas = DockAreas.Float | DockAreas.DockLeft | DockAreas.DockRight
                | DockAreas.DockTop | DockAreas.DockBottom;
            this.DoubleBuffered = true;
            this.FormBorderStyle = FormBorderStyle.FixedToolWindow;
            this.HideOnClose = true;
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.Margin = new Padding(4);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "DockTreeView";
            this.ShowInTaskbar = false;
            this.TabText = "DockTreeView";
            this.Text = "DockTreeView";
            this.toolStrip1.ResumeLayout(false);
            this.toolStrip1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
