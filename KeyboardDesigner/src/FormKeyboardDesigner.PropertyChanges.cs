/*
 * Keeps keyboard designs consistent when a user edits a key, an operation or a document, and
 * handles the Save, Save As, Save All and Open commands. design_PropertyChanged runs before a
 * change is committed: it opens an undo entry, applies the value itself, and spreads it to
 * selected and grouped keys. design_AfterPropertyChanged then checks the result. It rejects a
 * change by calling undo and dropping the matching redo, and on menu keyboards it keeps submenu
 * links, names and images in step. During each spread, the handlers propChangeHandler and
 * afterPropChangeHandler are detached and a temporary handler feeds every cascaded change into the
 * same undo entry.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;

namespace KeyboardDesigner
{
    public partial class FormKeyboardDesigner : DockContent
    {
        /// <summary>
        /// Runs after a change has been applied and either accepts it, rejects it through undo, or
        /// adds menu bookkeeping. The finally block rebuilds the menu tree on every exit, including
        /// the early returns below.
        /// </summary>
        private void design_AfterPropertyChanged(object sender, KeyboardDesigner.BL.KDUtilities.ObjectPropertyChangedEventArgs e)
        {
            try
            {
                // A null keyboard skips all menu and singularity handling, and only the menu tree
                // refresh runs.
                KeyboardDesigner.UI.KeyboardUI.IKeyboard currentKeyboard = this.GetCurrentIKeyboard();
                KeyboardDesigner.BL.KB.KeyboardKey key = null;
                if (currentKeyboard != null)
                {
                    // The exact-type comparison means only a KeyboardKey itself matches here, not
                    // a subclass.
                    if (sender.GetType() == typeof(KeyboardDesigner.BL.KB.KeyboardKey))
                    {
                        key = (KeyboardDesigner.BL.KB.KeyboardKey)sender;
                        // A singular operation may belong to only one key, so it cannot sit on a
                        // key whose Contains list groups other keys.
                        if (key.Operation != null && currentKeyboard.Capability != null)
                        {
                            KeyboardDesigner.BL.Language.OperationDetails opDetails = currentKeyboard.Capability.OperationsAllowed.FindOperation(key.Operation.OperationID);
                            if (opDetails != null && opDetails.Singular && key.Contains.Count > 0)
                            {
                                KeyboardDesigner.BL.KDUtilities.KDLogger.ShowMessageBox("SINGULAR OPERATION CAN NOT BE APPLIED TO GROUPED KEYS", string.Empty);
                                // Undo reverts the change, and removing the redo it produced keeps
                                // the rejected change from coming back through Redo.
                                this.buttonUndo_Click(this, EventArgs.Empty);
                                this.RemoveLastRedo();
                                return;
                            }
                        }
                    }
                    //Menu Tree Handling For Key Changes
                    if (currentKeyboard.KeyboardType == KeyboardDesigner.UI.KeyboardUI.KDKeyboardType.MENU)
                    {
                        // The cast relies on the MENU keyboard type being a KeyboardMenu instance.
                        KeyboardDesigner.BL.KB.KeyboardMenu menu = (KeyboardDesigner.BL.KB.KeyboardMenu)currentKeyboard;
                        if (sender.GetType() == typeof(KeyboardDesigner.BL.KB.KeyboardKey))
                        {
                            if (key != null)
                            {
                                if (e.PropertyName.Equals("Operation",StringComparison.OrdinalIgnoreCase))
                                {
                                    if (key.Operation != null)
                                    {
                                        // SwitchMenu links each selected key to a submenu. The
                                        // submenu is created or selected for each key, and its
                                        // reference, text and image are copied to the key's
                                        // enabled group members.
                                        if (key.Operation.OperationID == KeyboardDesigner.BL.KB.OperationFormat.SwitchMenu)
                                        {
                                            // Changes made below are added to the undo entry that
                                            // design_PropertyChanged already created, so one Undo
                                            // rolls back the key change together with its submenu
                                            // side effects.
                                            KeyboardDesigner.BL.KDUtilities.UndoRedoData undo = this.GetLastUndo();
                                            EventHandler<KeyboardDesigner.BL.KDUtilities.ObjectPropertyChangedEventArgs> undohandler = (sender1, e1) => undo.AddProperty(sender1, e1.PropertyName, e1.OldValue);
                                            foreach (KeyboardDesigner.BL.KB.KeyboardKey selKey in key.ParentKeyboard.SelectedKeys)
                                            {
                                                // The normal handlers are swapped out so the
                                                // property sets below do not re-enter this method or
                                                // open undo entries of their own, while undohandler
                                                // records each old value.
                                                key.ParentKeyboard.PropertyChanged -= this.propChangeHandler;
                                                key.ParentKeyboard.AfterPropertyChanged -= this.afterPropChangeHandler;
                                                key.ParentKeyboard.PropertyChanged += undohandler;
                                                bool  newKeyboardCreated;
                                                // The second argument and the out flag tell whether
                                                // a new submenu document was built or an existing
                                                // one was reused. Only a new one causes the view to
                                                // switch to it.
                                                KeyboardDesigner.BL.KB.KeyboardDocument menuDesign = menu.CreateSelectSubMenu(selKey, true, out newKeyboardCreated);
                                                if (menuDesign != null && selKey.Contains.Count > 0)
                                                {
                                                    foreach (KeyboardDesigner.BL.Item i in selKey.Contains)
                                                    {
                                                        KeyboardDesigner.BL.KB.KeyboardKey grpKey = key.ParentKeyboard[i.Name];
                                                        if (grpKey.Enabled)
                                                        {
                                                            // Group members get a fresh TableItem with the same
                                                            // ID instead of sharing the selected key's reference
                                                            // object.
                                                            grpKey.Operation.Reference1 = new KeyboardDesigner.BL.TableItem(selKey.Operation.Reference1.ID);
                                                            grpKey.Text = selKey.Text;
                                                            grpKey.BackgroundImage = selKey.BackgroundImage;
                                                        }
                                                    }
                                                }
                                                // The handlers are restored before any view change,
                                                // so later user edits are tracked normally again.
                                                key.ParentKeyboard.PropertyChanged -= undohandler;
                                                key.ParentKeyboard.PropertyChanged += this.propChangeHandler;
                                                key.ParentKeyboard.AfterPropertyChanged += this.afterPropChangeHandler;
                                                if (menuDesign != null)
                                                {
                                                    // With a single selected key, a newly created
                                                    // submenu is opened and fitted. With several keys,
                                                    // each submenu is arranged and zoomed in place, and
                                                    // the current view stays where it is.
                                                    if (key.ParentKeyboard.SelectedKeys.Count == 1)
                                                    {
                                                        if (newKeyboardCreated)
                                                        {
                                                            this.SetCurrentDesign(menu, menuDesign);
                                                            this.AutoFitDesign();
                                                        }
                                                    }
                                                    else
                                                    {
                                                        KeyboardDesigner.UI.KeyboardUI.KeyboardManager.ArrangeKeyboard(menuDesign);
                                                        this.ZoomKeyboardToFit(menuDesign);
                                                    }
                                                    // The submenu now has a key pointing at it, so it is
                                                    // marked as assigned.
                                                    menuDesign.Unassigned = false;
                                                }
                                                else
                                                {
                                                    // A null submenu rejects the whole change. Undo
                                                    // reverts it and the loop stops, which leaves any
                                                    // remaining selected keys unprocessed.
                                                    this.buttonUndo_Click(this, EventArgs.Empty);
                                                    this.RemoveLastRedo();
                                                    break;
                                                }
                                            }
                                            this.UpdateMenuTree();
                                            this.RefreshDesign();
                                        }
                                        else if (key.Operation.OperationID == KeyboardDesigner.BL.KB.OperationFormat.ReturnMain)
                                        {
                                            KeyboardDesigner.BL.KB.KeyboardDocument currentDoc = this.GetCurrentKeyboard();
                                            if (currentDoc != null)
                                            {
                                                // A null parent means the current document is the
                                                // top-level menu, which has nowhere to return to.
                                                KeyboardDesigner.BL.KB.KeyboardDocument parentDoc = menu.FindParentKeyboard(currentDoc);
                                                if (parentDoc != null)
                                                {
                                                    KeyboardDesigner.BL.KDUtilities.UndoRedoData undo = this.GetLastUndo();
                                                    EventHandler<KeyboardDesigner.BL.KDUtilities.ObjectPropertyChangedEventArgs> undohandler = (sender1, e1) => undo.AddProperty(sender1, e1.PropertyName, e1.OldValue);
                                                    // The same steps are applied to every selected key,
                                                    // and to the changed key when it is not part of the
                                                    // selection, so the edited key is never skipped.
                                                    Action<KeyboardDesigner.BL.KB.KeyboardKey> doAction = (KeyboardDesigner.BL.KB.KeyboardKey selKey) =>
                                                    {
                                                        selKey.ParentKeyboard.PropertyChanged -= this.propChangeHandler;
                                                        selKey.ParentKeyboard.AfterPropertyChanged -= this.afterPropChangeHandler;
                                                        selKey.ParentKeyboard.PropertyChanged += undohandler;
                                                        selKey.Operation.Reference1 = new KeyboardDesigner.BL.TableItem(parentDoc.KeyboardReference);
                                                        selKey.Text = parentDoc.Name;
                                                        selKey.BackgroundImage = parentDoc.MenuImage;
                                                        if (selKey.Contains.Count > 0)
                                                        {
                                                            foreach (KeyboardDesigner.BL.Item i in selKey.Contains)
                                                            {
                                                                KeyboardDesigner.BL.KB.KeyboardKey grpKey = key.ParentKeyboard[i.Name];
                                                                if (grpKey.Enabled)
                                                                {
                                                                    grpKey.Operation.Reference1 = new KeyboardDesigner.BL.TableItem(parentDoc.KeyboardReference);
                                                                    grpKey.Text = parentDoc.Name;
                                                                    grpKey.BackgroundImage = parentDoc.MenuImage;
                                                                }
                                                            }
                                                        }
                                                        selKey.ParentKeyboard.PropertyChanged -= undohandler;
                                                        selKey.ParentKeyboard.PropertyChanged += this.propChangeHandler;
                                                        selKey.ParentKeyboard.AfterPropertyChanged += this.afterPropChangeHandler;
                                                    };

                                                    foreach (KeyboardDesigner.BL.KB.KeyboardKey selKey in key.ParentKeyboard.SelectedKeys)
                                                    {
                                                        doAction(selKey);
                                                    }
                                                    // For example, when keys A and B are selected and
                                                    // the user edits C, all three are updated. When C is
                                                    // itself selected, it is handled only once, inside
                                                    // the loop.
                                                    if (!key.ParentKeyboard.SelectedKeys.Contains(key))
                                                    {
                                                        doAction(key);
                                                    }
                                                }
                                                else
                                                {
                                                    KeyboardDesigner.BL.KDUtilities.KDLogger.RaiseError("THIS OPERATION CAN NOT BE ASSIGNED ON TOP LEVEL MENU", string.Empty);
                                                    this.buttonUndo_Click(this, EventArgs.Empty);
                                                    this.RemoveLastRedo();
                                                }
                                            }
                                        }
                                    }
                                }
                                else if (e.PropertyName.Equals("Text", StringComparison.OrdinalIgnoreCase))
                                {
                                    // In this branch, a text change on a SwitchMenu key only looks
                                    // up the submenu it references.
                                    if (key.Operation != null && key.Operation.OperationID == KeyboardDesigner.BL.KB.OperationFormat.SwitchMenu && key.Text != null)
                                    {
                                        KeyboardDesigner.BL.KB.KeyboardDocument referenced = menu.FindReferencedKeyboard(key.Operation.Reference1.ID);
                                        if (referenced != null && !referenced.Name.Equals(key.Text, StringComparison.Ordinal))
                                        {
                                        }
                                    }
                                }
                                else if (e.PropertyName.Equals("BackgroundImage", StringComparison.OrdinalIgnoreCase))
                                {
                                    // The reference ID must lie strictly between 0 and MaxRefs.
                                    // For example, with MaxRefs 10 an ID of 3 syncs the image and
                                    // an ID of 0 does not. When it passes, the key's new image
                                    // becomes the referenced submenu's MenuImage.
                                    if (key.Operation != null && key.Operation.OperationID == KeyboardDesigner.BL.KB.OperationFormat.SwitchMenu && key.Operation.Reference1 != null && key.Operation.Reference1.ID > 0 && key.Operation.Reference1.ID < key.ParentKeyboard.Capability.MaxRefs)
                                    {
                                        KeyboardDesigner.BL.KB.KeyboardDocument referenced = menu.FindReferencedKeyboard(key.Operation.Reference1.ID);
                                        referenced.MenuImage = key.BackgroundImage;
                                    }
                                }
                            }
                        }
                        else if (sender.GetType() == typeof(KeyboardDesigner.BL.KB.KeyboardDocument))
                        {
                            KeyboardDesigner.BL.KB.KeyboardDocument doc = (KeyboardDesigner.BL.KB.KeyboardDocument)sender;
                            // A document's MenuImage is mirrored in two places: the key that opens
                            // this document, and the ReturnMain keys inside each submenu this
                            // document opens, because those keys lead back here.
                            if (e.PropertyName.Equals("MenuImage", StringComparison.OrdinalIgnoreCase))
                            {
                                KeyboardDesigner.BL.KB.KeyboardKey refKey = menu.FindReferencingKey(doc);
                                if (refKey != null)
                                {
                                    refKey.BackgroundImage = doc.MenuImage;
                                }
                                foreach (KeyboardDesigner.BL.KB.KeyboardKey docKey in doc)
                                {
                                    if (docKey.Operation != null && docKey.Operation.OperationID == KeyboardDesigner.BL.KB.OperationFormat.SwitchMenu)
                                    {
                                        // Each SwitchMenu key names a child document, and that
                                        // child's keys are scanned for ReturnMain keys.
                                        foreach (KeyboardDesigner.BL.KB.KeyboardKey refDocKey in menu.FindReferencedKeyboard(docKey.Operation.Reference1.ID))
                                        {
                                            if (refDocKey.Operation != null && refDocKey.Operation.OperationID == KeyboardDesigner.BL.KB.OperationFormat.ReturnMain)
                                            {
                                                refDocKey.BackgroundImage = doc.MenuImage;
                                            }
                                        }
                                    }
                                }
                            }
                            // Renaming a document relabels every key that references it, so menu
                            // buttons show the submenu's current name.
                            if (e.PropertyName.Equals("Name", StringComparison.OrdinalIgnoreCase))
                            {
                                foreach (KeyboardDesigner.BL.KB.KeyboardKey refKey in menu.FindReferencingKeys(doc))
                                {
                                    refKey.Text = doc.Name;
                                }
                            }
                        }
                    }
                }

                // A singular operation may appear on only one key with the same reference data.
                // The check runs for both key changes and operation-data changes.
                if (sender is KeyboardDesigner.BL.KB.OperationData || sender.GetType() == typeof(KeyboardDesigner.BL.KB.KeyboardKey))
                {
                    if (currentKeyboard != null)
                    {
                        KeyboardDesigner.BL.Capability cap = currentKeyboard.Capability;
                        List<KeyboardDesigner.BL.KB.KeyboardDocument> docs = new List<KeyboardDesigner.BL.KB.KeyboardDocument>();

                        // NORMAL checks only the rendered keyboard, while MENU and PAGED check
                        // every design. For any other type the list stays empty and nothing is
                        // checked.
                        switch (currentKeyboard.KeyboardType)
                        {
                            case KeyboardDesigner.UI.KeyboardUI.KDKeyboardType.NORMAL:
                                docs.Add(currentKeyboard.GetKeyboardToRender());
                                break;

                            case KeyboardDesigner.UI.KeyboardUI.KDKeyboardType.MENU:
                            case KeyboardDesigner.UI.KeyboardUI.KDKeyboardType.PAGED:
                                docs.AddRange(currentKeyboard.Designs);
                                break;
                        }
                        // The check is driven by _toolSelectedKey and is skipped when it is null.
                        // An operation unknown to the capability ends the method early.
                        if (_toolSelectedKey != null)
                        {
                            KeyboardDesigner.BL.Language.OperationDetails selectedOpdetails = cap.OperationsAllowed.FindOperation(_toolSelectedKey.Operation.OperationID);
                            if (selectedOpdetails == null)
                            {
                                return;
                            }
                            if (selectedOpdetails.Singular)
                            {
                                foreach (KeyboardDesigner.BL.KB.KeyboardDocument keyboardDoc in docs)
                                {
                                    for (int i = 0; i < keyboardDoc.KeyCount; i++)
                                    {
                                        KeyboardDesigner.BL.KB.KeyboardKey current = keyboardDoc[i];
                                        if (!ReferenceEquals(current, _toolSelectedKey))
                                        {
                                            if (current.Operation != null && current.Operation.OperationID == _toolSelectedKey.Operation.OperationID)
                                            {
                                                // Two keys clash only when the operation ID,
                                                // Reference1 and Reference2 all match, with the
                                                // references compared by their string forms. For
                                                // example, two keys with the same ID and references
                                                // "5" and "0" clash, while "5" and "6" do not.
                                                if (current.Operation.Reference1.ToString() == _toolSelectedKey.Operation.Reference1.ToString() && current.Operation.Reference2.ToString() == _toolSelectedKey.Operation.Reference2.ToString())
                                                {
                                                    KeyboardDesigner.BL.KDUtilities.KDLogger.ShowMessageBox("A KEY HAS ALREADY BEEN ASSIGNED WITH THIS OPERATION DATA", string.Empty);
                                                    this.buttonUndo_Click(this, EventArgs.Empty);
                                                    this.RemoveLastRedo();
                                                    // The key that already holds the operation is
                                                    // animated so the user can see where the conflict
                                                    // is.
                                                    this.AnimateKey(current);
                                                    return;
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            finally
            {
                this.UpdateMenuTree();
            }
        }

        /// <summary>
        /// Runs before a change is committed. It opens an undo entry named after the property,
        /// applies the new value itself with Utils.SetProperty, and spreads it according to the
        /// sender's type. The finally block refreshes the toolbar, undo/redo state and menu tree,
        /// and releases the pane locked at the start, even when an exception occurs.
        /// </summary>
        void design_PropertyChanged(object sender, KeyboardDesigner.BL.KDUtilities.ObjectPropertyChangedEventArgs e)
        {
            try
            {
                this.LockPaneForEditing();
                KeyboardDesigner.BL.KDUtilities.UndoRedoData undo = this.CreateUndo(e.PropertyName + " Changed", KeyboardDesigner.BL.KDUtilities.UndoRedoAction.PropertyChanged);
                // The sender's old value goes in first. The undohandler closure then adds the old
                // values of every cascaded change to this same entry.
                undo.AddProperty(sender, e.PropertyName, e.OldValue);
                EventHandler<KeyboardDesigner.BL.KDUtilities.ObjectPropertyChangedEventArgs> undohandler = (sender1, e1) => undo.AddProperty(sender1, e1.PropertyName, e1.OldValue);

                if (sender.GetType() == typeof(KeyboardDesigner.BL.KB.OperationData))
                {
                    // Operation data does not hold its key directly, so the key is found by
                    // ParentKeyID in the current keyboard, and its document is the one whose
                    // events are swapped.
                    KeyboardDesigner.BL.KB.KeyboardKey key = this.GetCurrentKeyboard()[((KeyboardDesigner.BL.KB.OperationData)sender).ParentKeyID];
                    KeyboardDesigner.BL.KB.KeyboardDocument design = key.ParentKeyboard;
                    design.PropertyChanged -= this.propChangeHandler;
                    design.AfterPropertyChanged -= this.afterPropChangeHandler;
                    design.PropertyChanged += undohandler;
                    bool hasMenuTextChanged = false;
                    bool hasBackImgChanged = true;
                    bool keyTypeChanged = false;
                    // The edited OperationData gets the value first. Then each selected key's
                    // operation, and the operations of its enabled group members, get the same
                    // property and value.
                    KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(sender, e.PropertyName, e.Value);
                    // The pane's Graphics is used only to measure text for auto-fit font sizing,
                    // and the using block disposes it once all keys are done.
                    using (System.Drawing.Graphics graphics = this.GetCurrentPane().CreateGraphics())
                    {
                        foreach (KeyboardDesigner.BL.KB.KeyboardKey selKey in key.ParentKeyboard.SelectedKeys)
                        {
                            if(selKey.Contains.Count > 0)
                            {
                                foreach (KeyboardDesigner.BL.Item i in selKey.Contains)
                                {
                                    KeyboardDesigner.BL.KB.KeyboardKey grpKey = selKey.ParentKeyboard[i.Name];
                                    if (grpKey.Enabled)
                                    {
                                        KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(grpKey.Operation, e.PropertyName, e.Value);
                                    }
                                }
                            }
                            KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(selKey.Operation, e.PropertyName, e.Value);
                            // The three flags are passed by ref, so whatever one key's call writes
                            // into them is what the next key's call starts with.
                            this.ApplyOperationText(selKey, ref hasMenuTextChanged, ref hasBackImgChanged, ref keyTypeChanged, true);
                            if (KeyboardDesigner.BL.KDUtilities.KDGlobal.AutoFitText)
                            {
                                selKey.Font = KeyboardDesigner.UI.KeyboardUI.KeyboardManager.AutoFitFontSize(graphics, selKey);
                            }
                        }
                    }
                    design.PropertyChanged -= undohandler;
                    // After this point the closure is no longer attached to the document. Its undo
                    // entry stays reachable through the local undo.
                    undohandler = null;
                    design.PropertyChanged += this.propChangeHandler;
                    design.AfterPropertyChanged += this.afterPropChangeHandler;
                }
                // A document or template change is applied with only the normal handlers detached,
                // so the undo entry holds just the sender's own old value.
                if (sender.GetType() == typeof(KeyboardDesigner.BL.KB.KeyboardDocument) || sender.GetType() == typeof(KeyboardDesigner.BL.KB.KeyboardTemplate))
                {
                    KeyboardDesigner.BL.KB.KeyboardDocument doc = (KeyboardDesigner.BL.KB.KeyboardDocument)sender;
                    doc.PropertyChanged -= this.propChangeHandler;
                    doc.AfterPropertyChanged -= this.afterPropChangeHandler;
                    KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(sender, e.PropertyName, e.Value);
                    // The tab page-change handling is re-run with null page arguments after the
                    // document property is set.
                    this.tabKeyboard_PageChanged(this.tabKeyboard, new KeyboardDesigner.UI.KeyboardUI.KeyboardTabPageEventArgs(null));
                    doc.PropertyChanged += this.propChangeHandler;
                    doc.AfterPropertyChanged += this.afterPropChangeHandler;
                }
                if (sender.GetType() == typeof(KeyboardDesigner.BL.KB.KeyboardKey))
                {
                    KeyboardDesigner.BL.KB.KeyboardKey key = (KeyboardDesigner.BL.KB.KeyboardKey)sender;
                    KeyboardDesigner.BL.KB.KeyboardDocument keyDocument = key.ParentKeyboard;
                    // The inner finally restores the handlers even when ApplyPropertyToKey throws
                    // or returns early after a rejection.
                    try
                    {
                        keyDocument.PropertyChanged -= this.propChangeHandler;
                        keyDocument.AfterPropertyChanged -= this.afterPropChangeHandler;
                        keyDocument.PropertyChanged += undohandler;

                        this.ApplyPropertyToKey(keyDocument, key, e, undo);
                    }
                    finally
                    {
                        keyDocument.PropertyChanged -= undohandler;
                        // Removing the normal handlers before adding them again stops a handler
                        // that was re-attached during the call, for example by the undo path, from
                        // ending up subscribed twice.
                        keyDocument.PropertyChanged -= this.propChangeHandler;
                        keyDocument.AfterPropertyChanged -= this.afterPropChangeHandler;
                        keyDocument.PropertyChanged += this.propChangeHandler;
                        keyDocument.AfterPropertyChanged += this.afterPropChangeHandler;
                    }
                }
            }
            finally
            {
                this.RefreshToolbar();
                this.UpdateUndoRedo();
                this.ReleasePane();
                this.UpdateMenuTree();
            }
        }

        /// <summary>
        /// Applies one property change to a key, to its group members and to the rest of the
        /// selection, all recorded in the given undo data. Setting e.Cancel tells the caller the
        /// change was rejected and undone. A successful call always finishes with RefreshDesign.
        /// </summary>
        private void ApplyPropertyToKey(KeyboardDesigner.BL.KB.KeyboardDocument kb, KeyboardDesigner.BL.KB.KeyboardKey key, KeyboardDesigner.BL.KDUtilities.ObjectPropertyChangedEventArgs e, KeyboardDesigner.BL.KDUtilities.UndoRedoData data)
        {
            // This comparison uses the current culture, while the after-change handler compares
            // property names ordinally.
            bool isOpChanged = e.PropertyName.Equals("Operation",StringComparison.CurrentCultureIgnoreCase);
            using (Graphics graphics = this.GetCurrentPane().CreateGraphics())
            {
                bool isOpGrouped = false;
                if(isOpChanged)
                {
                    KeyboardDesigner.BL.Capability cap = kb.Capability;
                    KeyboardDesigner.BL.Language.OperationDetails opdetails = cap.OperationsAllowed.FindOperation(((KeyboardDesigner.BL.KB.OperationData)e.Value).OperationID);
                    // A singular operation assigned to more than one selected key at once is
                    // rejected before anything is set.
                    if (opdetails != null && kb.SelectedKeys.Count > 1 && opdetails.Singular)
                    {
                        KeyboardDesigner.BL.KDUtilities.KDLogger.ShowMessageBox(KeyboardDesigner.BL.KDUtilities.KDMessageType.OPERATION_SINGULAR_ON_MORE_KEYS);
                        this.buttonUndo_Click(this, EventArgs.Empty);
                        this.RemoveLastRedo();
                        e.Cancel = true;
                        return;
                    }
                    // The operation is set on the key first, so that grouping below works from the
                    // key that already carries it.
                    KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(key, e.PropertyName, e.Value);
                    if (this.CanSelectionBeGrouped(key) && opdetails != null)
                    {
                        // The key's current Contains list is recorded before GroupKeys runs, so
                        // undo can restore the grouping as it was before.
                        data.AddProperty(key, "Contains", key.Contains);
                        try
                        {
                            this.GroupKeys();
                        }
                        catch (KDException)
                        {
                            KeyboardDesigner.BL.KDUtilities.KDLogger.ShowMessageBox(KeyboardDesigner.BL.KDUtilities.KDMessageType.OPERATION_SINGULAR_ON_MORE_KEYS);
                            this.buttonUndo_Click(this, EventArgs.Empty);
                            this.RemoveLastRedo();
                            e.Cancel = true;
                            return;
                        }
                        if (key.Contains.Count > 0)
                        {
                            // Group members copy the whole key. Enabled members get a normal copy
                            // and disabled members a disabled copy, so the group looks like one
                            // key.
                            foreach(KeyboardDesigner.BL.Item item in key.Contains)
                            {
                                KeyboardDesigner.BL.KB.KeyboardKey grpKey = key.ParentKeyboard[item.Name];
                                if(grpKey.Enabled)
                                {
                                    key.CopyToNormalKey(grpKey, true);
                                }
                                else
                                {
                                    key.CopyToDisableKey(grpKey);
                                }
                            }
                        }
                        // When grouping succeeded, the ungrouped spreading below is skipped
                        // because the group already received the key's state.
                        isOpGrouped = true;
                    }
                }
                if (!isOpGrouped)
                {
                    // A disabled key receives every property except an operation. For example, a
                    // Text edit reaches a disabled key, but an Operation edit does not.
                    if (key.Enabled || !isOpChanged)
                    {
                        KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(key, e.PropertyName, e.Value);
                    }
                    if (key.Contains.Count > 0)
                    {
                        foreach (KeyboardDesigner.BL.Item item in key.Contains)
                        {
                            KeyboardDesigner.BL.KB.KeyboardKey grpKey = key.ParentKeyboard[item.Name];
                            if (grpKey.Enabled)
                            {
                                key.CopyToNormalKey(grpKey, true);
                            }
                            else
                            {
                                key.CopyToDisableKey(grpKey);
                            }
                        }
                    }
                    foreach (KeyboardDesigner.BL.KB.KeyboardKey selKey in key.ParentKeyboard.SelectedKeys)
                    {
                        if (!ReferenceEquals(selKey, key))
                        {
                            if (selKey.Contains.Count > 0)
                            {
                                foreach (KeyboardDesigner.BL.Item item in selKey.Contains)
                                {
                                    KeyboardDesigner.BL.KB.KeyboardKey grpKey = selKey.ParentKeyboard[item.Name];
                                    if (grpKey.Enabled)
                                    {
                                        // Members of other selected keys' groups are copied from
                                        // the edited key, not from their own group head, so the
                                        // whole selection ends up matching it.
                                        key.CopyToNormalKey(grpKey, true);
                                    }
                                    else
                                    {
                                        key.CopyToDisableKey(grpKey);
                                    }
                                }
                            }
                            if (selKey.Enabled)
                            {
                                KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(selKey, e.PropertyName, e.Value);
                            }
                            else
                            {
                                if (!isOpChanged)
                                {
                                    KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(selKey, e.PropertyName, e.Value);
                                }
                            }
                            // Fonts are refitted only for properties listed in autoFitProperties
                            // and only when AutoFitText is on globally.
                            if (KeyboardDesigner.BL.KDUtilities.KDGlobal.AutoFitText && this.autoFitProperties.Contains(e.PropertyName))
                            {
                                selKey.Font = KeyboardDesigner.UI.KeyboardUI.KeyboardManager.AutoFitFontSize(graphics, selKey);
                            }
                        }
                    }
                }
                // This pass runs whether or not grouping happened. Each enabled selected key gets
                // the value, and after an operation change its text is rebuilt with the shared
                // flags.
                bool hasMenuTextChanged = false;
                bool hasBackImgChanged = true;
                bool   keyTypeChanged = false;
                foreach (KeyboardDesigner.BL.KB.KeyboardKey selKey in key.ParentKeyboard.SelectedKeys)
                {
                    if (selKey.Enabled)
                    {
                        KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(selKey, e.PropertyName, e.Value);
                        if (isOpChanged)
                        {
                            this.ApplyOperationText(selKey, ref hasMenuTextChanged, ref hasBackImgChanged, ref keyTypeChanged, false);
                        }
                    }
                }
                // The edited key is handled here only when it is outside the selection, so a
                // selected key is not processed a second time.
                if (!key.ParentKeyboard.SelectedKeys.Contains(key) && key.Enabled)
                {
                    KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(key, e.PropertyName, e.Value);
                    if (isOpChanged)
                    {
                        this.ApplyOperationText(key, ref hasMenuTextChanged, ref hasBackImgChanged, ref keyTypeChanged, false);
                    }
                }
                // The value is set on the key again before measuring, so the fitted font matches
                // the new content even when the key was skipped above.
                if (KeyboardDesigner.BL.KDUtilities.KDGlobal.AutoFitText && this.autoFitProperties.Contains(e.PropertyName))
                {
                    KeyboardDesigner.BL.KDUtilities.Utils.SetProperty(key, e.PropertyName, e.Value);
                    key.Font = KeyboardDesigner.UI.KeyboardUI.KeyboardManager.AutoFitFontSize(graphics, key);
                }
                this.RefreshDesign();
            }
        }

        /// <summary>
        /// Saves the keyboard on the current tab and refreshes the tab title afterwards. Nothing
        /// happens when no keyboard is open.
        /// </summary>
        private void button_Save_Click(object sender, EventArgs e)
        {
            KeyboardDesigner.UI.KeyboardUI.IKeyboard kb = this.GetCurrentIKeyboard();
            if (kb != null)
            {
                // The focused control is given focus again before saving, and a null active
                // control is skipped.
                Control c = this.ActiveControl;
                if(c != null)
                {
                    c.Focus();
                }
                this.SaveDesign(kb);
                if (this.tabKeyboard.CurrentPage != null)
                {
                    this.tabKeyboard.CurrentPage.UpdateTitle();
                }
            }
        }

        /// <summary>
        /// Saves the current keyboard under another capability. The user picks a capability file,
        /// the keyboard is converted to it, the result opens in the designer, and it is then saved.
        /// </summary>
        private void toolFileSaveAs_Click(object sender, EventArgs e)
        {
            KeyboardDesigner.UI.KeyboardUI.IKeyboard kb = this.GetCurrentIKeyboard();
            if (kb != null)
            {
                KeyboardDesigner.UI.Prompts.CapabilitySelectPanel panel = new KeyboardDesigner.UI.Prompts.CapabilitySelectPanel(kb.Capability);
                if (KeyboardDesigner.UI.Forms.CustomDialog.ShowCustomDialog(this,panel,"SAVE DESIGN AS") == DialogResult.OK)
                {
                    // The capability is loaded from the file behind the chosen entry, and its
                    // ReturnObject is used as the target of the conversion.
                    KeyboardDesigner.BL.Capability cap = KeyboardDesigner.BL.Capability.LoadFromXml(panel.SelModalEntry.FileName).ReturnObject;
                    KeyboardDesigner.UI.KeyboardUI.IKeyboard design = KeyboardDesigner.UI.KeyboardUI.KeyboardManager.ConvertIKeyboard(kb, cap);
                    // A null conversion result saves nothing, and the panel is still disposed
                    // below.
                    if (design != null)
                    {
                        this.LoadKeyboard(design);
                        this.AutoFitDesign();
                        KeyboardDesigner.BL.KB.KeyboardDocument doc = GetCurrentKeyboard();
                        // Only the shown document was auto-fitted, so its zoom is copied to the
                        // other designs of a menu or paged keyboard and they all open at the same
                        // scale.
                        if (design.KeyboardType != KeyboardDesigner.UI.KeyboardUI.KDKeyboardType.NORMAL)
                        {
                            foreach (KeyboardDesigner.BL.KB.KeyboardDocument newd in design.Designs)
                            {
                                if (!newd.Equals(doc))
                                {
                                    newd.CurrentZoom = doc.CurrentZoom;
                                }
                            }
                        }
                        this.SaveDesign(design);
                    }
                }
                // The panel is disposed after the dialog closes, whether the user confirmed or
                // cancelled.
                panel.Dispose();
            }
        }

        /// <summary>
        /// Saves every open tab that holds a keyboard and refreshes each tab's title, including
        /// tabs with no keyboard.
        /// </summary>
        private void toolMainSaveAll_Click(object sender, EventArgs e)
        {
            foreach (KeyboardDesigner.UI.KeyboardUI.KeyboardTabPage page in this.tabKeyboard.Pages)
            {
                KeyboardDesigner.UI.KeyboardUI.IKeyboard kb = GetKeyboardFromTabPage(page);
                if (kb != null)
                {
                    // A keyboard that was never saved is brought to the front before it is saved,
                    // so its page is the one showing while SaveDesign runs.
                    if (kb.IsNew)
                    {
                        this.tabKeyboard.CurrentPage = page;
                    }
                    this.SaveDesign(kb);
                    this.toolMainSave.Enabled = false;
                }
                page.UpdateTitle();
            }
        }

        /// <summary>
        /// Opens a design from the dialog. The dialog either hands back a keyboard it already
        /// loaded or a file name to load here. A file that is already open switches to its tab
        /// instead of opening twice. The cursor returns to the arrow on every exit.
        /// </summary>
        private void button_Open_Click(object sender, EventArgs e)
        {
            try
            {
                KeyboardDesigner.UI.KeyboardUI.IKeyboard kb = null;

                // The dialog is reset on each use: filter, title, empty file name, the designs
                // folder, and no preselected keyboard.
                openDialog.OpenDialog.Filter = KeyboardDesigner.BL.Language.LanguageManager.GetScreenText("DESIGN FILES") + " (*.kbd)|*.kbd||";
                openDialog.OpenDialog.Title = KeyboardDesigner.BL.Language.LanguageManager.GetScreenText("OPEN DESIGN");
                openDialog.OpenDialog.FileName = string.Empty;
                openDialog.OpenDialog.InitialDirectory = KeyboardDesigner.BL.KDUtilities.Utils.GetPath(BL.KDUtilities.PathDir.DESIGNS);
                // SelectedKeyboard is cleared both before showing and after it is taken, so a
                // keyboard from an earlier call is never reused.
                openDialog.SelectedKeyboard = null;
                if (openDialog.ShowDialog(this) == System.Windows.Forms.DialogResult.OK)
                {
                    if (openDialog.SelectedKeyboard != null)
                    {
                        kb = openDialog.SelectedKeyboard;
                        openDialog.SelectedKeyboard = null;
                    }
                    else
                    {
                        // m_createOpenKeyboard is set only for the duration of the load call.
                        m_createOpenKeyboard = true;
                        KeyboardDesigner.BL.KDUtilities.LoadResult<KeyboardDesigner.UI.KeyboardUI.IKeyboard> result = KeyboardDesigner.BL.KB.KeyboardLoader.LoadKeyoard(openDialog.OpenDialog.FileName);
                        m_createOpenKeyboard = false;
                        if (result.Success)
                        {
                            kb = result.ReturnObject;
                        }
                        else
                        {
                            // A failed load is logged and shown using the result's message and its
                            // inner exception message, and kb stays null.
                            KeyboardDesigner.BL.KDUtilities.KDLogger.WriteEntry(KeyboardDesigner.BL.Language.LanguageManager.GetScreenText(result.Message));
                            KeyboardDesigner.BL.KDUtilities.KDLogger.ShowMessageBox(KeyboardDesigner.BL.Language.LanguageManager.GetScreenText(result.Message), KeyboardDesigner.BL.Language.LanguageManager.GetScreenText(result.InnerException.Message));
                        }
                    }
                }
                this.Cursor = Cursors.WaitCursor;
                if (kb != null)
                {
                    foreach (KeyboardDesigner.UI.KeyboardUI.KeyboardTabPage page in this.tabKeyboard.Pages)
                    {
                        KeyboardDesigner.UI.KeyboardUI.IKeyboard openKeyboard = GetKeyboardFromTabPage(page);
                        // Open keyboards are matched by FileName. For example, when the file is
                        // already shown on the second tab, the new copy is disposed and the second
                        // tab becomes current.
                        if (openKeyboard != null && openKeyboard.FileName == kb.FileName)
                        {
                            kb.Dispose();//dispose the repeat keyboard before continuing
                            this.tabKeyboard.CurrentPage = page;
                            return;
                        }
                    }
                    // A new keyboard is loaded into the designer, the table-reload handling runs
                    // for it, and the keyboard is then saved.
                    this.LoadKeyboard(kb);
                    this.Tables_TablesReloaded(this, EventArgs.Empty);
                    kb.SaveKeyboard();
                }
            }
            finally
            {
                this.Cursor = Cursors.Arrow;
            }
        }
    }
}
