/*
 * Handles several editing actions of the keyboard designer form: removing the last column of a
 * grid keyboard and renumbering what is left, applying dragged keys or a dropped operation onto
 * target keys, flashing a key, moving between menu keyboards from a key, and a few menu, language
 * and new-design handlers. Keys are named by their 1-based position in row-major order, so name
 * lookups depend on the layout's Rows and Columns. The column removal and both drop handlers
 * follow one pattern. Each creates an undo record and detaches the form's PropertyChanged and
 * AfterPropertyChanged handlers. It then makes its changes while recording old values, reattaches
 * the handlers, and refreshes the toolbar, design and menu tree.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.KeyboardUI;
using WeifenLuo.WinFormsUI.Docking;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Prompts;
using KeyboardDesigner.UI.Forms;
using KeyboardDesigner.BL;

namespace KeyboardDesigner
{
    public partial class FormKeyboardDesigner : DockContent
    {
        /// <summary>
        /// Removes the rightmost column and renumbers the remaining keys. For example, a 2x3 layout
        /// has keys "1" to "6": keys "3" and "6" are removed, "1" and "2" keep their names, "4"
        /// becomes "3" and "5" becomes "4". This leaves "1" to "4" for the new 2x2 layout.
        /// </summary>
        private void RemoveColumn(KeyboardDocument doc)
        {
            if (doc == null)
                return;

            if (doc.Template == null) 
                return;

            // A layout with a single column is left unchanged, since removing it would leave zero
            // columns.
            if (doc.KeyboardKeyLayout.Columns < 2)
                return;

            // Visits only the last-column positions (Columns, 2*Columns, ... Rows*Columns), which
            // are the keys about to be removed. A grouped or hidden key there stops the whole
            // operation before anything is changed.
            for (int ctr = doc.KeyboardKeyLayout.Columns; ctr <= doc.KeyboardKeyLayout.Rows * doc.KeyboardKeyLayout.Columns; ctr += doc.KeyboardKeyLayout.Columns)
            {
                KeyboardKey key = doc.LookUp(ctr.ToString("0", KDGlobal.FormatProvider), StringComparison.Ordinal);
                if (key != null)
                {
                    // A key with Contains entries heads a group, and an invisible key is treated
                    // as covered by a group. Either one blocks removal until the keys are
                    // ungrouped.
                    if (key.Contains.Count > 0 || !key.Visible)
                    {
                        KDLogger.ShowMessageBox("UNGROUP THE GROUPED KEYS TO REMOVE", string.Empty);
                        return;
                    }
                    
                }
            }

            // Snapshot of every position's key, taken before the document is cleared. Entries can
            // be null where a position has no key.
            Dictionary<int, KeyboardKey> oldKeyList = new Dictionary<int, KeyboardKey>();

            // Maps each renamed key's old name to its new name, so that group membership lists can
            // be rewritten afterwards.
            Dictionary<string, string> oldToNewList = new Dictionary<string, string>();
            
            UndoRedoData undo = CreateUndo("Column Removed", UndoRedoAction.KeyRemoved);

            // The form's handlers are detached while keys are renamed and removed one by one. The
            // undo record is filled in by hand with AddProperty instead.
            doc.PropertyChanged -= propChangeHandler;
            doc.AfterPropertyChanged -= afterPropChangeHandler;

            // The layout is saved before Columns is decremented, so undo can restore the old grid
            // size.
            undo.AddProperty(doc, "KeyboardKeyLayout", doc.KeyboardKeyLayout);
            // Still uses the old Columns value, because the decrement happens only after all
            // renumbering is done.
            for (int ctr = 1; ctr <= doc.KeyboardKeyLayout.Rows * doc.KeyboardKeyLayout.Columns; ctr++)
            {
                string name = ctr.ToString("0", KDGlobal.FormatProvider);
                oldKeyList.Add(ctr, doc.LookUp(name, StringComparison.Ordinal));
            }

            // Empties the document so the surviving keys can be re-added in their new name order.
            doc.Clear();
            int newKeyName = 1;
            for (int ctr = 1; ctr <= doc.KeyboardKeyLayout.Rows * doc.KeyboardKeyLayout.Columns; ctr++)
            {
                KeyboardKey oldKey = oldKeyList[ctr];

                // A position that is a multiple of Columns is in the last column. For example,
                // with 3 columns, positions 3 and 6 are removed.
                if (ctr % doc.KeyboardKeyLayout.Columns == 0)
                {
                    if (oldKey != null)
                    {
                        oldKey.Selected = false;
                        oldKey.ParentKeyboard = null;
                        
                        // The removed key is stored under "KEY" plus its name, so undo can put it
                        // back.
                        undo.AddProperty(doc, "KEY" + oldKey.Name, oldKey);

                        doc.Remove(oldKey);
                        KeyboardKey_OperationChanged(oldKey, EventArgs.Empty);
                    }
                }
                else
                {
                    // newKeyName only advances for kept positions, so kept keys get consecutive
                    // names that close the gap left by each removed column entry.
                    string key = newKeyName.ToString("0", KDGlobal.FormatProvider);

                    if (oldKey != null)
                    {
                        // Keys whose position number does not change, such as those in the first
                        // row before the removed column, keep their name and get no undo entry.
                        if (!oldKey.Name.Equals(key, StringComparison.Ordinal))
                        {
                            undo.AddProperty(oldKey, "Name", oldKey.Name);

                            oldToNewList.Add(oldKey.Name, key);
                            
                            oldKey.Name = key;
                        }

                        doc.Add(oldKey);                        
                    }
                    newKeyName++;
                }
            }

            // Points the toolbar's key at the first selected key after the rebuild. When nothing
            // is selected, the previous value is kept.
            if (doc.SelectedKeys.Count > 0)
                _toolSelectedKey = doc.SelectedKeys[0];

            // Group members are stored by name, so each group's Contains list is rebuilt with the
            // renamed names. Names that did not change are copied as they are.
            foreach (KeyboardKey key in doc)
            {
                if (key.Contains.Count > 0)
                {
                    // The list is cloned before being cleared, so its old entries can still be
                    // read while new ones are added.
                    ItemCollection<Item> collection = (ItemCollection<Item>)key.Contains.Clone();

                    undo.AddProperty(key, "Contains", key.Contains);

                    key.Contains.Clear();
                    foreach (Item item in collection)
                    {
                        string name = item.Name;

                        if (oldToNewList.ContainsKey(item.Name))
                            name = oldToNewList[item.Name];

                        key.Contains.AddItem(name, name);
                    }
                }
            }

			// The column count drops only now, after both loops above have used the old value.
			doc.KeyboardKeyLayout.Columns -= 1;

            tabKeyboard.CurrentPage.UpdateTitle();

            // Lays out the keys again for the new grid before the design is redrawn.
            KeyboardManager.ArrangeKeyboard(doc);

			RefreshDesign();

            // Handlers are reattached only after all changes, so they see the finished layout.
            doc.PropertyChanged += propChangeHandler;
            doc.AfterPropertyChanged += afterPropChangeHandler;

            UpdateAddRemoveButtons();
        }

        /// <summary>
        /// Returns null when no design pane is active.
        /// </summary>
        internal KeyboardDocument GetCurrentKeyboard()
        {
            KeyboardDesignCanvas designer = GetCurrentPane();
            if (designer == null)
                return null;

            return designer.KeyboardDesign;
        }

        /// <summary>
        /// Like GetCurrentKeyboard, but returns the pane's keyboard object rather than its
        /// document. Null when no pane is active.
        /// </summary>
        internal KeyboardDesigner.UI.KeyboardUI.IKeyboard GetCurrentIKeyboard()
        {
            KeyboardDesignCanvas designer = GetCurrentPane();
            if (designer == null)
                return null;

            return designer.GetIKeyboard();
        }

        /// <summary>
        /// Flashes a key by toggling its selection 8 times, 200 ms apart. That is about 1.6 seconds
        /// in total, and because the count is even the key ends in its original selection state.
        /// </summary>
        internal void AnimateKey(KeyboardKey key)
        {
            if (key == null)
                return;

            // The loop runs on a thread-pool thread through the delegate's BeginInvoke, so the
            // form stays responsive during the sleeps.
            MethodInvoker animateMethod = delegate
            {
                try
                {
                    for (int ctr = 0; ctr < 8; ctr++)
                    {
                        key.Selected = !key.Selected;

                        // Each redraw is marshalled to the UI thread with Invoke, since the loop
                        // runs off the UI thread.
                        Invoke(new OneParameterInvoker<KeyboardKey>(RefreshDesign), key);

                        Thread.Sleep(200);
                    }

                    RefreshToolbar(_toolSelectedKey);
                }
                catch (ObjectDisposedException)
                {

                }
            };

            animateMethod.BeginInvoke(null, null);       

        }

        /// <summary>
        /// Shows the main menu and assigns the standard Ctrl shortcuts to file, edit and grouping
        /// commands.
        /// </summary>
        public void EnableMenuShortcuts()
        {
            this.menuMain.Visible = true;
            this.toolFileNew.ShortcutKeys = Keys.N | Keys.Control;
            this.toolFileSave.ShortcutKeys = Keys.S | Keys.Control;
            this.toolFileOpen.ShortcutKeys = Keys.O | Keys.Control;
            this.toolFilePrint.ShortcutKeys = Keys.P | Keys.Control;

            this.toolEditCut.ShortcutKeys = Keys.X | Keys.Control;
            this.toolEditCopy.ShortcutKeys = Keys.C | Keys.Control;
            this.toolEditPaste.ShortcutKeys = Keys.V | Keys.Control;
            this.toolEditPasteSpecial.ShortcutKeys = Keys.V | Keys.Shift | Keys.Control;
            this.toolEditUndo.ShortcutKeys = Keys.Z | Keys.Control;
            this.toolEditRedo.ShortcutKeys = Keys.R | Keys.Control;
            this.contextMenuEditGroupKeys.ShortcutKeys = Keys.G | Keys.Control;
            this.contextMenuEditUnGroupKey.ShortcutKeys = Keys.U | Keys.Control;
        }
		 
        /// <summary>
        /// Setting Text also sets TabText, so the docking tab caption always matches the window
        /// title.
        /// </summary>
        public override string Text
        {
            get
            {
                return base.Text;
            }
            set
            {
                base.Text = value;
                base.TabText = value;
            }
        }

        /// <summary>
        /// Applies dragged source keys onto the keys found under their drop positions, as a copy or
        /// a move. All property changes are gathered into one "Drag Drop" undo record.
        /// </summary>
        private void KeyboardDesignDocument_KeyDragDropped(object sender, KeyDragEventArgs e)
        {
            KeyboardDocument doc = GetCurrentKeyboard();

            if (doc == null)
                return;

            UndoRedoData undo = CreateUndo("Drag Drop", UndoRedoAction.PropertyChanged);
            // Records the old value of every property change made during the drop into this drop's
            // undo record, in place of the form's usual handler.
            EventHandler<ObjectPropertyChangedEventArgs> localPropChange = delegate(object sender1, ObjectPropertyChangedEventArgs e1)
            {
                undo.AddProperty(sender1, e1.PropertyName, e1.OldValue);
            };
            // The document's Capability decides which operations exist and whether an operation is
            // singular.
            Capability Capability = doc.Capability;
            
            try
            {                
                LockPaneForEditing();

                doc.PropertyChanged -= propChangeHandler;
                doc.AfterPropertyChanged -= afterPropChangeHandler;
                doc.PropertyChanged += localPropChange;

                // Each source key is cloned into a detached key with the same position number
                // before any target is written. This keeps the source data available after a move
                // clears the source keys, or when one dragged key lands on another.
                Dictionary<int, KeyboardKey> clonedKeys = new Dictionary<int, KeyboardKey>();
                foreach (KeyValuePair<int, KeyboardKey> keyValue in e.SourceKeys)
                {
                    KeyboardKey sourceKey = new KeyboardKey(keyValue.Key, null);
                    keyValue.Value.CopyToNormalKey(sourceKey, true);
                    clonedKeys.Add(keyValue.Key, sourceKey);
                }
                
                KeyboardDesignCanvas designer = GetCurrentPane();
                foreach (KeyValuePair<int, KeyboardKey> keyValue in e.SourceKeys)
                {                    
                    Rectangle bounds = keyValue.Value.CurrentBounds;

                    // Drop point is the source bounds scaled by the zoom plus the drag and
                    // keyboard offsets. For example, X=40 at zoom 1.5 with offsets 10 and 5 gives
                    // 60+10+5=75.
                    Point pt = new Point((int)((bounds.X * doc.CurrentZoom) + e.DragOffset.X + e.KeyboardOffset.X), (int)((keyValue.Value.CurrentBounds.Y * doc.CurrentZoom) + e.DragOffset.Y + e.KeyboardOffset.Y));
                    
                    // Sources that land outside any key are skipped.
                    KeyboardKey targetKey = designer.GetKeyUnderPoint(pt);

                    if (targetKey != null)
                    {
                        KeyboardKey dstKey = targetKey;
                        KeyboardKey copySource = clonedKeys[keyValue.Key];
                        // The clone takes the target's keyboard as its parent before copying into
                        // the target.
                        copySource.ParentKeyboard = targetKey.ParentKeyboard;
                        // A key dropped onto its own position is left unchanged.
                        if (targetKey.Position != copySource.Position)
                        {
                            // A move clears the operation and style of the source key and of every
                            // key in its group, before the copy is written to the target.
                            if (e.DragAction == KDDragAction.MOVE)
                            {
                                if (keyValue.Value.Contains.Count > 0)
                                {
                                    foreach (Item item in keyValue.Value.Contains)
                                    {
                                        KeyboardKey sourceChildKey = keyValue.Value.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                        if (sourceChildKey != null)
                                        {
                                            sourceChildKey.Operation = OperationData.Empty;
                                            sourceChildKey.ClearStyle(true);
                                        }
                                    }
                                }

                                keyValue.Value.Operation = OperationData.Empty;
                                keyValue.Value.ClearStyle(true);
                            }

                            // An operation counts as singular only if the Capability's allowed
                            // list has it and marks it so. Unknown operations are treated as not
                            // singular.
                            bool operationIsSingular = false;
                            OperationDetails operation = null;
                            if (copySource.Operation != null)
                            {
                                operation = Capability.OperationsAllowed.FindOperation(copySource.Operation.OperationID);

                                if (operation != null)
                                    operationIsSingular = operation.Singular;
                            }

                            // Copying a singular operation would create a second key with it, so a
                            // copy is refused. The target's enabled state and grouping only choose
                            // which message is shown.
                            if (operationIsSingular && e.DragAction == KDDragAction.COPY)
                            {
                                if (dstKey.Enabled)
                                {
                                    if (dstKey.Contains.Count > 0)
                                    {
                                        KDLogger.ShowMessageBox(KDMessageType.OPERATION_SINGULAR_KEY_GROUPED);
                                        // Undoes the changes recorded so far for this drop and
                                        // removes the matching redo entry, so the refused drop
                                        // leaves no trace. The finally block still restores
                                        // handlers and releases the pane.
                                        this.buttonUndo_Click(this, EventArgs.Empty);
                                        this.RemoveLastRedo();                                        
                                        return;
                                    }
                                    else
                                    {
                                        KDLogger.ShowMessageBox(KDMessageType.OPERATION_SINGULAR_KEY_ASSIGNED);
                                        this.buttonUndo_Click(this, EventArgs.Empty);
                                        this.RemoveLastRedo();
                                        // Flashes the source key to show where the singular
                                        // operation is already assigned.
                                        AnimateKey(keyValue.Value);
                                        return;
                                    }
                                }
                                else 
                                {
                                    if (targetKey.Contains.Count > 0)
                                    {
                                        KDLogger.ShowMessageBox(KDMessageType.OPERATION_SINGULAR_KEY_GROUPED);
                                        this.buttonUndo_Click(this, EventArgs.Empty);
                                        this.RemoveLastRedo();
                                        return;
                                    }
                                }
                            }

                            // Enabled targets get a normal copy, and disabled targets get the
                            // disable-key copy further below. In each case the group members of
                            // the target receive the same copy as the target itself.
                            if (dstKey.Enabled)
                            {                               
                                bool isEnabled = false;

                                // At this point a singular operation can only be moving, because
                                // singular copies returned above.
                                if (operationIsSingular)
                                {
                                    if (dstKey.Contains.Count > 0)
                                    {
                                        foreach (Item item in dstKey.Contains)
                                        {
                                            KeyboardKey childKey = dstKey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                            if (childKey != null)
                                                copySource.CopyToNormalKey(childKey, e.DragAction == KDDragAction.MOVE);
                                        }
                                    }
                                    copySource.CopyToNormalKey(dstKey, e.DragAction == KDDragAction.MOVE);
                                    isEnabled = true;
                                }
                                else if (operation != null && operation.OperationID == OperationFormat.SwitchMenu && e.DragAction == KDDragAction.COPY)
                                {
                                    // Copying a SwitchMenu key goes through the menu keyboard, so
                                    // that the target gets its own submenu.
                                    KeyboardMenu menu = (KeyboardMenu)GetCurrentIKeyboard();
                                    if (dstKey.Contains.Count > 0)
                                    {
                                        foreach (Item item in dstKey.Contains)
                                        {
                                            KeyboardKey childKey = dstKey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                            if (childKey != null)
                                                copySource.CopyToNormalKey(childKey, false);
                                        }
                                    }
                                    copySource.CopyToNormalKey(dstKey, false);


                                    bool opCreated = false;
                                    // Creates or selects the submenu for the target. opCreated
                                    // reports whether a new submenu keyboard was made.
                                    KeyboardDocument newDoc = menu.CreateSelectSubMenu(dstKey, false, out opCreated);
                                    // Group members take the target's operation as it stands after
                                    // the submenu was set up.
                                    if (dstKey.Contains.Count > 0)
                                    {
                                        foreach (Item item in dstKey.Contains)
                                        {
                                            KeyboardKey childKey = dstKey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                            if (childKey != null)
                                                childKey.Operation = dstKey.Operation;
                                        }
                                    }
                                    // Without a submenu document the whole drop is undone, as in
                                    // the singular refusals above.
                                    if (newDoc != null)
                                    {
                                        UpdateMenuTree();
                                        // Only a newly created submenu is arranged and zoomed to
                                        // fit. An existing one keeps its layout.
                                        if (opCreated)
                                        {
                                            KeyboardManager.ArrangeKeyboard(newDoc);
                                            this.ZoomKeyboardToFit(newDoc);
                                        }
                                        isEnabled = true;
                                    }
                                    else
                                    {
                                        this.buttonUndo_Click(this, EventArgs.Empty);
                                        this.RemoveLastRedo();
                                        return;
                                    }
                                }

                                // isEnabled is set by the two branches above once they have
                                // written the target. Any other operation gets the plain copy
                                // here.
                                if (!isEnabled)
                                {
                                    if (dstKey.Contains.Count > 0)
                                    {
                                        foreach (Item item in dstKey.Contains)
                                        {
                                            KeyboardKey childKey = dstKey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                            if (childKey != null)
                                                copySource.CopyToNormalKey(childKey, true);
                                        }
                                    }
                                    copySource.CopyToNormalKey(dstKey, true);
                                }
                            }
                            else
                            {
                                if (dstKey.Contains.Count > 0)
                                {
                                    foreach (Item item in dstKey.Contains)
                                    {
                                        KeyboardKey childKey = dstKey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
                                        if (childKey != null)
                                            copySource.CopyToDisableKey(childKey);
                                    }
                                }
                                // Disabled targets receive the copy through CopyToDisableKey
                                // rather than CopyToNormalKey.
                                copySource.CopyToDisableKey(dstKey);
                            }
                        }
                    }
                }

                //CLONED KEYS
                foreach (KeyValuePair<int, KeyboardKey> keyValue in clonedKeys)
                    keyValue.Value.Dispose();
            }
            finally
            {
                // Removing the form's handlers before adding them back keeps them attached exactly
                // once, however far the try block got.
                doc.PropertyChanged -= localPropChange;  
                doc.PropertyChanged -= propChangeHandler;
                doc.AfterPropertyChanged -= afterPropChangeHandler;

                doc.PropertyChanged += propChangeHandler;
                doc.AfterPropertyChanged += afterPropChangeHandler;

                // The toolbar shows the first selected key, or the empty toolbar state when
                // nothing is selected.
                if (doc.SelectedKeys.Count > 0)
                {
                    foreach (KeyboardKey key in doc.SelectedKeys)
                    {                         
                       RefreshToolbar(key);
                       break;
                    }
                }
                else                
                    RefreshToolbar();
                
                ReleasePane();

                this.UpdateMenuTree();
            }                
        }

        /// <summary>
        /// Assigns a dragged operation to the target key through the same property-apply path that
        /// edits use, with the change recorded in one "Drag Drop" undo record.
        /// </summary>
        private void KeyboardDesignDocument_ReferenceItemDropped(object sender, ItemDragEventArgs<OperationData> e)
        {
            KeyboardDocument doc = GetCurrentKeyboard();

            if (doc == null)
                return;

            UndoRedoData undo = CreateUndo("Drag Drop", UndoRedoAction.PropertyChanged);
            EventHandler<ObjectPropertyChangedEventArgs> localPropChange = delegate(object sender1, ObjectPropertyChangedEventArgs e1)
            {
                undo.AddProperty(sender1, e1.PropertyName, e1.OldValue);
            };

            Capability Capability = doc.Capability;

            try
            {

            LockPaneForEditing();
                        
            doc.PropertyChanged -= propChangeHandler;
            doc.AfterPropertyChanged -= afterPropChangeHandler;

            doc.PropertyChanged += localPropChange;

            // modifiy the value of the property and make the change.
            ObjectPropertyChangedEventArgs args = new ObjectPropertyChangedEventArgs("Operation", e.TargetKey.Operation, e.Item, false);
            // When the target is not selected, the current key selection is saved and reloaded
            // around the change. This leaves the user's selection as it was.
            bool restore = false;
            if (!e.TargetKey.Selected)
            {
                e.TargetKey.ParentKeyboard.SaveKeySelection();
                restore = true;
            }
            // The change is an "Operation" property change from the key's current operation to the
            // dropped item.
            ApplyPropertyToKey(doc, e.TargetKey, args, undo);
            // Called directly, because the form's after-change handler is detached at this point.
            design_AfterPropertyChanged(e.TargetKey, args);
            if (restore)
                e.TargetKey.ParentKeyboard.LoadKeySelection();

            }catch{

            }
            finally
            {
            // Same handler restore and toolbar refresh as after a key drop.
            doc.PropertyChanged -= localPropChange;
            doc.PropertyChanged -= propChangeHandler;
            doc.AfterPropertyChanged -= afterPropChangeHandler;

            doc.PropertyChanged += propChangeHandler;
            doc.AfterPropertyChanged += afterPropChangeHandler;

            if (doc.SelectedKeys.Count > 0)
            {
                foreach (KeyboardKey key in doc.SelectedKeys)
                {
                    RefreshToolbar(key);
                    break;
                }
            }
            else
                RefreshToolbar();
            
            ReleasePane();

            this.UpdateMenuTree();
            }
        }

        /// <summary>
        /// Re-invokes itself on the UI thread when raised from another thread, and then returns.
        /// </summary>
        private void KeyboardDesignDocument_KeysSelected(object sender, KeySelectEventArgs e)
        {
            if (InvokeRequired)
            {
                Invoke(new EventHandler<KeySelectEventArgs>(KeyboardDesignDocument_KeysSelected), sender, e);
                return;
            }

			// A null selection refreshes the toolbar empty but keeps the last toolbar key.
			if (e.SelectedKey != null)
			{
                _toolSelectedKey = e.SelectedKey;
				RefreshToolbar(e.SelectedKey);
			}
			else
				RefreshToolbar(null);

            CheckToolbars();
            
            RefreshDesign();
        }

        /// <summary>
        /// Enter on a selected key opens operation assignment, except for a SwitchMenu key, which
        /// goes to the edit path instead. The else binds to the inner if.
        /// </summary>
        private void tmpTabPage_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r' && _toolSelectedKey != null)
                if (_toolSelectedKey.Operation == null || _toolSelectedKey.Operation.OperationID != OperationFormat.SwitchMenu)
                    this.contextMenuEditAssignOperation_Click(sender, new EventArgs());
                else
                    ProcessEditForKey(_toolSelectedKey);
        }

        /// <summary>
        /// Acts on a key as an edit: a SwitchMenu or ReturnMain key opens its referenced keyboard,
        /// and other keys open the text edit box when their Text property is visible.
        /// </summary>
        private void ProcessEditForKey(KeyboardKey key)
        {
            KeyboardDesignCanvas designer = GetCurrentPane();

            if (key == null)
                return;

            if (key.Operation != null)
            {
                if (key.Operation.OperationID == OperationFormat.SwitchMenu)
                {
                    // A reference ID must be above 0 and below the capability's MaxRefs to be
                    // followed. For example, with MaxRefs 10, IDs 1 to 9 qualify.
                    if (key.Operation.Reference1 != null && key.Operation.Reference1.ID > 0 && key.Operation.Reference1.ID < key.ParentKeyboard.Capability.MaxRefs)
                    {
                        KeyboardDesigner.UI.KeyboardUI.IKeyboard currentKeyboard = GetCurrentIKeyboard();
                        if (currentKeyboard != null && currentKeyboard.KeyboardType == KDKeyboardType.MENU)
                        {
                            KeyboardMenu menu = (KeyboardMenu)currentKeyboard;
                            KeyboardDocument otherDoc = menu.FindReferencedKeyboard(key.Operation.Reference1.ID);
                            SetCurrentDesign(menu, otherDoc);

                            // First looks for the referenced keyboard among the children of the
                            // selected tree node. If it is not there, it walks up from the parent
                            // to an ancestor with the same Tag as the selected node and searches
                            // that ancestor's children.
                            if (!SelectNode(otherDoc, this.treeMenu.SelectedNode))
                            {
                                TreeNode node = this.treeMenu.SelectedNode.Parent;
                                for (; node != null; node = node.Parent)
                                {
                                    if (node.Tag == treeMenu.SelectedNode.Tag)
                                        break;
                                }
                                SelectNode(otherDoc, node);
                            }
                        }
                    }
                }
                else if (key.Operation.OperationID == OperationFormat.ReturnMain)
                {
                    // Same ID range rule as for SwitchMenu, but only switches the design without
                    // changing the tree selection.
                    if (key.Operation.Reference1.ID > 0 && key.Operation.Reference1.ID < key.ParentKeyboard.Capability.MaxRefs)
                    {
                        KeyboardDesigner.UI.KeyboardUI.IKeyboard currentKeyboard = GetCurrentIKeyboard();
                        if (currentKeyboard != null && currentKeyboard.KeyboardType == KDKeyboardType.MENU)
                        {
                            KeyboardMenu menu = (KeyboardMenu)currentKeyboard;
                            KeyboardDocument otherDoc = menu.FindReferencedKeyboard(key.Operation.Reference1.ID);
                            SetCurrentDesign(menu, otherDoc);
                        }
                    }
                }
                else if (key.IsPropertyVisible("Text"))
                    designer.SetEditBox(key);
            }
            else
            {
                if (key.IsPropertyVisible("Text"))
                    designer.SetEditBox(key);
            }
        }

        /// <summary>
        /// Searches only the direct children of currentNode, comparing each Tag by reference to
        /// doc. It returns false for a null node or when there is no match.
        /// </summary>
        private bool SelectNode(KeyboardDocument doc, TreeNode currentNode)
        {
            if (currentNode != null)
            {
                foreach (TreeNode node in currentNode.Nodes)
                {
                    if (node.Tag == doc)
                    {
                        treeMenu.SelectedNode = node;
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Translates the form's texts when the language changes. The zoom text is kept because
        /// translation would overwrite it.
        /// </summary>
        private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {            
            string saveZoom = this.toolZoomCombo.Text;
            LanguageManager.TranslateForm(this);
            this.toolZoomCombo.Text = saveZoom;

			RefreshToolbar();
        }

        /// <summary>
        /// Lets the user pick a capability file and creates a new keyboard design from it.
        /// </summary>
        private void button_New_Click(object sender, EventArgs e)
        {
            CapabilitySelectPanel selectpanel = new CapabilitySelectPanel(null);
            
            if (CustomDialog.ShowCustomDialog(this, selectpanel, "NEW DESIGN") == DialogResult.OK)
            {
                // The panel's selected entry names the capability XML file that is loaded.
                Capability selectedCap = Capability.LoadFromXml(selectpanel.SelModalEntry.FileName).ReturnObject;

                // The wait cursor is shown only while the keyboard is being created.
                Cursor = Cursors.WaitCursor;
                NewKeyboard(selectedCap.FileName, string.Empty, 1, "");                
                Cursor = Cursors.Arrow;
            }

            // The panel is disposed whether the dialog was accepted or not.
            selectpanel.Dispose();
        }
    }
}
