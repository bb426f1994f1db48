/*
 * Shows the unassigned sub-menus of a keyboard menu in a docked, flat tree view, with each node's
 * Tag holding its KeyboardDocument. PopulateUnAssignedMenus fills the list and stores the menu,
 * and deleting needs that stored menu. Holding the left button on a label starts a move drag of
 * the node's document after a short delay, unless the button is released first; the shared
 * dragAbort flag links the two mouse handlers. A rename starts from the context menu or F2 and is
 * applied in AfterLabelEdit, which also renames the document's return-to-main items.
 */
using System;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.UI.Forms;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.Language;
using System.ComponentModel;
using System.Threading;
namespace KeyboardDesigner.UI.DockWindows
{
    internal partial class DockList : DockContent
    {
        /// <summary>
        /// Set false on each left press over a label and true on any release; the delayed drag
        /// worker reads it to decide whether to start.
        /// </summary>
        bool dragAbort = false;
        /// <summary>
        /// Setting Text also sets TabText, so the docked tab caption always matches the window
        /// title.
        /// </summary>
        [Localizable(true)]
        public override string Text
        {
            get { return base.Text; }
            set
            {
                base.TabText = value;
                base.Text = value;
            }
        }

        private void treeMenu_MouseDown(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Left) return;
            // The hit test limits drags to clicks on a node's label, not on blank space beside it.
            TreeViewHitTestInfo ttitem = treeMenu.HitTest(e.Location);
            if (ttitem.Node != null && ttitem.Location == TreeViewHitTestLocations.Label)
            {
                dragAbort = false;
                // The wait runs on a pool thread so the click is not blocked. After 400 ms, if no
                // MouseUp has come, it marshals to the UI thread to select the node and drag its
                // Tag. For example, a press released after 200 ms sets dragAbort first, so no drag
                // starts.
                ThreadPool.QueueUserWorkItem(delegate
                {
                    Thread.Sleep(400); // delay usurable drag in msec
                    if (!dragAbort) // look mom, we're invoking a UI element!
                        treeMenu.Invoke(new MethodInvoker(() =>
                        {
                            treeMenu.SelectedNode = ttitem.Node;
                            treeMenu.DoDragDrop(ttitem.Node.Tag, DragDropEffects.Move);
                        }));
                });              
            }
        }

        private void treeMenu_MouseUp(object sender, MouseEventArgs e)
        {
            // Any release in the tree cancels a pending drag, whatever node it lands on.
            dragAbort = true;
        }
        public DockList()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Rebuilds the list from scratch. A null menu leaves it empty and stores null, which turns
        /// Delete into a no-op.
        /// </summary>
        public void PopulateUnAssignedMenus(KeyboardMenu menu)
        {
            m_menu = menu;
            treeMenu.Nodes.Clear();
            if (menu != null)
            {
                foreach (KeyboardDocument subMenu in menu.GetUnassignedSubMenuList())
                {
                    // The Tag set here is what the drag, delete and rename handlers read back.
                    TreeNode treenode = treeMenu.Nodes.Add(subMenu.Name);
                    treenode.Tag = subMenu;
                }
            }
        }
        KeyboardMenu m_menu = null;

        /// <summary>
        /// Menu texts are localized again on each opening. The menu is cancelled unless the cursor
        /// is over a label, and the node under it is selected so Rename and Delete act on that
        /// node.
        /// </summary>
        private void contextMenuList_Opening(object sender, System.ComponentModel.CancelEventArgs e)
        {
            this.contextListDelete.Text = LanguageManager.GetScreenText("DELETE MENU");
            this.contextListRename.Text = LanguageManager.GetScreenText("RENAME");
            TreeViewHitTestInfo ttitem = treeMenu.HitTest(treeMenu.PointToClient(Control.MousePosition));
            if (ttitem.Node == null || ttitem.Location != TreeViewHitTestLocations.Label)
            {
                e.Cancel = true; return;
            }
            treeMenu.SelectedNode = ttitem.Node;

        }

        private void contextListDelete_Click(object sender, EventArgs e)
        {
            if (treeMenu.SelectedNode == null) return;
            KeyboardDocument kd = treeMenu.SelectedNode.Tag as KeyboardDocument;
            if (m_menu != null)
            {
                // The dialog defaults to NO; only YES removes the document from the menu model and
                // then its node from the tree.
                if (KeyboardDesigner.BL.KDUtilities.KDLogger.ShowMessageBox("ARE YOU SURE TO DELETE", " '" + kd.Name + "'.",
                                    KDMessageBoxButtons.YESNO, KDMessageBoxIcon.QUESTION, KDMessageBoxResult.NO) == KDMessageBoxResult.YES)
                {
                    m_menu.DeleteSubMenu(kd);
                    treeMenu.Nodes.Remove(treeMenu.SelectedNode);
                }
            }
        }

        private void contextMenuTreeRename_Click(object sender, EventArgs e)
        {
            // BeginEdit opens the label editor, and the result arrives in treeMenu_AfterLabelEdit.
            treeMenu.SelectedNode.BeginEdit();
        }

        private void treeMenu_AfterLabelEdit(object sender, NodeLabelEditEventArgs e)
        {
            // Label is null when the edit ends without a change, so nothing is applied.
            if (e.Node.Tag != null && e.Label != null)
            {
                if (!String.IsNullOrWhiteSpace(e.Label))
                {
                    var doc = e.Node.Tag as KeyboardDocument;
                    doc.Name = e.Label.Trim();
                    e.Node.Text = e.Label.Trim();

                    // Items in the document whose operation is ReturnMain show the document's
                    // name, so their text is refreshed to the new name.
                    foreach (var item in doc)
                    {
                        if (item.Operation != null && item.Operation.OperationID == OperationFormat.ReturnMain)
                            item.Text = doc.Name;
                    }
                }
                // The edit is always cancelled so the tree does not apply the raw label; the node
                // keeps the trimmed text set above, or its old text when the label was blank.
                e.CancelEdit = true;
            }
        }

        private void treeMenu_BeforeLabelEdit(object sender, NodeLabelEditEventArgs e)
        {

        }

        private void treeMenu_KeyUp(object sender, KeyEventArgs e)
        {
            // F2 starts a rename only when the selected node carries a KeyboardDocument.
            if(e.KeyCode == Keys.F2)
            {
                if (treeMenu.SelectedNode == null) return;
                KeyboardDocument kd = treeMenu.SelectedNode.Tag as KeyboardDocument;
                if (kd != null)
                    contextMenuTreeRename_Click(sender, e);
            }
        }
    }
}
