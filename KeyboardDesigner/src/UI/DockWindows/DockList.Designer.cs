namespace KeyboardDesigner.UI.DockWindows
{
    partial class DockList
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DockList));
            this.contextMenuList = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextListRename = new System.Windows.Forms.ToolStripMenuItem();
            this.contextListDelete = new System.Windows.Forms.ToolStripMenuItem();
            this.treeMenu = new System.Windows.Forms.TreeView();
            this.contextMenuList.SuspendLayout();
            this.SuspendLayout();
            // 
            // contextMenuList
            // 
            this.contextMenuList.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.contextListRename,
            this.contextListDelete});
            this.contextMenuList.Name = "contextMenuList";
            this.contextMenuList.Size = new System.Drawing.Size(127, 48);
            this.contextMenuList.Opening += new System.ComponentModel.CancelEventHandler(this.contextMenuList_Opening);
            // 
            // contextListRename
            // 
            this.contextListRename.Name = "contextListRename";
            this.contextListRename.Size = new System.Drawing.Size(126, 22);
            this.contextListRename.Text = "RENAME";
            this.contextListRename.Click += new System.EventHandler(this.contextMenuTreeRename_Click);
            // 
            // contextListDelete
            // 
            this.contextListDelete.Name = "contextListDelete";
            this.contextListDelete.Size = new System.Drawing.Size(126, 22);
            this.contextListDelete.Text = "DELETE";
            this.contextListDelete.Click += new System.EventHandler(this.contextListDelete_Click);
            // 
            // treeMenu
            // 
            this.treeMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.treeMenu.ContextMenuStrip = this.contextMenuList;
            this.treeMenu.Dock = System.Windows.Forms.DockStyle.Fill;
            this.treeMenu.HideSelection = false;
            this.treeMenu.Indent = 15;
            this.treeMenu.LabelEdit = true;
            this.treeMenu.Location = new System.Drawing.Point(0, 0);
            this.treeMenu.Margin = new System.Windows.Forms.Padding(0);
            this.treeMenu.Name = "treeMenu";
            this.treeMenu.ShowLines = false;
            this.treeMenu.ShowPlusMinus = false;
            this.treeMenu.ShowRootLines = false;
            this.treeMenu.Size = new System.Drawing.Size(224, 265);
            this.treeMenu.TabIndex = 3;
            this.treeMenu.AfterLabelEdit += new System.Windows.Forms.NodeLabelEditEventHandler(this.treeMenu_AfterLabelEdit);
            this.treeMenu.MouseUp += new System.Windows.Forms.MouseEventHandler(this.treeMenu_MouseUp);
            this.treeMenu.MouseDown += new System.Windows.Forms.MouseEventHandler(this.treeMenu_MouseDown);
            this.treeMenu.KeyUp += new System.Windows.Forms.KeyEventHandler(this.treeMenu_KeyUp);
            this.treeMenu.BeforeLabelEdit += new System.Windows.Forms.NodeLabelEditEventHandler(this.treeMenu_BeforeLabelEdit);
            // 
            // DockList
            // 
            this.AllowEndUserDocking = false;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(224, 265);
            this.CloseButton = false;
            this.ControlBox = false;
            this.Controls.Add(this.treeMenu);
            this.DockAreas = ((WeifenLuo.WinFormsUI.Docking.DockAreas)((((WeifenLuo.WinFormsUI.Docking.DockAreas.Float | WeifenLuo.WinFormsUI.Docking.DockAreas.DockLeft)
            | WeifenLuo.WinFormsUI.Docking.DockAreas.DockRight)
            | WeifenLuo.WinFormsUI.Docking.DockAreas.DockTop)
            | WeifenLuo.WinFormsUI.Docking.DockAreas.DockBottom));
            this.DoubleBuffered = true;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.HideOnClose = true;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "DockList";
            this.ShowInTaskbar = false;
            this.TabText = "DockTreeView";
            this.Text = "DockTreeView";
            this.contextMenuList.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.ContextMenuStrip contextMenuList;
        private System.Windows.Forms.ToolStripMenuItem contextListDelete;
        private System.Windows.Forms.TreeView treeMenu;
        private System.Windows.Forms.ToolStripMenuItem contextListRename;
    }
}
