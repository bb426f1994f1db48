/*
 * Event handlers for the keyboard designer form. They cover removing keys, closing the form, zoom
 * and measurement units, the menu tree context menu (un-assign, delete, rename, edit), page
 * navigation and the tab sub-header buttons. Handlers that change a keyboard in bulk share one
 * pattern. They detach the shared propChangeHandler and afterPropChangeHandler from the affected
 * keyboard and record undo data explicitly through CreateUndo, or through a temporary handler.
 * They then reattach the shared handlers and refresh the design, the menu tree and the toolbar in
 * that order. The menu-tree handlers pass the clicked node from the Opening handler to the click
 * handlers through contextMenuTree.Tag.
 */
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.Forms;
using KeyboardDesigner.UI.KeyboardUI;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Drawing.Text;
using System.Linq;
using System.Reflection;
using System.Runtime;
using System.Threading;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;

namespace KeyboardDesigner
{
    public partial class FormKeyboardDesigner : DockContent
    {
        /// <summary>
        /// Which keys are removed depends on the layout type. For SelfService, only the last key
        /// goes, whatever is selected: with 5 keys, index 4 is removed. For Configurable, every
        /// selected key goes. Any other layout type leaves the list empty, yet the keyboard is
        /// still marked dirty and an undo entry is still created.
        /// </summary>
        private void removeKeyToolStripMenuItem_Click(object sender, EventArgs e)
        {
            KeyboardDocument currentKeyboard = GetCurrentKeyboard();
            if (currentKeyboard != null)
            {
                // Returning on an empty keyboard also protects the Count - 1 index used by the
                // SelfService branch, which would be -1 here.
                if (currentKeyboard.Count < 1)
                {
                    return;
                }

                tabKeyboard_PageChanged(this, new KeyboardTabPageEventArgs(null));

                // The candidate keys are copied into a separate list first, because the loop below
                // removes them from the keyboard and the selection that it would otherwise be
                // iterating.
                List<KeyboardKey> keysToBeRemoved = new List<KeyboardKey>();
                Capability cp = currentKeyboard.Capability;
                switch (cp.AutoLayout)
                {
                    case KeyboardLayoutType.SelfService:
                        keysToBeRemoved.Add(currentKeyboard[currentKeyboard.Count - 1]);
                        break;
                    case KeyboardLayoutType.Configurable:
                        keysToBeRemoved.AddRange(currentKeyboard.SelectedKeys);
                        break;
                    default:
                        break;
                }

                // Both group checks run before any change is made, so a blocked removal leaves the
                // keyboard untouched. This first check blocks removing a key that itself groups
                // other keys.
                foreach (KeyboardKey selectedKey in keysToBeRemoved)
                {
                    if (selectedKey.Contains.Count > 0)
                    {
                        KDLogger.ShowMessageBox("UNGROUP THE GROUPED KEYS TO REMOVE", string.Empty);
                        return;
                    }
                }

                // The second check blocks removing a key that is a member of some group.
                // Membership is matched by name, ignoring case under the current culture: a group
                // item named "Enter" blocks removing a key named "enter".
                foreach (KeyboardKey key in currentKeyboard)
                {
                    if (key.Contains.Count > 0)
                    {
                        foreach (Item item in key.Contains)
                        {
                            foreach (KeyboardKey selectedKey in keysToBeRemoved)
                            {
                                if (item.Name.Equals(selectedKey.Name, StringComparison.CurrentCultureIgnoreCase))
                                {
                                    KDLogger.ShowMessageBox("UNGROUP THE GROUPED KEYS TO REMOVE", string.Empty);
                                    return;
                                }
                            }
                        }
                    }
                }

                // The keyboard is marked dirty before the shared change handlers are detached.
                // Each removal is then written to the undo data directly, so none of the changes
                // go through the normal property tracking.
                currentKeyboard.Dirty = true;
                //-- Dont track PropertyChanged events during Lay operations

                UndoRedoData undoData = CreateUndo("Key Removed", UndoRedoAction.KeyRemoved);
                currentKeyboard.PropertyChanged -= propChangeHandler;
                currentKeyboard.AfterPropertyChanged -= afterPropChangeHandler;

                // menu is null when the current keyboard is not a KeyboardMenu; it is dereferenced
                // only inside the MENU branch below.
                var ik = GetCurrentIKeyboard();
                var menu = ik as KeyboardMenu;
                foreach (KeyboardKey selectedKey in keysToBeRemoved)
                {
                    selectedKey.Selected = false;
                    // Removing a switch-menu key from a menu keyboard marks the sub-menu it
                    // pointed to as Unassigned. FindReferencedKeyboard looks that sub-menu up by
                    // the ID in Reference1.
                    if (
                            ik.KeyboardType == KDKeyboardType.MENU &&
                            selectedKey.Operation != null &&
                            selectedKey.Operation.OperationID == OperationFormat.SwitchMenu
                       )
                    {
                        KeyboardDocument doc = menu.FindReferencedKeyboard(selectedKey.Operation.Reference1.ID);
                        if (doc != null)
                        {
                            doc.Unassigned = true;
                        }
                    }
                    // The parent link is cleared before the undo entry is recorded. The entry,
                    // keyed "KEY" plus the key name, stores the key object itself so an undo can
                    // put it back.
                    selectedKey.ParentKeyboard = null;
                    undoData.AddProperty(currentKeyboard, "KEY" + selectedKey.Name, selectedKey);
                    currentKeyboard.Remove(selectedKey);

                    // Runs the same handler that is subscribed to the static
                    // KeyboardKey.OperationChanged event, once for each removed key, so that views
                    // depending on key operations are updated.
                    KeyboardKey_OperationChanged(selectedKey, EventArgs.Empty);
                }

                // Refreshing the tree and tab title and re-arranging the keyboard happen while the
                // shared handlers are still detached, so the re-arrangement is not tracked as
                // separate property changes.
                UpdateMenuTree();
                tabKeyboard.CurrentPage.UpdateTitle();
                KeyboardManager.ArrangeKeyboard(currentKeyboard);

                // The handlers are reattached only after the removal loop and the re-arrangement
                // have run.
                currentKeyboard.PropertyChanged += propChangeHandler;
                currentKeyboard.AfterPropertyChanged += afterPropChangeHandler;

                // The toolbar then reflects the first key still selected, or no key at all when
                // the selection is empty.
                if (currentKeyboard.SelectedKeys.Count < 1)
                {
                    RefreshToolbar(null);
                    return;
                }

                // Only the first element of SelectedKeys is read; it drives RefreshToolbar and
                // RefreshDesign.
                using (var enumerator = currentKeyboard.SelectedKeys.GetEnumerator())
                {
                    if (enumerator.MoveNext())
                    {
                        var current = enumerator.Current;
                        RefreshToolbar(current);
                        RefreshDesign();
                    }
                    else
                    {
                        RefreshToolbar(null);
                    }
                }
            }
        }

