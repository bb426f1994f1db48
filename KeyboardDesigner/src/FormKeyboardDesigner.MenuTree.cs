/*
 * Handles the designer form's show and visibility hooks, opening the help file, clearing
 * operations from keys, and the menu tree panel. An un-assign request goes from the context menu
 * through GetAllSelectedKeysWithCurrent into UnAssignKeyOperation, which records every property
 * change into a single undo step and then refreshes the design, menu tree and toolbar.
 * UpdateMenuTree rebuilds the tree by diffing. It normalizes the current menu's reference paths,
 * trims their cycles and expands them to every prefix, then compares the result with the prefixes
 * already in treeMenu so that only the differences are added or removed. Paths are strings of
 * keyboard ids, each followed by a space, such as "100 200 300 ", and tree node keys are those
 * ids.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.KeyboardUI;
using WeifenLuo.WinFormsUI.Docking;

namespace KeyboardDesigner
{
    public partial class FormKeyboardDesigner : DockContent
    {
        protected override void OnVisibleChanged(EventArgs e)
        {
            base.OnVisibleChanged(e);
            // Runs once the base visibility handling is done, before the toolbar and tab state are
            // refreshed for the keyboard now shown.
            PulseAllWait();

            UpdateToolbarButtons(GetCurrentKeyboard());
            UpdateToolBarAndSeperatorsVisibility(_toolBars.Values);
            // Raises the page-changed handler by hand with the current page, so the tab-dependent
            // state is rebuilt even though no page change happened.
            tabKeyboard_PageChanged(tabKeyboard, new KeyboardTabPageEventArgs(this.tabKeyboard.CurrentPage));
        }

        /// <summary>
        /// Fits the design to the view once per set m_zoomFitFlag. The flag stays set while there
        /// is no current keyboard, so a later Show tries again.
        /// </summary>
        private void AfterShow()
        {
            if (m_zoomFitFlag)
            {
                IKeyboard keyboard = GetCurrentIKeyboard();
                if (keyboard != null)
                {
                    // The flag is cleared before fitting, so later Show calls leave the user's
                    // zoom alone.
                    m_zoomFitFlag = false;
                    AutoFitDesign();
                    AutoFitDesign();
                }
            }
        }

        /// <summary>
        /// These Show overloads carry no override keyword, so only calls made through a
        /// FormKeyboardDesigner reference reach them and run AfterShow after the base Show.
        /// </summary>
        public void Show(DockPanel dockPanel)
        {
            base.Show(dockPanel);
            AfterShow();
        }

        public void Show(DockPane pane, IDockContent beforeContent)
        {
            base.Show(pane, beforeContent);
            AfterShow();
        }

        public void Show(DockPanel dockPanel, DockState dockState)
        {
            base.Show(dockPanel, dockState);
            AfterShow();
        }

        public void Show(DockPanel dockPanel, Rectangle floatWindowBounds)
        {
            base.Show(dockPanel, floatWindowBounds);
            AfterShow();
        }

        public void Show(DockPane previousPane, DockAlignment alignment, double proportion)
        {
            base.Show(previousPane, alignment, proportion);
            AfterShow();
        }

        private void helpToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Looks for the help file in a "help" folder beside the executing assembly, not in the
            // working directory.
            string currentExecutableLocation = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string helpFile = "Keyboard Design Editor.chm";

            if (System.IO.File.Exists(currentExecutableLocation + "\\help\\" + helpFile))
            {
                // Process.Start with a file path opens the .chm through the shell's associated
                // viewer.
                System.Diagnostics.Process.Start(currentExecutableLocation + "\\help\\" + helpFile);
            }
            else
            {
                MessageBox.Show("Help file not found!", "File not found", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void contextMenuEditUnAssignOperation_Click(object sender, EventArgs e)
        {
            // HasEditData guards the copyPasteData lookup by the current keyboard.
            if (HasEditData())
            {
                EditData editData = copyPasteData[GetCurrentKeyboard()];
                if (editData.CurrentKey == null || editData.CurrentKey.Operation == null)
                {
                    return;
                }
                // Operation id 0 marks a key that has no operation, and the un-assign loops skip
                // such keys the same way, so there is nothing to clear.
                if (editData.CurrentKey.Operation.OperationID == 0)
                {
                    return;
                }


                // The key sequence is an iterator, so the selection is read only while
                // UnAssignKeyOperation loops over it, after its undo handler is in place.
                UnAssignKeyOperation(editData.CurrentKey.ParentKeyboard, GetAllSelectedKeysWithCurrent(editData.CurrentKey));
            }
        }

        /// <summary>
        /// Returns the selection only on NORMAL keyboards, then adds the current key unless the
        /// selection already returned it. This way the clicked key is cleared exactly once.
        /// </summary>
        private IEnumerable<KeyboardKey> GetAllSelectedKeysWithCurrent(KeyboardKey currentKey)
        {
            IKeyboard keyboard = GetCurrentIKeyboard();

            // On keyboards other than NORMAL the selection is ignored and only the current key is
            // yielded. A null keyboard yields nothing, and a null currentKey yields only the
            // selection.
            if (keyboard != null && keyboard.KeyboardType == KDKeyboardType.NORMAL)
            {
                foreach (KeyboardKey key in keyboard.SelectedItems)
                {
                    yield return key;
                }
            }
            if (currentKey != null && keyboard != null)
            {
                if (keyboard.KeyboardType != KDKeyboardType.NORMAL || !keyboard.SelectedItems.Contains(currentKey))
                {
                    yield return currentKey;
                }
            }
        }

        /// <summary>
        /// Clears the operation, text and PLU number of each enabled key that has an operation,
        /// without recording undo data, then refreshes the operation tree. The doc argument is not
        /// read.
        /// </summary>
        private void GroupKeysTreeAdd(KeyboardDocument doc, IEnumerable<KeyboardKey> keys)
        {
            foreach (var key in keys)
            {
                if (key.Operation.OperationID == 0 || !key.Enabled)
                    continue;

                // A grouped key is cleared along with its members, but only when at least one
                // member name resolves on its parent keyboard. If ParentKeyboard is null or no
                // member is found, the key keeps its values.
                if (key.Contains.Count > 0)
                {
                    for (int i = 0; i < key.Contains.Count; i++)
                    {
                        Item groupedKey = key.Contains[i];

                        if (key.ParentKeyboard != null)
                        {
                            // Looks up members by exact, case-sensitive name.
                            KeyboardKey gkey = key.ParentKeyboard.LookUp(groupedKey.Name, StringComparison.Ordinal);
                            if (gkey != null)
                            {
                                gkey.Operation = OperationData.Empty;
                                gkey.Text = string.Empty;
                                gkey.PLUNumber = string.Empty;
                                key.Operation = OperationData.Empty;
                                key.Text = string.Empty;
                                key.PLUNumber = string.Empty;
                            }
                        }
                    }
                }
                else
                {
                    key.Operation = OperationData.Empty;
                    key.Text = string.Empty;
                    key.PLUNumber = string.Empty;
                }
            }

            UpdateOperationTree(this.GetCurrentIKeyboard());
        }

        /// <summary>
        /// Clears operations like GroupKeysTreeAdd does, but records each change for undo and
        /// refreshes the design, menu tree and toolbar afterwards. A null doc or null keys does
        /// nothing at all, not even creating an undo entry.
        /// </summary>
        private void UnAssignKeyOperation(KeyboardDocument doc, IEnumerable<KeyboardKey> keys)
        {
            if (doc == null || keys == null)
            {
                return;
            }

            UndoRedoData undoData = CreateUndo("Un-Assign", UndoRedoAction.PropertyChanged);
            // Captures sender, property name and old value for every property change raised
            // through doc during the loop, so the whole un-assign becomes one undoable step.
            EventHandler<ObjectPropertyChangedEventArgs> localPropChangeHandler = (sender1, e1) =>
            {
                undoData.AddProperty(sender1, e1.PropertyName, e1.OldValue);
            };

            // The form's normal handlers are detached for the loop so they neither record the
            // changes again nor react to each change one by one. They are re-attached once the
            // loop ends.
            doc.PropertyChanged -= this.propChangeHandler;
            doc.AfterPropertyChanged -= this.afterPropChangeHandler;
            doc.PropertyChanged += localPropChangeHandler;

            foreach (var key in keys)
            {
                // The style is cleared before the skip check, so disabled keys and keys without an
                // operation also lose their style.
                key.ClearStyle();

                if (key.Operation.OperationID == 0 || !key.Enabled)
                    continue;

                if (key.Contains.Count > 0)
                {
                    for (int i = 0; i < key.Contains.Count; i++)
                    {
                        Item groupedKey = key.Contains[i];

                        if (key.ParentKeyboard != null)
                        {
                            KeyboardKey gkey = key.ParentKeyboard.LookUp(groupedKey.Name, StringComparison.Ordinal);
                            if (gkey != null)
                            {
                                gkey.Operation = OperationData.Empty;
                                gkey.Text = string.Empty;
                                gkey.PLUNumber = string.Empty;
                                // The grouped key itself is cleared again on every member found.
                                // This repeats harmlessly, since the values are already empty
                                // after the first match.
                                key.Operation = OperationData.Empty;
                                key.Text = string.Empty;
                                key.PLUNumber = string.Empty;
                            }
                        }
                    }
                }
                else
                {
                    key.Operation = OperationData.Empty;
                    key.Text = string.Empty;
                    key.PLUNumber = string.Empty;
                }
            }
            doc.PropertyChanged += this.propChangeHandler;
            doc.AfterPropertyChanged += this.afterPropChangeHandler;
            doc.PropertyChanged -= localPropChangeHandler;

            this.RefreshDesign();
            UpdateMenuTree();
            RefreshToolbar();

            UpdateOperationTree(this.GetCurrentIKeyboard());
        }

        #region Menu Tree
        /// <summary>
        /// A null keyboard clears the tree. A MENU keyboard has its tree diffed and patched. Any
        /// other keyboard type leaves the tree as it is. The finally block refreshes undo/redo on
        /// every path, including the early return.
        /// </summary>
        public void UpdateMenuTree()
        {
            IKeyboard keyboard = GetCurrentIKeyboard();
            KeyboardMenu rootMenu = null;
            try
            {
                if (keyboard == null)
                {
                    treeMenu.Nodes.Clear();
                    return;
                }
                switch (keyboard.KeyboardType)
                {
                    case KDKeyboardType.MENU:

                        rootMenu = (KeyboardMenu)keyboard;
                        // Both sides use prefix keys with trailing spaces. For example, a tree
                        // holding "100 200 " and a menu producing "100 300 " give oldSet {"100 200
                        // "} to delete and newSet {"100 300 "} to add, while "100 " is kept.
                        List<string> oldNodes = GetTreeViewNodes().Keys.ToList();
                        List<string> newNodes = ConvertToVerbose(GetNormalizedPaths(rootMenu)).ToList();

                        HashSet<string> oldSet = new HashSet<string>(oldNodes);
                        oldSet.ExceptWith(newNodes);

                        HashSet<string> newSet = new HashSet<string>(newNodes);
                        newSet.ExceptWith(oldNodes);

                        // New nodes are added before stale ones are deleted, so shared ancestors
                        // already in the tree are reused rather than recreated.
                        AddTreeNodes(newSet.ToList());
                        DeleteTreeNodes(oldSet.ToList());

                        // A selection is only chosen when none exists, which keeps the user's
                        // selection across updates.
                        if (treeMenu.SelectedNode == null && treeMenu.Nodes.Count > 0)
                        {
                            treeMenu.SelectedNode = treeMenu.Nodes[0];
                        }
                        break;
                }
            }
            finally
            {
                UpdateUndoRedo();
            }
        }

        /// <summary>
        /// Expands each path into every prefix that ends at a space. For example, "100 200 300 "
        /// gives "100 ", "100 200 " and "100 200 300 ". A trailing id with no space after it
        /// produces no prefix of its own. The set merges prefixes shared by several paths.
        /// </summary>
        private HashSet<string> ConvertToVerbose(List<string> fullPaths)
        {
            HashSet<string> verbosePaths = new HashSet<string>();
            foreach (var path in fullPaths)
            {
                var n = 0;
                var startIndex = 0;
                while ((n = path.IndexOf(' ', startIndex)) != -1)
                {
                    verbosePaths.Add(path.Substring(0, n + 1));
                    startIndex = n + 1;
                }
            }
            return verbosePaths;
        }

        /// <summary>
        /// Ignores the nodes argument and normalizes the keys currently held by treeMenu instead.
        /// </summary>
        List<string> GetNormalizedPaths(TreeNodeCollection nodes) 
        {
            return GetNormalizedPaths(GetTreeViewNodes().Keys.ToList());
        }

        List<string> GetNormalizedPaths(KeyboardMenu menu)
        {
            return GetNormalizedPaths(menu.GetAllPaths());
        }

        /// <summary>
        /// Splits paths into those that start a chain and those that continue another path, joins
        /// the continuations onto their parents, and finally cuts each cycle at its first repeated
        /// id.
        /// </summary>
        List<string> GetNormalizedPaths(List<string> allPaths) 
        {
            PrintToDebug("ALL UNSORTED", allPaths);

            var absolutePaths = new List<string>();
            var relativePaths = new List<string>();
            SortPaths(allPaths, absolutePaths, relativePaths);
            var normalized = ReintegrateRelativePaths(absolutePaths, relativePaths);
            return TrimRecursion(normalized);
        }

        void SortPaths(List<string> allPaths, List<string> absolutePaths, List<string> relativePaths)
        {
            foreach (var path in allPaths)
            {
                // A path's first id is checked against the end of every other path. If some path
                // ends with it, this path continues that one and is relative. For example, "200
                // 300 " is relative when "100 200 " exists, and "100 200 " is absolute when no
                // path ends with 100.
                var parent = path.Split(' ')[0];
                var found = false;
                foreach (var another in allPaths)
                {
                    if (!path.Equals(another))
                    {
                        // Only paths longer than four characters count as predecessors, and the
                        // match is a suffix match on the trimmed text.
                        if (another.Length > 4 && another.Trim().EndsWith(parent))
                        {
                            relativePaths.Add(path);
                            found = true;
                            break;
                        }
                    }
                }
                if (!found)
                {
                    absolutePaths.Add(path);
                }
            }

            PrintToDebug("ABS", absolutePaths);
            PrintToDebug("REL", relativePaths);
        }

        /// <summary>
        /// Grafts relative paths onto normalized paths that end with their first id, starting from
        /// the absolute paths. Ids are visited from most to least frequent, and each graft joins
        /// the set, so later ids can extend it. For example, "100 200 " plus "200 300 " gives "100
        /// 200 300 ".
        /// </summary>
        List<string> ReintegrateRelativePaths(List<string> absolutePaths, List<string> relativePaths)
        {
            var normalizedPaths = new HashSet<string>();
            var recursivePaths = new List<string>();
            var parentIds = GetMostCommonPathElements(relativePaths);
            PrintToDebug("SORTED", parentIds);

            normalizedPaths.UnionWith(absolutePaths);
            foreach (var parent in parentIds)
            {
                foreach (var path in relativePaths)
                {
                    var child = path.Split(' ')[0];
                    if (parent.Trim().Equals(child))
                    {
                        var combinedPaths = new List<string>();
                        foreach (var np in normalizedPaths)
                        {
                            if (np.Trim().EndsWith(child))
                            {
                                // Substring(4) drops the first four characters, which are the
                                // leading id and its space when that id has three characters, so
                                // the joined id is not repeated.
                                combinedPaths.Add(np + path.Substring(4, path.Length - 4));
                            }
                        }
                        if (combinedPaths.Count == 0)
                        {
                            // Continuations with no parent yet are kept for a second pass, because
                            // their parent may only be produced by a graft made later in this
                            // pass.
                            recursivePaths.Add(path);
                        }
                        else
                        {
                            normalizedPaths.UnionWith(combinedPaths);
                        }
                    }
                }
            }
            PrintToDebug("NORM", normalizedPaths.ToList());
            PrintToDebug("RECUR", recursivePaths);

            // The second pass repeats the grafting over the leftovers, ranked by their own
            // frequencies.
            var retryParentIds = GetMostCommonPathElements(recursivePaths);
            PrintToDebug("SORTED2", retryParentIds);
            foreach (var parent in retryParentIds)
            {
                foreach (var path in recursivePaths)
                {
                    var child = path.Split(' ')[0];
                    if (parent.Trim().Equals(child))
                    {
                        var combinedPaths = new List<string>();
                        foreach (var np in normalizedPaths)
                        {
                            if (np.Trim().EndsWith(child))
                            {
                                combinedPaths.Add(np + path.Substring(4, path.Length - 4));
                            }
                        }
                        if (combinedPaths.Count == 0)
                        {
                            // A continuation that still has no parent adds only the bare id, so
                            // that keyboard still appears as a root of its own.
                            normalizedPaths.Add(parent);
                        }
                        else
                        {
                            normalizedPaths.UnionWith(combinedPaths);
                        }
                    }
                }
            }
            PrintToDebug("NORM", normalizedPaths.ToList());
            return normalizedPaths.ToList();
        }

        /// <summary>
        /// Counts every id occurrence across all paths, including repeats inside one path, and
        /// returns the ids with a trailing space, most frequent first. For example, "200 300 " and
        /// "300 400 " give "300 " first, then "200 " and "400 ". The sort is stable, so ties keep
        /// the dictionary's order.
        /// </summary>
        List<string> GetMostCommonPathElements(List<string> paths) 
        {
            var numbers = new Dictionary<string, int>(); 

            foreach (var path in paths)
            {
                var ids = path.Trim().Split(' ');
                foreach (var id in ids)
                {
                    if (numbers.ContainsKey(id))
                    {
                        numbers[id] = numbers[id] + 1;
                    }
                    else
                    {
                        numbers[id] = 1;
                    }
                }
            }
            var ordered = numbers.OrderByDescending(e => e.Value).Select(e => e.Key + " ");
            return ordered.ToList();
        }

        /// <summary>
        /// Cuts each path just after the earliest second occurrence of any id, so a menu that
        /// refers back to an ancestor shows the loop only once. For example, "100 200 100 200 " has
        /// candidates "100 200 100 " and the full path, and the shorter one is kept.
        /// </summary>
        List<string> TrimRecursion(List<string> normalizedPaths)
        {
            var trimmedPaths = new HashSet<string>();
            var recursivePaths = new List<string>();
            foreach (var path in normalizedPaths)
            {
                var ids = path.Trim().Split(' ');
                recursivePaths.Clear();
                foreach (var id in ids)
                {
                    // IndexOf searches the text, not whole ids, and other + 4 keeps the repeated
                    // id and its space when that id has three characters.
                    var first = path.IndexOf(id);
                    var other = path.IndexOf(id, first + 1);
                    if (other != -1)
                    {
                        recursivePaths.Add(path.Substring(0, other + 4));
                    }
                }
                if (recursivePaths.Count == 0)
                {
                    trimmedPaths.Add(path);
                }
                else
                {
                    // Candidates are sorted by length so that the earliest cut wins.
                    recursivePaths.Sort((x, y) => { return x.Length.CompareTo(y.Length); });
                    trimmedPaths.Add(recursivePaths[0]);
                }
            }
            PrintToDebug("NORM2", trimmedPaths.ToList());
            return trimmedPaths.ToList();
        }

        private void PrintToDebug(string message, string path)
        {
            var nameId = new StringBuilder();
            var menu = (KeyboardMenu)GetCurrentIKeyboard();
            var ids = path.Trim().Split(' ');

            foreach (var id in ids)
            {
                nameId.Append("'" + menu.FindReferencedKeyboard(Int32.Parse(id)).KeyboardName + "(" + id + ")' ");
            }
        }

        private void PrintToDebug(string message, List<string> paths)
        {
        }

        /// <summary>
        /// Groups the prefixes by first id and handles the largest groups first. Each path is
        /// walked from the root, and only the missing nodes are created, each keyed by id, showing
        /// the keyboard's name and tagged with its document.
        /// </summary>
        private void AddTreeNodes(List<string> fullPaths)
        {
            var menu = (GetCurrentIKeyboard() as KeyboardMenu);
            var groupedGids = fullPaths
                .GroupBy(s => s.Split(' ')[0])
                .OrderByDescending(g => g.Count());
            var existingTreeNodes = new Dictionary<string, TreeNode>();
            var menuDocuments = menu.GetAllKeyboardRefToKeyboardDocument();

            foreach (var gidc in groupedGids)
            {
                foreach (var path in fullPaths)
                {
                    // StartsWith compares text, so a path can be visited under more than one
                    // group. The ContainsKey checks make the repeated walks add nothing new.
                    if (path.StartsWith(gidc.Key))
                    {
                        var gids = path.Trim().Split(' ');

                        var treeNode = treeMenu.Nodes;
                        // When the path's first id was already placed under a parent during this
                        // call, the path is grafted into that parent's children instead of the
                        // root.
                        if (existingTreeNodes.ContainsKey(gids[0])
                         && existingTreeNodes[gids[0]].Parent != null)
                        {
                            treeNode = existingTreeNodes[gids[0]].Parent.Nodes;
                        }
                        for (int i = 0; i < gids.Length; i++)
                        {
                            var gid = gids[i];
                            if (!treeNode.ContainsKey(gid))
                            {
                                // Add a node to the list of nodes.
                                var menuDocument = menuDocuments[gid];
                                var menuNode = treeNode.Add(gid, menuDocument.KeyboardName);
                                menuNode.Tag = menuDocument;

                                treeNode = menuNode.Nodes;
                                // Records only the first node created for each id, which later
                                // grafts use as their anchor.
                                if (!existingTreeNodes.ContainsKey(gid))
                                {
                                    existingTreeNodes[gid] = menuNode;
                                }
                            }
                            else
                            {
                                treeNode = treeNode[gid].Nodes;
                            }
                        }
                    }
                }
            }
        }

        private void DeleteTreeNodes(List<string> fullPaths)
        {
            foreach (var path in fullPaths)
            {
                DeleteTreeNode(treeMenu.MenuTreeView.Nodes, path);
            }
        }

        /// <summary>
        /// Follows the path one id at a time and removes the node named by its last id, with its
        /// whole subtree. For example, "100 200 " finds node 100 and then removes child 200. If any
        /// id along the path is missing, nothing happens.
        /// </summary>
        private void DeleteTreeNode(TreeNodeCollection treeNodes, string path)
        {
            var index = path.IndexOf(' ');
            if (index != -1)
            {
                var gid = path.Substring(0, index);
                var child = treeNodes[gid];
                if (child != null)
                {
                    var l = path.Length - index - 1;
                    if (l > 0)
                    {
                        DeleteTreeNode(child.Nodes, path.Substring(index + 1, l));
                    }
                    else
                    {
                        treeNodes.RemoveByKey(gid);
                    }
                }
            }
        }

        /// <summary>
        /// Maps the prefix path of every node to that node, using the same format as
        /// ConvertToVerbose. For example, root 100 with child 200 gives "100 " and "100 200 ".
        /// </summary>
        private Dictionary<String, TreeNode> GetTreeViewNodes()
        {
            var nodes = new Dictionary<String, TreeNode>();
            foreach (TreeNode treeNode in treeMenu.Nodes)
            {
                var path = treeNode.Name + " ";
                GetTreeViewNodes(treeNode, path, nodes);
            }
            return nodes;
        }

        private void GetTreeViewNodes(TreeNode treeNode, String path, Dictionary<String, TreeNode> keyboardPathToTreeNodes)
        {
            keyboardPathToTreeNodes.Add(path, treeNode);
            foreach (TreeNode childNode in treeNode.Nodes)
            {
                GetTreeViewNodes(childNode, path + childNode.Name + " ", keyboardPathToTreeNodes);
            }
        }

        private void UpdateMenuTreeNames()
        {
            foreach (TreeNode treeNode in this.treeMenu.Nodes)
            {
                UpdateMenuTreeNames(treeNode);
            }
        }

        /// <summary>
        /// Refreshes the text of each tagged node from its document's Name. Untagged nodes keep
        /// their text, but their children are still visited.
        /// </summary>
        private void UpdateMenuTreeNames(TreeNode treeNode)
        {
            if (treeNode.Tag != null)
            {
                KeyboardDocument menuDocument = (KeyboardDocument)treeNode.Tag;
                treeNode.Text = menuDocument.Name;
            }
            foreach (TreeNode childNode in treeNode.Nodes)
            {
                UpdateMenuTreeNames(childNode);
            }
        }

        private void toolStripButtonAdd_Click(object sender, EventArgs e)
        {
            var currentMenu = GetCurrentIKeyboard() as KeyboardMenu;
            // Adds a root menu to the current menu keyboard and then rebuilds the tree to show it.
            currentMenu.CreateNewRootMenu();
            this.UpdateMenuTree();
        }

        private void toolStripButtonDelete_Click(object sender, EventArgs e)
        {
            // Passes the selected node through the context menu's Tag, so the shared delete item
            // acts on it as if it had been right-clicked.
            this.contextMenuTree.Tag = treeMenu.SelectedNode;
            this.contextMenuTreeDelete.PerformClick();
        }

        private void toolStripButtonEdit_Click(object sender, EventArgs e)
        {
            // Unlike Delete, this does not set contextMenuTree.Tag before triggering the
            // context-menu item.
            this.contextMenuTreeEdit.PerformClick();
        }
        #endregion

        #region IDisposable Support
        protected override void Dispose(bool disposing)
        {
            // The toolstrip manager is disposed only when components is non-null as well.
            if (disposing && components != null)
            {
                if (_toolStripManager != null) _toolStripManager.Dispose();
                components.Dispose();
            }

            // Any exception thrown by the base Dispose is caught and dropped, so disposing the
            // form never throws from here.
            try
            {
                base.Dispose(disposing);
            }
            catch
            {
            }
        }
        #endregion
    }
}
