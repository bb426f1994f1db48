/*
 * Handles the keyboard designer form's edit, zoom, file-close and undo/redo commands, and
 * refreshes the editor whenever the active keyboard tab changes. Cut and copy only record the
 * source key in a per-keyboard EditData entry in copyPasteData, and the paste handlers apply it
 * later to the selected keys. Each editing handler first detaches the form's normal
 * property-change handlers and attaches a lambda that records old values into one UndoRedoData, so
 * a multi-key edit becomes a single undo step; afterwards it restores the normal handlers. Undo
 * and redo detach the same handlers while they replay changes, then re-run the page-change refresh
 * with a null page.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;
using KeyboardDesigner.UI.KeyboardUI;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.DockWindows;
using KeyboardDesigner.UI.Forms;

namespace KeyboardDesigner
{
    public partial class FormKeyboardDesigner : DockContent
    {
        #region Events

        /// <summary>
        /// Rebuilds the editor state for the current keyboard. A null e.Page (passed by undo and
        /// redo) means a refresh only: toolbar buttons, the version label, tab-header button
        /// visibility and the menu tree's visibility are left as they are.
        /// </summary>
        private void tabKeyboard_PageChanged(object sender, KeyboardTabPageEventArgs e)
        {
            try
            {
                // The pane stays locked for the whole refresh; the finally block releases it even
                // when the method returns early for a tab without a keyboard.
                LockPaneForEditing();
                treeMenu.Nodes.Clear();
                toolStatusVersion.Text = string.Empty;

                IKeyboard currentIKeyboard = GetCurrentIKeyboard();

                // The assignment dock is reloaded before the null check, so with no keyboard it is
                // given null and cleared along with the rest.
                if (dockAssignment != null)
                    dockAssignment.LoadOperations(currentIKeyboard);

                if (currentIKeyboard == null)
                {
                    // With no keyboard every tab-header control is hidden and the toolbar is reset
                    // with no selected key.
                    tabKeyboard.AddRemoveVisible = false;
                    tabKeyboard.NextPreviousVisible = false;
                    tabKeyboard.RowColumnControlVisible = false;
                    RefreshToolbar(null);
                    return;
                }

                // The menu-operation entry exists in the edit context menu only while a MENU
                // keyboard is active. The Contains checks keep it from being inserted twice or
                // removed when absent, and the insert places it three entries before the end of
                // the menu.
                if (currentIKeyboard.KeyboardType == KDKeyboardType.MENU)
                {
                    if (!contextMenuEdit.Items.Contains(contextMenuEditMenuOperation))
                        contextMenuEdit.Items.Insert(contextMenuEdit.Items.Count - 3, contextMenuEditMenuOperation);
                }
                else
                {
                    if (contextMenuEdit.Items.Contains(contextMenuEditMenuOperation))
                        contextMenuEdit.Items.Remove(contextMenuEditMenuOperation);
                }



                // Paged and menu keyboards hand back the single design that is shown now;
                // everything below reads that design rather than the container.
                KeyboardDocument keyboard = currentIKeyboard.GetKeyboardToRender();

                if (e.Page != null)
                    UpdateToolbarButtons(keyboard);

                if (treeMenu != null && e.Page != null)
                {
                    // The menu tree is hidden for NORMAL keyboards and shown for PAGED and MENU
                    // keyboards; any other type leaves its visibility unchanged.
                    switch (currentIKeyboard.KeyboardType)
                    {
                        case KDKeyboardType.NORMAL:
                            if (treeMenu.Visible)
                                treeMenu.Hide();
                            break;
                        case KDKeyboardType.PAGED:
                            if (!treeMenu.Visible)
                                treeMenu.Show();
                            break;
                        case KDKeyboardType.MENU:
                            if (!treeMenu.Visible)
                                treeMenu.Show();
                            break;
                    }
                }

                if (keyboard != null)
                {
                    // Capability drives which header controls appear: add/remove is hidden only
                    // for a Fixed layout, and row/column controls appear only for a Configurable
                    // layout.
                    Capability caps = keyboard.Capability;

                    if (e.Page != null)
                        toolStatusVersion.Text = caps.ScaleType + " v" + caps.Version;

                    if (e.Page != null)
                        tabKeyboard.AddRemoveVisible = caps.AutoLayout != KeyboardLayoutType.Fixed;

                    if (e.Page != null)
                        tabKeyboard.NextPreviousVisible = currentIKeyboard.KeyboardType == KDKeyboardType.PAGED;

                    if (e.Page != null)
                        tabKeyboard.RowColumnControlVisible = caps.AutoLayout == KeyboardLayoutType.Configurable;

                    UpdateAddRemoveButtons();

                    // Previous/next page buttons are enabled according to whether the paged
                    // keyboard has a page before or after the one currently shown.
                    if (currentIKeyboard.KeyboardType == KDKeyboardType.PAGED)
                    {
                        PagedKeyboard pagesKb = (PagedKeyboard)currentIKeyboard;

                        tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.PreviousPage, pagesKb.HasPrevious());
                        tabKeyboard.SubHeaderButtonEnabled(KeyboardTabControl.ButtonType.NextPage, pagesKb.HasNext());
                    }
                    // The zoom combo is synchronised on every refresh, including the null-page
                    // refresh after undo and redo.
                    SetZoomCombo(keyboard.CurrentZoom);

                    // The toolbar reflects the first selected key, or no key when nothing is
                    // selected.
                    if (e.Page != null)
                        if (keyboard.SelectedKeys.Count > 0)
                            RefreshToolbar(keyboard.GetSelectedKeyAt(0));
                        else
                            RefreshToolbar(null);

                    // Simulates a table-reload notification so that table-dependent views are
                    // rebuilt for the new keyboard.
                    Tables_TablesReloaded(this, new EventArgs());
                }
                else
                {
                    if (e.Page != null)
                        RefreshToolbar(null);
                    treeMenu.Nodes.Clear();
                }
            }
            finally
            {
                // Runs on every path, including the early return above, so the pane is never left
                // locked.
                ReleasePane();
                if (e.Page != null)
                {
                    // Cut/copy/paste and undo/redo availability is recomputed only on a real page
                    // change; undo and redo update these themselves.
                    CheckCutCopyPaste();
                    UpdateUndoRedo();
                }
                UpdateMenuTree();
            }
        }

        private void button_Print_Click(object sender, EventArgs e)
        {
            KeyboardDocument currentKeyboard = GetCurrentKeyboard();
            if (currentKeyboard != null)
                KeyboardPrinter.StartPrintingKeyboard(currentKeyboard);
        }

        /// <summary>
        /// Opens the assign-operation dialog for the toolbar-selected key and applies its result. A
        /// key that already has a SwitchMenu operation is sent to ProcessEditForKey instead, unless
        /// the click came from the assign-operation menu item itself.
        /// </summary>
        private void contextMenuEditAssignOperation_Click(object sender, EventArgs e)
        {
            if (this._toolSelectedKey == null) return;
            if (this._toolSelectedKey.Operation.OperationID == OperationFormat.SwitchMenu && sender != contextMenuEditAssignOperation)
            {
                ProcessEditForKey(_toolSelectedKey);
                return;
            }
            try
            {
                IKeyboard currentIKeyboard = GetCurrentIKeyboard();

                // The dialog is seeded with the key's current operation, text, media ID and
                // background image, so it opens showing the existing assignment.
                using (FormAssignOperation assignDialog = new FormAssignOperation(currentIKeyboard, _toolSelectedKey.Operation, _toolSelectedKey.Text, _toolSelectedKey.MediaId, _toolSelectedKey.BackgroundImage))
                {
                    DialogResult diag = assignDialog.ShowDialog(this);
                    if (diag == DialogResult.OK)
                    {
                        // Before the operation is replaced, the old first reference is marked as
                        // no longer consumed on this keyboard, so it can be assigned again
                        // elsewhere.
                        if (_toolSelectedKey.Operation.OperationID != 0)
                            _toolSelectedKey.Operation.Reference1.SetIsConsumed(currentIKeyboard, false);

                        // A SwitchMenu operation is never replaced by the dialog's operation here;
                        // only its text and media are updated below.
                        if (this._toolSelectedKey.Operation.OperationID != OperationFormat.SwitchMenu)
                            _toolSelectedKey.Operation = assignDialog.GetOperation(false);

                        if (_toolSelectedKey != null)
                        {
                            _toolSelectedKey.Text = assignDialog.Description;

                            // Media fields are copied only when the keyboard's capability says it
                            // uses media; otherwise the dialog's media selection is ignored.
                            if (_toolSelectedKey.ParentKeyboard.Capability.UsesMedia == true)
                            {
                                _toolSelectedKey.MediaId = assignDialog.MediaID;

                                _toolSelectedKey.BackgroundImage = assignDialog.MediaFilename;

                                // When a switch-menu key refers to a sub-keyboard whose ID is
                                // strictly between 0 and MaxRefs, the same media is applied to
                                // that sub-keyboard. For example, with MaxRefs 10, IDs 1 through 9
                                // qualify and 0 or 10 do not.
                                if (_toolSelectedKey.Operation.OperationID == OperationFormat.SwitchMenu
                                    && _toolSelectedKey.Operation.Reference1 != null
                                    && _toolSelectedKey.Operation.Reference1.ID > 0
                                    && _toolSelectedKey.Operation.Reference1.ID < _toolSelectedKey.ParentKeyboard.Capability.MaxRefs)
                                {
                                    IKeyboard kb = GetCurrentIKeyboard();

                                    if (kb != null && kb.KeyboardType == KDKeyboardType.MENU)
                                    {
                                        KeyboardMenu menu = (KeyboardMenu)kb;

                                        KeyboardDocument kbMenu = menu.FindReferencedKeyboard(_toolSelectedKey.Operation.Reference1.ID);

                                        kbMenu.MediaId = assignDialog.MediaID;
                                        kbMenu.BackgroundImage = assignDialog.MediaFilename;
                                    }
                                }
                            }

                            // Pushes the new text to every key with a matching operation across
                            // all open tabs, and to the assignment dock.
                            UpdateDisplayText(_toolSelectedKey);

                            // Save the "last used" operation
                            OperationSelector.LastOperation = (OperationSelector.LastOperationClass)_toolSelectedKey.Operation.OperationID;
                            OperationSelector.LastOperation.Reference1 = _toolSelectedKey.Operation.Reference1.ID;
                            OperationSelector.LastOperation.Reference2 = _toolSelectedKey.Operation.Reference2.ID;
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                // Any failure while assigning is shown as an error box, and the rest of the
                // assignment is skipped.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1);
            }
        }

        /// <summary>
        /// Copies sourceKey's text onto every key, in every design of every open tab, whose
        /// operation ID is 300 and whose two reference IDs both equal sourceKey's. The assignment
        /// dock is then told about the same operation, references and text.
        /// </summary>
        private void UpdateDisplayText(KeyboardKey sourceKey)
        {
            foreach (KeyboardTabPage tabPg in tabKeyboard.Pages)
            {
                IKeyboard kbDoc = GetKeyboardFromTabPage(tabPg);

                // Paged and menu keyboards hold several designs, so each design is scanned, not
                // only the visible one.
                foreach (KeyboardDocument doc in kbDoc.Designs)
                {
                    foreach (KeyboardKey key in doc)
                    {
                        if (key.Operation.OperationID == 300
                           && key.Operation.Reference1.ID == sourceKey.Operation.Reference1.ID
                           && key.Operation.Reference2.ID == sourceKey.Operation.Reference2.ID)
                        {
                            key.Text = sourceKey.Text;
                        }
                    }
                }
            }

            dockAssignment.UpdateDisplayText(sourceKey.Operation.OperationID,
                                             sourceKey.Operation.Reference1.ID,
                                             sourceKey.Operation.Reference2.ID,
                                             sourceKey.Text);
        }

        /// <summary>
        /// Cut changes nothing yet: it marks the current key as the source and flags the action as
        /// CUT, and the paste handlers do the move later. Without edit data for the current
        /// keyboard the click does nothing.
        /// </summary>
        private void contextMenuEditCut_Click(object sender, EventArgs e)
        {
            if (HasEditData())
            {
                EditData editData = this.copyPasteData[GetCurrentKeyboard()];

                editData.Action = EditOption.CUT;
                editData.SourceKey = editData.CurrentKey;
            }
        }

        /// <summary>
        /// Copy records the current key as the source with action COPY; the data stays after a
        /// paste, so the same source can be pasted again.
        /// </summary>
        private void contextMenuEditCopy_Click(object sender, EventArgs e)
        {
            if (HasEditData())
            {
                EditData editData = this.copyPasteData[GetCurrentKeyboard()];

                editData.Action = EditOption.COPY;
                editData.SourceKey = editData.CurrentKey;
            }
        }

        /// <summary>
        /// Pastes the source key's properties through CopySpecial onto every selected key, and onto
        /// the destination key when it is not selected, recording all resulting property changes as
        /// one "Paste" undo step.
        /// </summary>
        private void contextMenuEditPasteSpecial_Click(object sender, EventArgs e)
        {
            if (HasEditData())
            {
                EditData editData = this.copyPasteData[GetCurrentKeyboard()];

                UndoRedoData udata = CreateUndo("Paste", UndoRedoAction.PropertyChanged);

                // The normal handlers are detached so that each change is captured only by the
                // lambda below and does not also produce a separate undo entry.
                editData.DestKey.ParentKeyboard.PropertyChanged -= this.propChangeHandler;
                editData.DestKey.ParentKeyboard.AfterPropertyChanged -= this.afterPropChangeHandler;

                EventHandler<ObjectPropertyChangedEventArgs> ep = (sender1, e1) =>
                {
                    udata.AddProperty(sender1, e1.PropertyName, e1.OldValue);
                };

                LockPaneForEditing();
                editData.DestKey.ParentKeyboard.PropertyChanged += ep;

                // keepkey goes false when the source key is itself one of the targets; a cut then
                // leaves the source alone instead of clearing it.
                bool keepkey = true;
                foreach (KeyboardKey key in editData.DestKey.ParentKeyboard.SelectedKeys)
                {
                    editData.SourceKey.CopySpecial(key);

                    if (key.Equals(editData.SourceKey))
                        keepkey = false;
                }
                if (!editData.DestKey.Selected)
                    editData.SourceKey.CopySpecial(editData.DestKey);
                if (editData.DestKey.Equals(editData.SourceKey))
                    keepkey = false;
                if (editData.Action == EditOption.CUT)
                {
                    // On a cut whose source was not pasted onto itself, the source key found by
                    // name in its own design, and every key grouped with it, loses its style,
                    // which completes the move.
                    if (keepkey)
                    {
                        KeyboardKey kkey = editData.SourceKey.ParentKeyboard.LookUp(editData.SourceKey.Name);
                        kkey.ClearStyle();

                        if (kkey.Contains.Count > 0)
                            foreach (Item item in kkey.Contains)
                            {
                                KeyboardKey srcKey = kkey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                if (srcKey != null)
                                    srcKey.ClearStyle();
                            }

                        // A cut keeps the key itself, which stays in the design; only a separate
                        // copy is disposed.
                        if (!kkey.Equals(editData.SourceKey))
                            editData.SourceKey.Dispose();
                    }
                }

                // The edit data is removed after a cut, so a cut pastes only once; copied data
                // stays for further pastes.
                if (editData.Action == EditOption.CUT)
                    if (HasEditData())
                        copyPasteData.Remove(GetCurrentKeyboard());

                // The recording lambda is detached and the normal handlers are restored in the
                // same order they were removed.
                editData.DestKey.ParentKeyboard.PropertyChanged -= ep;
                editData.DestKey.ParentKeyboard.PropertyChanged += this.propChangeHandler;
                editData.DestKey.ParentKeyboard.AfterPropertyChanged += this.afterPropChangeHandler;

                RefreshToolbar();
                UpdateMenuTree();
                ReleasePane();
            }
        }

        /// <summary>
        /// Pastes the recorded source key onto the selected keys of the current keyboard as one
        /// "Paste" undo step. Operations marked Singular in the capability can live on only one
        /// key, so pasting them onto several keys, copying them, or cutting them onto a grouped key
        /// is refused.
        /// </summary>
        private void contextMenuEditPaste_Click(object sender, EventArgs e)
        {
            if (HasEditData())
            {
                EditData editData = this.copyPasteData[GetCurrentKeyboard()];

                KeyboardDocument currentKeyboard = GetCurrentKeyboard();
                if (currentKeyboard == null)
                    return;

                // The undo entry is created before any change, so the refusal paths below can roll
                // it back with an undo and then drop the redo entry that the undo leaves behind.
                UndoRedoData udata = CreateUndo("Paste", UndoRedoAction.PropertyChanged);

                EventHandler<ObjectPropertyChangedEventArgs> ep = (sender1, e1) =>
                {
                    udata.AddProperty(sender1, e1.PropertyName, e1.OldValue);
                };

                // Declared outside the try because the code after the finally block also reads it.
                bool isSingular = false;
                try
                {
                    LockPaneForEditing();

                    editData.DestKey.ParentKeyboard.PropertyChanged -= this.propChangeHandler;
                    editData.DestKey.ParentKeyboard.AfterPropertyChanged -= this.afterPropChangeHandler;
                    editData.DestKey.ParentKeyboard.PropertyChanged += ep;

                    bool keepkey = true;

                    Capability caps = editData.DestKey.ParentKeyboard.Capability;
                    OperationDetails opDetails = null;

                    if (editData.SourceKey.Operation != null)
                    {
                        // An operation not listed in OperationsAllowed gives null details and is
                        // treated as not singular.
                        opDetails = caps.OperationsAllowed.FindOperation(editData.SourceKey.Operation.OperationID);

                        if (opDetails != null)
                            isSingular = opDetails.Singular;
                    }

                    if (isSingular)
                    {
                        // Several selected keys would all receive a singular operation. If any
                        // enabled selected key groups other keys the grouped message is shown;
                        // otherwise the assigned message is shown and the source key is animated
                        // to point out where the operation already lives.
                        if (editData.DestKey.ParentKeyboard.SelectedKeys.Count > 1)
                        {
                            bool inGroup = false;
                            foreach (KeyboardKey key in editData.DestKey.ParentKeyboard.SelectedKeys)
                                if (key.Enabled && key.Contains.Count > 0)
                                {
                                    inGroup = true;
                                    break;
                                }

                            if (inGroup)
                            {
                                KDLogger.ShowMessageBox(KDMessageType.OPERATION_SINGULAR_KEY_GROUPED);
                                buttonUndo_Click(this, EventArgs.Empty);
                                RemoveLastRedo();
                            }
                            else
                            {
                                KDLogger.ShowMessageBox(KDMessageType.OPERATION_SINGULAR_KEY_ASSIGNED);
                                buttonUndo_Click(this, EventArgs.Empty);
                                RemoveLastRedo();
                                AnimateKey(editData.SourceKey);
                            }
                            // This return, like the ones below, still goes through the finally
                            // block, which restores the handlers and releases the pane.
                            return;
                        }
                        else
                        {
                            // A single destination: a copy of a singular operation would duplicate
                            // it, so it is refused, while a cut is refused only when the
                            // destination key groups other keys.
                            if (editData.Action == EditOption.COPY)
                            {
                                KDLogger.ShowMessageBox(KDMessageType.OPERATION_SINGULAR_KEY_ASSIGNED);
                                buttonUndo_Click(this, EventArgs.Empty);
                                RemoveLastRedo();
                                AnimateKey(editData.SourceKey);
                                return;
                            }
                            else
                            {
                                if (editData.DestKey.Contains.Count > 0)
                                {
                                    KDLogger.ShowMessageBox(KDMessageType.OPERATION_SINGULAR_KEY_GROUPED);
                                    buttonUndo_Click(this, EventArgs.Empty);
                                    RemoveLastRedo();
                                    return;
                                }
                            }
                        }
                    }

                    // Each selected key and each key in its group receives the source. Enabled
                    // keys get the normal copy and disabled keys get the disabled-key copy. Group
                    // members are looked up by exact, case-sensitive name, and names with no
                    // matching key are skipped.
                    foreach (KeyboardKey key in editData.DestKey.ParentKeyboard.SelectedKeys)
                    {
                        if (key.Enabled)
                        {
                            // Singular operations and switch-menu operations pasted onto several
                            // keys or copied get a first CopyToNormalKey call without the extra
                            // flag, before the flagged copy below that every enabled key receives.
                            if (isSingular)
                            {
                                if (key.Contains.Count > 0)
                                {
                                    foreach (Item item in key.Contains)
                                    {
                                        KeyboardKey destKey = key.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                        if (destKey != null)
                                        {
                                            editData.SourceKey.CopyToNormalKey(destKey);
                                        }
                                    }
                                }
                                editData.SourceKey.CopyToNormalKey(key);
                            }
                            else if (opDetails != null && opDetails.OperationID == OperationFormat.SwitchMenu)
                            {
                                if (editData.DestKey.ParentKeyboard.SelectedKeys.Count > 1 || editData.Action == EditOption.COPY)
                                {
                                    // This cast requires the current keyboard to be a menu
                                    // keyboard whenever a SwitchMenu operation is pasted here.
                                    KeyboardMenu destMenu = (KeyboardMenu)GetCurrentIKeyboard();
                                    if (key.Contains.Count > 0)
                                    {
                                        foreach (Item item in key.Contains)
                                        {
                                            KeyboardKey destKey = key.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                            if (destKey != null)
                                            {
                                                editData.SourceKey.CopyToNormalKey(destKey);
                                            }
                                        }
                                    }
                                    editData.SourceKey.CopyToNormalKey(key);
                                }
                            }

                            if (key.Contains.Count > 0)
                            {
                                foreach (Item item in key.Contains)
                                {
                                    KeyboardKey destKey = key.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                    if (destKey != null)
                                    {
                                        editData.SourceKey.CopyToNormalKey(destKey, true);
                                    }
                                }
                            }
                            editData.SourceKey.CopyToNormalKey(key, true);
                        }
                        else
                        {
                            if (key.Contains.Count > 0)
                            {
                                foreach (Item item in key.Contains)
                                {
                                    KeyboardKey destKey = key.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                    if (destKey != null)
                                    {
                                        editData.SourceKey.CopyToDisableKey(destKey);
                                    }
                                }
                            }
                            editData.SourceKey.CopyToDisableKey(key);
                        }

                        // Pasting the source onto itself means the cut must not clear it
                        // afterwards.
                        if (key.Equals(editData.SourceKey))
                            keepkey = false;
                    }
                    if (isSingular)
                    {
                        // A singular cut moves the operation to the destination key with new
                        // reference objects that carry the same IDs and names, so the destination
                        // does not share the source's references. A grouped destination keeps its
                        // own operation and a message is shown instead.
                        if (editData.Action == EditOption.CUT)
                        {
                            OperationData opData = new OperationData(editData.SourceKey.Operation.OperationID);
                            opData.Reference1 = new TableItem(editData.SourceKey.Operation.Reference1.ID);
                            opData.Reference1.TableItemName = editData.SourceKey.Operation.Reference1.TableItemName;
                            opData.Reference2 = new TableItem(editData.SourceKey.Operation.Reference2.ID);
                            opData.Reference2.TableItemName = editData.SourceKey.Operation.Reference2.TableItemName;

                            if (editData.DestKey.Contains.Count < 1)
                                editData.DestKey.Operation = opData;
                            else
                                KDLogger.ShowMessageBox(KDMessageType.OPERATION_SINGULAR_KEY_GROUPED);
                        }
                    }
                    // A destination at the same position as the source is treated as the source
                    // itself, so a cut leaves it in place.
                    if (editData.DestKey.Position == editData.SourceKey.Position)
                        keepkey = false;

                    if (editData.Action == EditOption.CUT)
                    {
                        // The cut source is found by name in its own design; it and every key
                        // grouped with it lose their style, which completes the move.
                        if (keepkey)
                        {
                            KeyboardKey kkey = editData.SourceKey.ParentKeyboard.LookUp(editData.SourceKey.Name);

                            if (kkey.Contains.Count > 0)
                                foreach (Item item in kkey.Contains)
                                {
                                    KeyboardKey srcKey = kkey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                    if (srcKey != null)
                                        srcKey.ClearStyle();
                                }

                            kkey.ClearStyle();
                            // A cut keeps the key itself, which stays in the design; only a
                            // separate copy is disposed.
                            if (!kkey.Equals(editData.SourceKey))
                                editData.SourceKey.Dispose();
                        }
                    }

                    // After a cut the edit data is discarded, so a cut can be pasted only once; a
                    // copy can be pasted again.
                    if (editData.Action == EditOption.CUT)
                        if (HasEditData())
                            copyPasteData.Remove(GetCurrentKeyboard());
                }
                finally
                {
                    // Each normal handler is removed and then added again, leaving exactly one
                    // subscription whichever path was taken, including the refusal paths where
                    // buttonUndo_Click has already re-attached them. The recording lambda is
                    // removed on every path.
                    editData.DestKey.ParentKeyboard.AfterPropertyChanged -= this.afterPropChangeHandler;
                    editData.DestKey.ParentKeyboard.AfterPropertyChanged += this.afterPropChangeHandler;
                    editData.DestKey.ParentKeyboard.PropertyChanged -= ep;
                    editData.DestKey.ParentKeyboard.PropertyChanged -= this.propChangeHandler;
                    editData.DestKey.ParentKeyboard.PropertyChanged += this.propChangeHandler;
                    ReleasePane();
                    UpdateMenuTree();
                }

                RefreshToolbar();

                // A singular paste onto several keys, or a copied singular operation, ends with
                // the assigned notice, animating the source for a copy and the destination
                // otherwise.
                if (isSingular)
                {
                    if (editData.DestKey.ParentKeyboard.SelectedKeys.Count > 1 || editData.Action == EditOption.COPY)
                    {
                        KDLogger.ShowMessageBox(KDMessageType.OPERATION_SINGULAR_KEY_ASSIGNED);

                        if (editData.Action == EditOption.COPY)
                            AnimateKey(editData.SourceKey);
                        else
                            AnimateKey(editData.DestKey);
                    }
                }

            }
        }

        /// <summary>
        /// Clears the style of every selected key, of the current key when it is not selected, and
        /// of all keys grouped with them, as one "Clear Style" undo step. Each key's operation is
        /// saved before the clear and restored after it, so only appearance is reset.
        /// </summary>
        private void contextMenuEditClearStyle_Click(object sender, EventArgs e)
        {
            if (HasEditData())
            {
                EditData editData = this.copyPasteData[GetCurrentKeyboard()];

                // Edit data with no current key has no keyboard to work on, so nothing is done.
                if (editData.CurrentKey == null)
                    return;

                UndoRedoData udata = CreateUndo("Clear Style", UndoRedoAction.PropertyChanged);

                editData.CurrentKey.ParentKeyboard.PropertyChanged -= this.propChangeHandler;
                editData.CurrentKey.ParentKeyboard.AfterPropertyChanged -= this.afterPropChangeHandler;

                EventHandler<ObjectPropertyChangedEventArgs> ep = (sender1, e1) =>
                {
                    udata.AddProperty(sender1, e1.PropertyName, e1.OldValue);
                };

                editData.CurrentKey.ParentKeyboard.PropertyChanged += ep;

                foreach (KeyboardKey key in editData.CurrentKey.ParentKeyboard.SelectedKeys)
                {
                    // For selected keys the operation is saved only when its ID is non-zero;
                    // RestoreOperation is still called for every key.
                    if (key.Operation.OperationID != 0) key.SaveOperation();
                    key.ClearStyle();
                    key.RestoreOperation();

                    // Grouped keys are looked up by exact name in the current key's design, and
                    // names with no matching key are skipped.
                    if (key.Contains.Count > 0)
                        foreach (Item item in key.Contains)
                        {
                            KeyboardKey srcKey = editData.CurrentKey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                            if (srcKey != null)
                            {
                                srcKey.SaveOperation();
                                srcKey.ClearStyle();
                                srcKey.RestoreOperation();
                            }
                        }
                }
                // The key under the cursor is also cleared when it is not part of the selection,
                // so right-clicking an unselected key still affects it.
                if (!editData.CurrentKey.ParentKeyboard.SelectedKeys.Contains(editData.CurrentKey))
                {
                    editData.CurrentKey.SaveOperation();
                    editData.CurrentKey.ClearStyle();
                    editData.CurrentKey.RestoreOperation();

                    if (editData.CurrentKey.Contains.Count > 0)
                        foreach (Item item in editData.CurrentKey.Contains)
                        {
                            KeyboardKey srcKey = editData.CurrentKey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                            if (srcKey != null)
                            {
                                srcKey.SaveOperation();
                                srcKey.ClearStyle();
                                srcKey.RestoreOperation();
                            }
                        }
                }
                // Any pending cut or copy on this keyboard is discarded after a style clear.
                if (HasEditData())
                    copyPasteData.Remove(GetCurrentKeyboard());

                // The recording lambda is removed and the normal handlers are re-attached before
                // the design and toolbar are redrawn.
                editData.CurrentKey.ParentKeyboard.PropertyChanged -= ep;
                editData.CurrentKey.ParentKeyboard.PropertyChanged += this.propChangeHandler;
                editData.CurrentKey.ParentKeyboard.AfterPropertyChanged += this.afterPropChangeHandler;

                RefreshDesign();
                RefreshToolbar();
            }
        }

        private void exitToolStripMenuItem_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Zooms out by 12.5 points below 76% and by 25 points otherwise. For example, 100% gives
        /// 75%, 75% gives 62.5% and 50% gives 37.5%; CurrentZoom is a fraction, while ZoomView
        /// takes a percentage.
        /// </summary>
        private void button_ZoomOut_Click(object sender, EventArgs e)
        {
            KeyboardDocument kb = GetCurrentKeyboard();

            if (kb != null)
            {
                if (kb.CurrentZoom < 0.76f)
                    ZoomView((kb.CurrentZoom - 0.125f) * 100f);
                else
                    ZoomView((kb.CurrentZoom - 0.25f) * 100f);
            }
        }

        /// <summary>
        /// Fits the whole keyboard into the current pane, leaving 13 pixels of both width and
        /// height free; the fit factor is converted to a percentage for ZoomView.
        /// </summary>
        private void button_ZoomFit_Click(object sender, EventArgs e)
        {
            KeyboardDocument kb = GetCurrentKeyboard();

            if (kb != null)
            {
                Control c = GetCurrentPane();
                float zoomValue = KeyboardManager.GetFitZoomValue(kb, c.Width - 13, c.Height - 13);

                ZoomView(zoomValue * 100f);
            }
        }

        /// <summary>
        /// Same fit calculation as the fit button, but applied to the given document through
        /// ZoomKeyboardTo. It does nothing for a null document or when there is no current pane.
        /// </summary>
        private void ZoomKeyboardToFit(KeyboardDocument doc)
        {
            if (doc == null) return;

            Control ctrl = GetCurrentPane();

            if (ctrl != null)
            {
                float zoomValue = KeyboardManager.GetFitZoomValue(doc, ctrl.Width - 13, ctrl.Height - 13);

                ZoomKeyboardTo(doc, zoomValue * 100f);
            }
        }

        /// <summary>
        /// Zooms in by 12.5 points below 75% and by 25 points from 75% upward. For example, 50%
        /// gives 62.5%, 62.5% gives 75% and 75% gives 100%, mirroring the zoom-out steps.
        /// </summary>
        private void button_ZoomIn_Click(object sender, EventArgs e)
        {
            KeyboardDocument kb = GetCurrentKeyboard();

            if (kb != null)
            {
                if (kb.CurrentZoom < 0.75f)
                    ZoomView((kb.CurrentZoom + 0.125f) * 100f);
                else
                    ZoomView((kb.CurrentZoom + 0.25f) * 100f);
            }
        }

        /// <summary>
        /// The fixed zoom menu entries pass percentages straight to ZoomView.
        /// </summary>
        private void toolViewZoom25_Click(object sender, EventArgs e)
        {
            ZoomView(25);
        }

        private void toolViewZoom50_Click(object sender, EventArgs e)
        {
            ZoomView(50);
        }

        private void toolViewZoom75_Click(object sender, EventArgs e)
        {
            ZoomView(75);
        }

        private void toolViewZoom100_Click(object sender, EventArgs e)
        {
            ZoomView(100);
        }

        /// <summary>
        /// Fits only the keyboard's width, less 13 pixels, into the pane; the height may then
        /// overflow.
        /// </summary>
        private void toolViewZoomFitWidth_Click(object sender, EventArgs e)
        {
            KeyboardDocument kb = GetCurrentKeyboard();

            if (kb != null)
            {
                Control c = GetCurrentPane();
                float zoomValue = KeyboardManager.GetFitZoomWidthValue(kb, c.Width - 13);

                ZoomView(zoomValue * 100f);
            }
        }

        /// <summary>
        /// Fits only the keyboard's height, less 13 pixels, into the pane; the width may then
        /// overflow.
        /// </summary>
        private void toolViewZoomFitHeight_Click(object sender, EventArgs e)
        {
            KeyboardDocument kb = GetCurrentKeyboard();

            if (kb != null)
            {
                Control c = GetCurrentPane();
                float zoomValue = KeyboardManager.GetFitZoomHeightValue(kb, c.Height - 13);

                ZoomView(zoomValue * 100f);
            }
        }

        /// <summary>
        /// Closes the active design tab, if there is one. A NullReferenceException raised while
        /// closing is caught and ignored, so the click ends without an error.
        /// </summary>
        private void toolFileClose_Click(object sender, EventArgs e)
        {
            try
            {
                if (tabKeyboard.CurrentPage != null)
                    this.CloseDesign(tabKeyboard.CurrentPage);
            }
            catch (NullReferenceException)
            {
            }
        }

        /// <summary>
        /// The pages are first copied into a list, and the designs are closed from that snapshot,
        /// so the loop does not walk the Pages collection while closing may be changing it. A
        /// NullReferenceException stops the loop silently.
        /// </summary>
        private void toolFileCloaseAll_Click(object sender, EventArgs e)
        {
            try
            {
                List<KeyboardTabPage> pages = new List<KeyboardTabPage>();
                foreach (KeyboardTabPage page in this.tabKeyboard.Pages)
                    pages.Add(page);
                foreach (KeyboardTabPage page in pages)
                    this.CloseDesign(page);
                pages.Clear();
            }
            catch (NullReferenceException)
            {
            }
        }

        /// <summary>
        /// Reverts the last recorded change on the current keyboard. The normal property handlers
        /// are detached while DoUndoRedo applies old values, so the reverted properties are not
        /// recorded again as a new edit.
        /// </summary>
        private void buttonUndo_Click(object sender, EventArgs e)
        {
            KeyboardDocument currentKeyboard = GetCurrentKeyboard();

            if (currentKeyboard != null)
            {
                KeyboardDocument undoDoc = currentKeyboard;

                // Each keyboard has its own undo/redo history, chosen by the current undo/redo ID.
                UndoRedoManager instance = UndoRedoManager.GetUndoRedoManager(GetCurrentUndoRedoID());

                if (instance.IsUndoAvailable)
                {
                    undoDoc.PropertyChanged -= propChangeHandler;
                    undoDoc.AfterPropertyChanged -= afterPropChangeHandler;
                    DoUndoRedo(instance, undoDoc, UndoRedoEvent.UNDO);
                    undoDoc.Invalidate();
                    undoDoc.PropertyChanged += propChangeHandler;
                    undoDoc.AfterPropertyChanged += afterPropChangeHandler;
                }

                RefreshDesign();
                UpdateUndoRedo();
                RefreshToolbar(this._toolSelectedKey);

                // The page-change refresh is re-run with a null page: zoom, paging buttons and
                // tables are refreshed, and the toolbar layout and header visibility are kept.
                tabKeyboard_PageChanged(this.tabKeyboard,
                        new KeyboardTabPageEventArgs(null));

                UpdateMenuTree();
            }
        }

        /// <summary>
        /// Reapplies the last undone change, the mirror of buttonUndo_Click. Handlers are detached
        /// during the replay for the same reason, and the same null-page refresh follows.
        /// </summary>
        private void buttonRedo_Click(object sender, EventArgs e)
        {
            KeyboardDocument currentKeyboard = GetCurrentKeyboard();

            if (currentKeyboard != null)
            {
                KeyboardDocument redoDoc = currentKeyboard;

                UndoRedoManager instance = UndoRedoManager.GetUndoRedoManager(GetCurrentUndoRedoID());

                if (instance.IsRedoAvailable)
                {
                    redoDoc.PropertyChanged -= propChangeHandler;
                    redoDoc.AfterPropertyChanged -= afterPropChangeHandler;
                    DoUndoRedo(instance, redoDoc, UndoRedoEvent.REDO);
                    redoDoc.Invalidate();
                    redoDoc.PropertyChanged += propChangeHandler;
                    redoDoc.AfterPropertyChanged += afterPropChangeHandler;
                }

                RefreshDesign();
                UpdateUndoRedo();
                RefreshToolbar(this._toolSelectedKey);

                tabKeyboard_PageChanged(this.tabKeyboard,
                        new KeyboardTabPageEventArgs(null));

                UpdateMenuTree();
            }
        }
        #endregion
    }

}