        /// <summary>
        /// Closing first tries to close every open design. If any tab page is still open
        /// afterwards, the form close is cancelled and nothing is saved or released.
        /// </summary>
        private void formKeyboardDesigner_FormClosing(object sender, FormClosingEventArgs e)
        {
            MethodInvoker mi = null;

            toolFileCloaseAll_Click(this, EventArgs.Empty);

            if (tabKeyboard.PageCount > 0)
            {
                // Setting Cancel here also skips the settings save and the event cleanup below.
                e.Cancel = true;
            }
            if (!e.Cancel)
            {
                if (_currentConfiguration != null)
                {
                    // Window bounds are stored only in the Normal or Maximized state, so the
                    // bounds of a minimized window never overwrite the saved position; the
                    // maximized flag is stored in every state.
                    if (WindowState == FormWindowState.Normal || WindowState == FormWindowState.Maximized)
                    {
                        _currentConfiguration.WindowPos = Bounds;
                    }
                    _currentConfiguration.MaxWindow = (WindowState == FormWindowState.Maximized);
                    _currentConfiguration.SaveSettings(_toolStripManager);
                }

                // mi is always null at this point, so the cleanup delegate is always built.
                if (mi == null)
                {
                    // The four event subscriptions released here are on static events. A static
                    // event holding an instance handler keeps this form reachable until the
                    // handler is removed.
                    mi = () =>
                    {
                        KeyboardDesigner.BL.KB.KeyboardKey.OperationChanged -= new EventHandler(KeyboardKey_OperationChanged);
                        Tables.TablesReloaded -= new EventHandler(Tables_TablesReloaded);
                        Tables.DetachWatcher();
                        LanguageManager.LanguageChanged -= new EventHandler<LanguageChangedEventArgs>(LanguageManager_LanguageChanged);
                        Utils.PerformMemoryCleanUp();
                    };
                }

                try
                {
                    // DynamicInvoke wraps any exception thrown inside the delegate in a
                    // TargetInvocationException, which is caught and ignored. The close therefore
                    // goes ahead, but cleanup steps after the failing one are not run.
                    mi.DynamicInvoke(new object[] { });
                }
                catch (System.Reflection.TargetInvocationException)
                { }

            }
        }

        /// <summary>
        /// Each fixed zoom menu item passes its own constant to ZoomView.
        /// </summary>
        private void toolViewZoom10_Click(object sender, EventArgs e)
        {
            ZoomView(10);
        }

        private void toolViewZoom150_Click(object sender, EventArgs e)
        {
            ZoomView(150);
        }

        private void toolViewZoom200_Click(object sender, EventArgs e)
        {
            ZoomView(200);
        }

        private void toolStripMenuItem500_Click(object sender, EventArgs e)
        {
            ZoomView(500);
        }

        /// <summary>
        /// The handler removes itself from both Activated and ParentChanged, so the delayed message
        /// box and the first toolbar setup happen on the first of those events only.
        /// </summary>
        private void formKeyboardDesigner_Activated(object sender, EventArgs e)
        {
            this.Activated -= new EventHandler(formKeyboardDesigner_Activated);
            this.ParentChanged -= new EventHandler(formKeyboardDesigner_Activated);
            KDLogger.ShowDelayedMessageBox();
            UpdateToolbarButtons(GetCurrentKeyboard());
            UpdateToolBarAndSeperatorsVisibility(_toolBars.Values);
            Invalidate();
        }

        /// <summary>
        /// Wrappers used by the tab sub-header buttons. RemoveKey also recomputes which add and
        /// remove buttons are enabled, because the key count has changed.
        /// </summary>
        private void AddKey()
        {
            addKeyToolStripMenuItem_Click(this, EventArgs.Empty);
        }

        private void RemoveKey()
        {
            removeKeyToolStripMenuItem_Click(this, EventArgs.Empty);
            UpdateAddRemoveButtons();
        }

        /// <summary>
        /// Enables the sub-header buttons against the current keyboard's limits, and hides the add
        /// and remove buttons when no keyboard is open. For SelfService, the limit is the
        /// template's key count: with a 12-key template and 12 keys, Add is disabled and Remove
        /// stays enabled. For Configurable, the limit is rows times columns: a 3x4 layout with 11
        /// keys allows Add, and Remove also needs a selection. Rows and columns can grow up to the
        /// template's layout and shrink down to 1.
        /// </summary>
        private void UpdateAddRemoveButtons()
        {
            KeyboardDocument kb = GetCurrentKeyboard();

            if (kb == null)
            {
                tabKeyboard.AddRemoveVisible = false;
                return;
            }
            KeyboardTemplate template = kb.Template;
            int keyCount;

            switch (kb.AutoLayout)
            {
                case KeyboardLayoutType.SelfService:
                    keyCount = template.KeyCount;
                    tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.AddKey, (kb.KeyCount < keyCount));
                    tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.RemoveKey, (kb.KeyCount > 0));
                    break;
                case KeyboardLayoutType.Configurable:
                    {
                        keyCount = kb.KeyboardKeyLayout.Rows * kb.KeyboardKeyLayout.Columns;
                        tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.AddKey, (kb.KeyCount < keyCount));
                        tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.RemoveKey, (kb.KeyCount > 0 && kb.SelectedKeys.Count > 0));
                        tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.AddRow, (kb.KeyboardKeyLayout.Rows < template.KeyboardKeyLayout.Rows));
                        tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.AddColumn, (kb.KeyboardKeyLayout.Columns < template.KeyboardKeyLayout.Columns));
                        tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.RemoveRow, (kb.KeyboardKeyLayout.Rows > 1));
                        tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.RemoveColumn, (kb.KeyboardKeyLayout.Columns > 1));
                    }
                    break;
                default:
                    break;
            }
        }

        private void tabKeyboard_CloseButtonClick(object sender, KeyboardTabPageEventArgs e)
        {
            CloseDesign(e.Page);
        }

        /// <summary>
        /// Every item is unchecked first and then only the current unit is checked; a unit other
        /// than MM or INCHES leaves none checked.
        /// </summary>
        private void toolViewDimension_DropDownOpening(object sender, EventArgs e)
        {
            foreach (ToolStripMenuItem item in toolViewDimension.DropDownItems)
            {
                item.Checked = false;
            }

            switch (KDGlobal.UserDisplayUnit)
            {
                case DisplayUnit.MM:
                    toolViewDimensionMillimeter.Checked = true;
                    break;
                case DisplayUnit.INCHES:
                    toolViewDimensionInches.Checked = true;
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// The unit is a global setting, so changing it is followed by a toolbar refresh that shows
        /// measurements in the new unit.
        /// </summary>
        private void toolViewDimensionInches_Click(object sender, EventArgs e)
        {
            KDGlobal.UserDisplayUnit = DisplayUnit.INCHES;
            RefreshToolbar();
        }

        private void toolViewDimensionMillimeter_Click(object sender, EventArgs e)
        {
            KDGlobal.UserDisplayUnit = DisplayUnit.MM;
            RefreshToolbar();
        }

        /// <summary>
        /// Runs the same memory clean-up that the form performs when it closes, on each timer tick.
        /// </summary>
        private void timerCleanUp_Tick(object sender, EventArgs e)
        {
            Utils.PerformMemoryCleanUp();
        }

        /// <summary>
        /// The item texts are re-localized every time the menu opens. Cancel is set to true up
        /// front, so the menu appears only when all checks pass: the keyboard is a menu, the cursor
        /// is inside a node's bounds, and that node carries a KeyboardDocument.
        /// </summary>
        private void contextMenuTree_Opening(object sender, System.ComponentModel.CancelEventArgs e)
        {
            contextMenuTreeUnAssign.Text = LanguageManager.GetScreenText("UN-ASSIGN");
            contextMenuTreeDelete.Text = LanguageManager.GetScreenText("DELETE");
            contextMenuTreeRename.Text = LanguageManager.GetScreenText("RENAME");
            contextMenuTreeEdit.Text = LanguageManager.GetScreenText("EDIT");

            e.Cancel = true;
            IKeyboard kb = GetCurrentIKeyboard();

            if (kb == null)
            {
                return;
            }

            if (kb.KeyboardType != KDKeyboardType.MENU)
            {
                return;
            }

            // Control.MousePosition is in screen coordinates; it is converted to the tree view's
            // client coordinates before hit testing.
            Point mouseLoc = treeMenu.MenuTreeView.PointToClient(Control.MousePosition);
            TreeViewHitTestInfo t = treeMenu.HitTest(mouseLoc);

            if (t.Node != null)
            {
                // Un-assign is enabled only for nodes that have a parent. The root node has no
                // parent document to detach from.
                contextMenuTreeUnAssign.Enabled = t.Node.Parent != null;
                if (t.Node.Bounds.Contains(mouseLoc) && t.Node.Tag is KeyboardDocument)
                {
                    treeMenu.SelectedNode = t.Node;
                    // The clicked node is kept in the menu's Tag for the click handlers, which
                    // clear it again when they finish.
                    contextMenuTree.Tag = t.Node;
                    e.Cancel = false;
                }
            }
        }

        /// <summary>
        /// Detaches the clicked sub-menu node from its parent menu. Both the node and its parent
        /// must carry documents.
        /// </summary>
        private void contextMenuTreeUnAssign_Click(object sender, EventArgs e)
        {
            if (contextMenuTree.Tag is TreeNode)
            {
                IKeyboard kb = GetCurrentIKeyboard();

                if (kb.KeyboardType == KDKeyboardType.MENU)
                {
                    TreeNode node = (TreeNode)contextMenuTree.Tag;
                    KeyboardDocument parent = null;
                    KeyboardDocument doc = (KeyboardDocument)node.Tag;
                    if (node.Parent != null)
                    {
                        parent = (KeyboardDocument)node.Parent.Tag;
                    }

                    if (doc != null && parent != null)
                    {
                        KeyboardMenu menu = (KeyboardMenu)kb;
                        UndoRedoData undoData = CreateUndo("Un-Assign", UndoRedoAction.PropertyChanged);
                        // While the shared handlers are detached, this temporary handler records
                        // each property's old value into the undo data, so the un-assign can be
                        // undone.
                        EventHandler<ObjectPropertyChangedEventArgs> handler = (sender1, e1) => undoData.AddProperty(sender1, e1.PropertyName, e1.OldValue);

                        KeyboardDocument current = GetCurrentKeyboard();
                        if (current != null)
                        {
                            current.PropertyChanged -= propChangeHandler;
                            current.AfterPropertyChanged -= afterPropChangeHandler;
                            current.PropertyChanged += handler;
                        }

                        // The key in the parent that references the document is looked up before
                        // the prompt. The confirmation defaults to NO.
                        KeyboardKey key = KeyboardMenu.FindReferencingKey(parent, doc);
                        if (KDLogger.ShowMessageBox("ARE YOU SURE TO UN-ASSIGN", " '" + doc.Name + "'.", KDMessageBoxButtons.YESNO, KDMessageBoxIcon.QUESTION, KDMessageBoxResult.NO) == KDMessageBoxResult.YES)
                        {
                            UnAssignSubMenu(menu, key, doc);
                        }

                        // Handlers are reattached to whichever keyboard is current after the
                        // un-assign. This runs whether the user confirmed or not.
                        current = GetCurrentKeyboard();
                        if (current != null)
                        {
                            current.PropertyChanged += propChangeHandler;
                            current.AfterPropertyChanged += afterPropChangeHandler;
                            current.PropertyChanged -= handler;
                        }

                        RefreshDesign();
                        UpdateMenuTree();
                        RefreshToolbar();
                    }
                }
            }
            // Clearing the Tag means a later click cannot act on a stale node.
            contextMenuTree.Tag = null;
        }

        /// <summary>
        /// Un-assigns sub-menus from the keys selected on the canvas, using the current keyboard's
        /// copy/paste edit data. With several keys selected, doc ends up as the document of the
        /// last switch-menu key. The message names that one document when at most one selected key
        /// switches menus. Examples: one key selected gives count 0; one switch-menu key plus two
        /// other keys gives count 1. When no selected key lacks a switch-menu operation, the plural
        /// text is used.
        /// </summary>
        private void contextMenuEditUnAssign_Click(object sender, EventArgs e)
        {
            if (HasEditData())
            {
                bool withoutmenukey = false;
                int withmenukeycount = 0;
                EditData editData = copyPasteData[GetCurrentKeyboard()];
                if (editData.CurrentKey == null)
                {
                    return;
                }

                IKeyboard kb = GetCurrentIKeyboard();

                if (kb.KeyboardType == KDKeyboardType.MENU)
                {
                    KeyboardMenu menu = (KeyboardMenu)kb;
                    string message = string.Empty;
                    KeyboardDocument doc = menu.FindReferencedKeyboard(editData.CurrentKey.Operation.Reference1.ID);
                    if (editData.CurrentKey.ParentKeyboard.SelectedKeys.Count > 1)
                    {
                        foreach (KeyboardKey item in editData.CurrentKey.ParentKeyboard.SelectedKeys)
                        {
                            if (item.Operation.OperationID == OperationFormat.SwitchMenu)
                            {
                                doc = menu.FindReferencedKeyboard(item.Operation.Reference1.ID);
                                withmenukeycount++;
                            }
                            else
                            {
                                withoutmenukey = true;
                            }

                        }
                    }
                    else
                    {
                        withoutmenukey = true;
                    }

                    if (doc == null)
                    {
                        return;
                    }
                    if (withoutmenukey && withmenukeycount < 1)
                    {
                        message = " '" + doc.Name + "'.";
                    }
                    else if (withoutmenukey && withmenukeycount == 1)
                    {
                        message = " '" + doc.Name + "'.";
                    }
                    else
                    {
                        message = LanguageManager.GetScreenText("SELECTED SUB MENUS") + "?";
                    }
                    if (KDLogger.ShowMessageBox("ARE YOU SURE TO UN-ASSIGN", message, KDMessageBoxButtons.YESNO, KDMessageBoxIcon.QUESTION, KDMessageBoxResult.NO) == KDMessageBoxResult.YES)
                    {
                        UndoRedoData undoData = CreateUndo("Un-Assign", UndoRedoAction.PropertyChanged);
                        EventHandler<ObjectPropertyChangedEventArgs> handler = (sender1, e1) => undoData.AddProperty(sender1, e1.PropertyName, e1.OldValue);

                        // The handlers are swapped on the parent keyboard of the edit data's
                        // current key, not on GetCurrentKeyboard, and restored in the same way
                        // afterwards.
                        editData.CurrentKey.ParentKeyboard.PropertyChanged -= propChangeHandler;
                        editData.CurrentKey.ParentKeyboard.AfterPropertyChanged -= afterPropChangeHandler;
                        editData.CurrentKey.ParentKeyboard.PropertyChanged += handler;
                        // Every selected key is passed to UnAssignSubMenu together with the same
                        // document found above.
                        foreach (KeyboardKey key in editData.CurrentKey.ParentKeyboard.SelectedKeys)
                        {
                            if (doc != null)
                            {
                                UnAssignSubMenu(menu, key, doc);
                            }
                        }
                        editData.CurrentKey.ParentKeyboard.PropertyChanged += propChangeHandler;
                        editData.CurrentKey.ParentKeyboard.AfterPropertyChanged += afterPropChangeHandler;
                        editData.CurrentKey.ParentKeyboard.PropertyChanged -= handler;

                        RefreshDesign();
                        UpdateMenuTree();
                        RefreshToolbar();
                    }
                }
            }
        }

        /// <summary>
        /// Deletes the sub-menu document of the clicked tree node after a confirmation that
        /// defaults to NO. The shared handlers are detached only around DeleteSubMenu. The menu as
        /// a whole is then marked dirty and the undo/redo state is refreshed.
        /// </summary>
        private void contextMenuTreeDelete_Click(object sender, EventArgs e)
        {
            if (contextMenuTree.Tag is TreeNode)
            {
                IKeyboard kb = GetCurrentIKeyboard();

                if (kb.KeyboardType == KDKeyboardType.MENU)
                {
                    TreeNode node = (TreeNode)contextMenuTree.Tag;
                    KeyboardDocument doc = node.Tag as KeyboardDocument;
                    if (node.Parent != null)
                    {
                        _ = (KeyboardDocument)node.Parent.Tag;
                    }

                    if (doc != null)
                    {
                        KeyboardMenu menu = (KeyboardMenu)kb;

                        if (KDLogger.ShowMessageBox("ARE YOU SURE TO DELETE", " '" + doc.Name + "'.", KDMessageBoxButtons.YESNO, KDMessageBoxIcon.QUESTION, KDMessageBoxResult.NO) == KDMessageBoxResult.YES)
                        {
                            KeyboardDocument current = GetCurrentKeyboard();
                            if (current != null)
                            {
                                current.PropertyChanged -= propChangeHandler;
                                current.AfterPropertyChanged -= afterPropChangeHandler;
                            }

                            menu.DeleteSubMenu(doc);

                            current = GetCurrentKeyboard();
                            if (current != null)
                            {
                                current.PropertyChanged += propChangeHandler;
                                current.AfterPropertyChanged += afterPropChangeHandler;
                            }

                            menu.Dirty = true;
                            UpdateUndoRedo();

                            RefreshDesign();
                            // If the deleted document was the selected node, selection moves to
                            // its parent before the tree is rebuilt.
                            if (treeMenu.SelectedNode != null && treeMenu.SelectedNode.Tag == doc)
                            {
                                treeMenu.SelectedNode = treeMenu.SelectedNode.Parent;
                            }
                            UpdateMenuTree();
                            RefreshToolbar();
                        }
                    }
                }
            }
            contextMenuTree.Tag = null;
        }

        /// <summary>
        /// Deletes the sub-menus referenced by the selected canvas keys. With a single selection,
        /// the referenced document must exist and is named in the prompt. With several selections,
        /// a generic prompt is used.
        /// </summary>
        private void contextMenuEditDelete_Click(object sender, EventArgs e)
        {
            if (HasEditData())
            {
                EditData editData = copyPasteData[GetCurrentKeyboard()];
                if (editData.CurrentKey == null)
                {
                    return;
                }

                IKeyboard kb = GetCurrentIKeyboard();

                if (kb != null && kb.KeyboardType == KDKeyboardType.MENU)
                {
                    KeyboardMenu menu = (KeyboardMenu)kb;
                    string message = string.Empty;
                    KeyboardDocument doc = menu.FindReferencedKeyboard(editData.CurrentKey.Operation.Reference1.ID);
                    if (editData.CurrentKey.ParentKeyboard.SelectedKeys.Count == 1)
                    {
                        if (doc == null)
                        {
                            return;
                        }
                        message = " '" + doc.Name + "'.";
                    }
                    else
                    {
                        message = LanguageManager.GetScreenText("SELECTED SUB MENUS") + "?";
                    }
                    if (KDLogger.ShowMessageBox("ARE YOU SURE TO DELETE", message, KDMessageBoxButtons.YESNO, KDMessageBoxIcon.QUESTION, KDMessageBoxResult.NO) == KDMessageBoxResult.YES)
                    {
                        // The referenced IDs are collected before any deletion, so the list is
                        // fixed while sub-menus are removed. Keys without an operation, or with
                        // another operation, are skipped.
                        var menuIds = editData.CurrentKey.ParentKeyboard.SelectedKeys
                            .Where(k => k.Operation != null && k.Operation.OperationID == OperationFormat.SwitchMenu)
                            .Select(k => k.Operation.Reference1.ID)
                            .ToList();
                        KeyboardDocument current = GetCurrentKeyboard();
                        if (current != null)
                        {
                            current.PropertyChanged -= propChangeHandler;
                            current.AfterPropertyChanged -= afterPropChangeHandler;
                        }

                        // The current key's document is deleted first, and the loop skips it to
                        // avoid a second delete. Example: the current key references A and the
                        // selection references A and B; A is deleted, then A is skipped and B is
                        // deleted.
                        if (doc != null)
                        {
                            menu.DeleteSubMenu(doc);
                        }
                        foreach (var menuId in menuIds)
                        {
                            KeyboardDocument itemDoc = menu.FindReferencedKeyboard(menuId);
                            if (itemDoc != null && itemDoc != doc)
                            {
                                menu.DeleteSubMenu(itemDoc);
                            }
                        }

                        current = GetCurrentKeyboard();
                        if (current != null)
                        {
                            current.PropertyChanged += propChangeHandler;
                            current.AfterPropertyChanged += afterPropChangeHandler;
                        }

                        RefreshDesign();
                        UpdateMenuTree();
                        RefreshToolbar();
                    }
                }
            }
        }

        /// <summary>
        /// Paging applies only to PAGED keyboards; for any other type the buttons do nothing.
        /// </summary>
        private void PreviousPage()
        {
            IKeyboard kb = GetCurrentIKeyboard();

            if (kb != null && kb.KeyboardType == KDKeyboardType.PAGED)
            {
                ((PagedKeyboard)kb).MovePrevious();
                UpdateView();
            }
        }

        private void NextPage()
        {
            IKeyboard kb = GetCurrentIKeyboard();

            if (kb != null && kb.KeyboardType == KDKeyboardType.PAGED)
            {
                ((PagedKeyboard)kb).MoveNext();
                UpdateView();
            }
        }

        /// <summary>
        /// Any open edit box on the current canvas is closed before a toolbar item is handled. Main
        /// menu clicks reuse this through menuMain_ItemClicked.
        /// </summary>
        private void toolMain_BeforeItemClick(object sender, EventArgs e)
        {
            KeyboardDesignCanvas pane = GetCurrentPane();
            if (pane != null)
            {
                pane.CloseEditBox();
            }
        }

        private void menuMain_ItemClicked(object sender, ToolStripItemClickedEventArgs e)
        {
            toolMain_BeforeItemClick(toolMain, EventArgs.Empty);
        }

        /// <summary>
        /// The toolbar button and the view menu item toggle the same global flag, then redraw the
        /// design.
        /// </summary>
        private void toolShowKeyDecoration_Click(object sender, EventArgs e)
        {
            KDGlobal.ShowKeyDecoration = !KDGlobal.ShowKeyDecoration;
            RefreshDesign();
        }

        private void toolViewShowKeyDecoration_Click(object sender, EventArgs e)
        {
            KDGlobal.ShowKeyDecoration = !KDGlobal.ShowKeyDecoration;
            RefreshDesign();
        }

        /// <summary>
        /// Starts in-place editing of the selected node's label; the new name is applied in
        /// treeMenu_AfterLabelEdit.
        /// </summary>
        private void contextMenuTreeRename_Click(object sender, EventArgs e)
        {
            treeMenu.SelectedNode.BeginEdit();
        }

        /// <summary>
        /// The selected node's text identifies the menu to edit; node names are refreshed
        /// afterwards, and the menu is marked dirty.
        /// </summary>
        private void contextMenuTreeEdit_Click(object sender, EventArgs e)
        {
            KeyboardMenu menu = GetCurrentIKeyboard() as KeyboardMenu;
            menu.EditMenu(treeMenu.SelectedNode.Text);
            UpdateMenuTreeNames();

            menu.Dirty = true;
            UpdateUndoRedo();
        }

        /// <summary>
        /// A null Label means no new text was committed. The text is trimmed, so "  Drinks "
        /// becomes "Drinks", and a label that is empty after trimming changes nothing. A name
        /// already used by another document in the menu is rejected with an error.
        /// </summary>
        private void treeMenu_AfterLabelEdit(object sender, NodeLabelEditEventArgs e)
        {
            if (e.Node.Tag != null)
            {
                if (e.Label != null)
                {
                    string label = e.Label.Trim();
                    if (label.Length > 0)
                    {
                        KeyboardMenu menu = (KeyboardMenu)GetCurrentIKeyboard();
                        if (menu.GetKeyboardDocumentByName(label) != null)
                        {
                            MessageBox.Show(LanguageManager.GetScreenText("Please choose another name"), LanguageManager.GetScreenText("Error"), MessageBoxButtons.OK, MessageBoxIcon.Error);
                            e.CancelEdit = true;
                            return;
                        }

                        // This handler is unsubscribed while the document's Name is assigned and
                        // subscribed again right after.
                        treeMenu.AfterLabelEdit -= new EventHandler<NodeLabelEditEventArgs>(treeMenu_AfterLabelEdit);

                        KeyboardDocument doc = e.Node.Tag as KeyboardDocument;
                        (e.Node.Tag as KeyboardDocument).Name = label;
                        treeMenu.AfterLabelEdit += new EventHandler<NodeLabelEditEventArgs>(treeMenu_AfterLabelEdit);

                        RefreshDesign();
                        UpdateMenuTreeNames();

                        doc.Dirty = true;
                        UpdateUndoRedo();
                        // The edit is cancelled even on success. The node text shown comes from
                        // the document names through UpdateMenuTreeNames, not from the raw typed
                        // label.
                        e.CancelEdit = true;
                    }
                }
            }
        }

        private void treeMenu_BeforeLabelEdit(object sender, NodeLabelEditEventArgs e)
        {
        }

        /// <summary>
        /// F2 starts a rename only when the current keyboard is a menu.
        /// </summary>
        private void treeMenu_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                if (GetCurrentIKeyboard() != null)
                {
                    if (GetCurrentIKeyboard().KeyboardType == KDKeyboardType.MENU)
                    {
                        contextMenuTreeRename_Click(sender, e);
                    }
                }
            }
        }

        /// <summary>
        /// On close, the group and ungroup items are re-enabled, whatever state they had while the
        /// menu was open.
        /// </summary>
        private void contextMenuEdit_Closed(object sender, ToolStripDropDownClosedEventArgs e)
        {
            contextMenuEditGroupKeys.Enabled = true;
            contextMenuEditUnGroupKey.Enabled = true;
        }

        /// <summary>
        /// Routes each sub-header button to its action; row and column changes apply to the current
        /// keyboard.
        /// </summary>
        private void tabKeyboard_SubHeaderButtonClicked(object sender, SubHeaderButonClickEventArgs e)
        {
            switch (e.Button)
            {
                case SubHeaderButton.AddKey:
                    AddKey();
                    break;

                case SubHeaderButton.RemoveKey:
                    RemoveKey();
                    break;

                case SubHeaderButton.PreviousPage:
                    PreviousPage();
                    break;

                case SubHeaderButton.NextPage:
                    NextPage();
                    break;

                case SubHeaderButton.AddRow:
                    AddRow(GetCurrentKeyboard());
                    break;

                case SubHeaderButton.AddColumn:
                    AddColumn(GetCurrentKeyboard());
                    break;

                case SubHeaderButton.RemoveRow:
                    RemoveRow(GetCurrentKeyboard());
                    break;

                case SubHeaderButton.RemoveColumn:
                    RemoveColumn(GetCurrentKeyboard());
                    break;

                default:
                    break;
            }
        }

        /// <summary>
        /// Gives the toolbar-selected key a SwitchMenu operation if it has a different one, and
        /// remembers SwitchMenu as the last used operation. If the tree selection is not the
        /// current keyboard, SelectNode is called with the current keyboard and that node.
        /// </summary>
        private void contextMenuEditMenuOperation_Click(object sender, EventArgs e)
        {
            if (HasEditData())
            {
                if (_toolSelectedKey == null)
                {
                    return;
                }

                if (_toolSelectedKey.Operation.OperationID != OperationFormat.SwitchMenu)
                {
                    _toolSelectedKey.Operation = new OperationData(OperationFormat.SwitchMenu);
                    OperationSelector.LastOperation = OperationFormat.SwitchMenu;

                    if (treeMenu.SelectedNode != null && treeMenu.SelectedNode.Tag != GetCurrentKeyboard())
                    {
                        SelectNode(GetCurrentKeyboard(), treeMenu.SelectedNode);
                    }
                }

                UpdateMenuTree();
            }
        }

        /// <summary>
        /// Once the window handle exists, every thread waiting on newSyncLockObj through
        /// Monitor.Wait is woken. Monitor.PulseAll requires holding that lock, hence the lock
        /// block.
        /// </summary>
        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            lock (newSyncLockObj)
            {
                Monitor.PulseAll(newSyncLockObj);
            }
        }
    }
}
