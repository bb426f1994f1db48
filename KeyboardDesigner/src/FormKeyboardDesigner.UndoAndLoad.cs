/*
 * Part of the keyboard designer form. It labels keys from their operation and lookup tables,
 * replays undo and redo steps onto a keyboard document while recording the opposite step, and
 * creates new keyboards and loads them into tabs with their canvas events wired. It also refreshes
 * the operation toolbox and handles dropping a submenu onto a key. NewKeyboard holds the static
 * m_createOpenKeyboard flag for its whole run and passes the result to LoadKeyboard. LoadKeyboard
 * can be called off the UI thread; it waits on newSyncLockObj until PulseAllWait signals that the
 * window handle exists.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using System.Security.AccessControl;
using System.Text;
using System.Threading;
using System.Windows.Forms;

using KeyboardDesigner.BL;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;

using KeyboardDesigner.UI.KeyboardUI;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.DockWindows;
using KeyboardDesigner.UI.Forms;
using KeyboardDesigner.UI.Prompts;

using WeifenLuo.WinFormsUI.Docking;

namespace KeyboardDesigner {
    /// <summary>
    /// Displays and allows for modification of an individual keyboard.
    /// Users can create as manu instances of this form as they want
    /// within the limits of the underlined OS and hardware.
    /// </summary>
    public partial class FormKeyboardDesigner : DockContent {
        #region Private Functions
        /// <summary>
		/// This function will do an initial lookup for the current keyboard and operation to perform a reference lookup.
		/// </summary>
		/// <param name="key">The keyboard key.</param>
		/// <param name="noPrompt">Flag to indicate to not prompt user (true) or prompt user (false).</param>
		/// <param name="lastAnswer">Indicating whether or not the reference lookup failed previously (true) or did not fail (false).</param>
		/// <param name="promptedForFormats">Indicating whether or not the user has already been prompted for formats (true) or has not been prompted for formats (false).</param>
		/// <param name="refresh">Indicating if we should call refresh (true) or not (false).</param>		
		/// <param name="updatingReferences">Indicating if we are updating the references (true) or not (false).</param>
        private void ApplyOperationText(KeyboardKey key, ref bool noPrompt, ref bool lastAnswer, ref bool promptedForFormats,
                bool refresh, bool updatingReferences) {
			// A key is only relabelled when it has an operation and that operation is complete;
			// otherwise the key is left exactly as it is.
			if (key == null) {return;}
			if (key.Operation == null) {return;}
			if (!key.Operation.IsComplete) {return;}
            // The scale operation definitions are loaded on every call. If loading fails, the key
            // keeps its current text, media and image.
            var loadResult = ScaleOperation.LoadOperation();
            if (!loadResult.Success) { return; }
            var scaleOp = loadResult.ReturnObject;
            // An operation ID the scale does not list leaves the key unchanged, just like the
            // guards above.
            var doperation = scaleOp.OperationsSupported.FindOperation(key.Operation.OperationID);
			if (doperation == null) {return;}
            // Builds the default caption: the localized operation name, then each required
            // reference ID formatted as an integer. For example, Reference1 12 and Reference2 7
            // give "Name 12 : 7".
            var name = new StringBuilder();
            name.Append(LanguageManager.GetOperationText(doperation.OperationName));
            if (doperation.IsReferenceRequired(ReferenceType.Reference1)) name.Append(" " + key.Operation.Reference1.ID.ToString("0", KDGlobal.FormatProvider));
            if (doperation.IsReferenceRequired(ReferenceType.Reference2)) name.Append(" : " + key.Operation.Reference2.ID.ToString("0", KDGlobal.FormatProvider));
            // Making some assumptions here.  We know how the key.Operation is hooked and we can just look at the operation codes specifically.
	        bool foundReference = false;
            // nameString is the caption used unless a table row supplies a better one. mediaId and
            // image start empty, so a key with no matching row has its media ID cleared at the
            // end.
            var nameString = name.ToString();
            string mediaId = "";
            string image = "";
            switch (key.Operation.OperationID) {
				// PLU references.
				case 300:
                    // Operation 300 is only looked up when its definition names a table. With no
                    // table, the default caption stands.
                    if (!string.IsNullOrEmpty(doperation.Table)) {
						var actualTable = Tables.GetTable(doperation.Table);
						// See if we can find the item or not.
                        if (actualTable != null) {
							// Linear scan that matches the row's department against Reference1 and
							// its scale PLU number against Reference2. The break at the end keeps
							// only the first matching row.
							foreach (var dataItem in actualTable) {
								if (dataItem.Department == key.Operation.Reference1.ID && dataItem.ScalePluNumber == key.Operation.Reference2.ID) {
                                    bool badImage = false, badSound = false;
									mediaId = dataItem.GetField("Media ID") ?? "";
                                    image = dataItem.GetField("Image") ?? "";
									if (image != null) {
										// An extension missing from ImageFileFilter clears the
										// key's media ID and background image and marks the image
										// as unsupported. An empty path has an empty extension,
										// which IndexOf finds at 0, so a missing image is never
										// flagged.
										if (KDGlobal.ImageFileFilter.IndexOf(System.IO.Path.GetExtension(image), StringComparison.OrdinalIgnoreCase) <= -1) {
											key.MediaId = "";
											key.BackgroundImage = "";
                                            badImage = true;
                                        }
                                    }
									var sound = dataItem.GetField("Sound");
									if (sound != null) {
										// The sound is only assigned when its extension is in
										// SoundFileFilter. Otherwise the key keeps whatever sound
										// it already had, and the sound is marked unsupported.
										if (KDGlobal.SoundFileFilter.IndexOf(System.IO.Path.GetExtension(sound), StringComparison.OrdinalIgnoreCase) > -1) {
											key.Sound = sound;
                                        }
                                        else {
                                            badSound = true;
                                        }
                                    }
                                    // The row's PLU number is copied only when it is positive and
                                    // the keyboard shows a PLUNumber property.
                                    if (dataItem.ScalePluNumber > 0 && key.ParentKeyboard.IsPropertyVisible("PLUNumber")) {
										key.PLUNumber = dataItem.ScalePluNumber.ToString("0", KDGlobal.FormatProvider);
                                    }
									var description = dataItem.GetField("Description");
									// A row with a Description field replaces the default
									// operation caption.
									if (description != null) {nameString = dataItem.GetField("Description");}
									foundReference = true;
									// promptedForFormats is passed by reference, so a caller that
									// labels many keys with the same variable sees this warning at
									// most once. The flag is only set when a message is actually
									// shown.
									if ((badSound || badImage) && !promptedForFormats) {
										// We need to notify the user that the format is not supported for Image and/or Sound.
										var message = string.Empty;
										// The message names only the kinds whose property the
										// keyboard shows. A bad image and a bad sound that are
										// both visible give "image, sound.". If neither is
										// visible, nothing is shown and the flag stays false.
										if (badImage && key.ParentKeyboard.IsPropertyVisible("BackgroundImage")) {
											message += "image";
                                        }
                                        if (badSound && key.ParentKeyboard.IsPropertyVisible("Sound")) {
											if (badImage && key.ParentKeyboard.IsPropertyVisible("BackgroundImage")) {
												message += ", ";
                                            }
                                            message += "sound";
                                        }
                                        if (message.Length > 0) {
											message += ".";
											KDLogger.ShowMessageBox("UNSUPPORTED FILE FORMAT FOR", message);
											promptedForFormats = true;
										}
									}
									break;
                                }
							}
                        }
						// Whether or not a row matched, the PLU number is set from Reference2 when
						// the property is visible. On a match this is the same value the row gave,
						// since the row was matched on it.
						if (key.ParentKeyboard.IsPropertyVisible("PLUNumber")) {
							key.PLUNumber = key.Operation.Reference2.ID.ToString("0", KDGlobal.FormatProvider);
                        }
                    }
					break;
				// Menu switch and return-to-main keys return here, so their text, media, image and
				// font are never touched by this method.
				case OperationFormat.SwitchMenu:
				case OperationFormat.ReturnMain:
					return;
				default:
					// Other operations need a required Reference1 and a table. The row is found by
					// Reference1's integer text, compared case-insensitively, and its item name
					// becomes the caption.
					if (doperation.IsReferenceRequired(ReferenceType.Reference1) && !string.IsNullOrEmpty(doperation.Table)) {
						var actualTable = Tables.GetTable(doperation.Table);
						if (actualTable != null) {
							var item = actualTable.LookUp(key.Operation.Reference1.ID.ToString("0", KDGlobal.FormatProvider), StringComparison.OrdinalIgnoreCase);
							if (item != null) {
								nameString = item.TableItemName;
								mediaId = item.GetField("Media ID") ?? "";
                                image = item.GetField("Image") ?? "";
                                if (image != null) {
									// The same extension check as above, but here no warning is
									// raised for an unsupported image.
									if (KDGlobal.ImageFileFilter.IndexOf(System.IO.Path.GetExtension(image), StringComparison.OrdinalIgnoreCase) <= -1) {
										key.MediaId = "";
										key.BackgroundImage = "";
                                    }
                                }
                                foundReference = true;
                            }
                        }   
                    }
					break;
	        }
				
			// The media ID is always written, so a key whose lookup found nothing has it reset to
			// empty.
			key.MediaId = mediaId;
            // The background image is only written when the key's keyboard has a Parent.
            if (key.ParentKeyboard.Parent != null)
				key.BackgroundImage = image;
            // While references are being updated, the caption changes only if a table row was
            // found. Keys whose rows are gone keep their old text. In every other case the caption
            // built above is applied.
            if (!updatingReferences || (updatingReferences && foundReference))
            {
                key.Text = nameString;
                // With auto-fit on, the font size is recomputed for the new text using graphics
                // from the current pane.
                if (KDGlobal.AutoFitText)
                    key.Font = KeyboardManager.AutoFitFontSize(this.GetCurrentPane().CreateGraphics(), key);
            }
	        // Redraw is optional, so callers that label many keys can refresh once afterwards.
	        if (refresh) {
		        RefreshDesign(key);
	        }
        }

        /// <summary>
        /// Gets the current pane from a page.
        /// </summary>
        /// <returns>The current pane from a page.</returns>
        private static KeyboardDesignCanvas GetPaneFromPage(KeyboardTabPage page) {
            // A null page yields null; otherwise the page's design canvas is returned.
            if (page != null) {
                return page.KeyboardDesignDocument;
            }
            return null;
        }
        /// <summary>
        /// Returns null for a null tab page; otherwise asks the page's design canvas for its
        /// keyboard.
        /// </summary>
        private static IKeyboard GetKeyboardFromTabPage(KeyboardTabPage tabPage) {
            return tabPage != null ? tabPage.KeyboardDesignDocument.GetIKeyboard() : null;
        }
        /// <summary>
        /// Perform notification to waiting instances of form.
        /// </summary>
        private static void PulseAllWait() {
            // Wakes every thread blocked in Monitor.Wait on newSyncLockObj, such as LoadKeyboard
            // waiting for the window handle. PulseAll must be called while holding the lock, or it
            // throws.
            lock (newSyncLockObj) {
                Monitor.PulseAll(newSyncLockObj);
            }
        }

        /// <summary>
        /// Removes last redo step.
        /// </summary>
        private void RemoveLastRedo() {
            // Nothing happens without a current keyboard. The manager is chosen by the current
            // undo/redo ID, and the toolbar state is refreshed even when no redo step existed.
            var keyboard = this.GetCurrentKeyboard();
            if (keyboard != null) {
                var redoManager = UndoRedoManager.GetUndoRedoManager(this.GetCurrentUndoRedoID());
				if (redoManager.IsRedoAvailable) {
					redoManager.RemoveLastRedo();
				}
                UpdateUndoRedo();
            }
        }

        /// <summary>
        /// Internal method to perform the undo/redo functions.
        /// </summary>
        /// <param name="manager">The undo/redo manager.</param>
        /// <param name="keyboard">The keyboard underlying thing.</param>
        /// <param name="eventType">The event type (undo/redo or some crap).</param>
        private void DoUndoRedo(UndoRedoManager manager, KeyboardDocument keyboard, UndoRedoEvent eventType) {
            // Replays one undo or redo step onto the keyboard. While it does so, it fills curData
            // with the state being overwritten so that the opposite step exists.
            if (keyboard == null) { return; }
         
            // Peeks at the next step without taking it, only to decide which kind of opposite step
            // to build.
            UndoRedoData data = null;
            switch (eventType) {
                case UndoRedoEvent.UNDO:
                    data = manager.PreviewUndo();
                    break;
                case UndoRedoEvent.REDO:
                    data = manager.PreviewRedo();
                    break;
            }
            if (data == null) { return; }
            // Undoing an added key means removing it, and the reverse; a property change stays a
            // property change. Any other action maps to None.
            var newAction = data.Action switch
            {
                UndoRedoAction.PropertyChanged   => UndoRedoAction.PropertyChanged,
                UndoRedoAction.KeyAdded          => UndoRedoAction.KeyRemoved,
                UndoRedoAction.KeyRemoved        => UndoRedoAction.KeyAdded,
                _ => UndoRedoAction.None,
            };
            // curData is handed to the manager before it is filled. The handler and the branches
            // below add to it while the step is replayed.
            var curData = new UndoRedoData("Temp", newAction);
            
            UndoRedoData step = null;
            switch (eventType) {
                case UndoRedoEvent.UNDO:
                    step = manager.Undo(curData);
				    break;
                case UndoRedoEvent.REDO:
                    step = manager.Redo(curData);
					break;
            }
            // If the manager returns no step, nothing is changed and no handler is attached.
            if (step == null) {return;}
            
            // Records the old value of every property the replay changes, so the opposite step can
            // restore it. The handler is removed once the switch finishes.
            EventHandler<ObjectPropertyChangedEventArgs> handler = (sender1, e1) => {
                curData.AddProperty(sender1, e1.PropertyName, e1.OldValue);
            };
            keyboard.PropertyChanged += handler;
            switch (step.Action) {
                case UndoRedoAction.PropertyChanged:
                    // Property changes on keys are applied to whichever key now sits at the stored
                    // key's position (absoluteKey false).
                    foreach (var obj in step.Objects.Keys) {
                        foreach (var prop in step.Objects[obj]) {
                            UndoProperty(keyboard, obj, prop.Key, prop.Value, false);
                        }
                    }
                    break;
                case UndoRedoAction.KeyAdded:
                    // Only the first keyboard document in the step is handled here. Its properties
                    // whose names start with KEY hold key names. Those keys are deselected,
                    // detached and removed, and the key objects are stored in curData under the
                    // same name so the KeyRemoved branch can add them back.
                    foreach (var o in step.Objects.Keys) {
                        if (o.GetType() == typeof(KeyboardDocument)) {
                            KeyboardDocument designKeyboard = (KeyboardDocument) o;
                            foreach (var prop in step.Objects[o]) {
                                if (prop.Key.StartsWith("KEY", StringComparison.Ordinal)) {
									var name = (string)prop.Value;
                                    var key = designKeyboard[name];
                                    key.Selected = false;
                                    key.ParentKeyboard = null;
                                    designKeyboard.Remove(key);
                                    KeyboardKey_OperationChanged(key, EventArgs.Empty);
									curData.AddProperty(keyboard, prop.Key, key);
                                }
                                else {
                                    // Other keyboard-level properties are restored directly on the
                                    // keyboard document.
                                    UndoProperty(keyboard, designKeyboard, prop.Key, prop.Value, false);
                                }
								
                            }
                            break;
                        }
                    }

                    // Then every non-document object in the step is restored. Keys are resolved by
                    // UniqueID to the instance currently in the keyboard before their properties
                    // are set.
                    foreach (var o in step.Objects.Keys) {
                        if (o.GetType() != typeof(KeyboardDocument)) {
                            foreach (var prop in step.Objects[o]) {
                                if (o.GetType() == typeof(KeyboardKey)) {
                                    UndoProperty(keyboard, keyboard.FindByUniqueID(((KeyboardKey) o).UniqueID), prop.Key, prop.Value, true);
                                }
                                else {
                                    UndoProperty(keyboard, o, prop.Key, prop.Value, true);
                                }
                            }
                        }
                    }

                    // Keys were removed or changed, so the layout is recomputed.
                    KeyboardManager.ArrangeKeyboard(keyboard);
                    break;
                 case UndoRedoAction.KeyRemoved:
                    KeyboardDocument recreateKeyboard = null;
                    Stack<KeyValuePair<object, KeyValuePair<string, object>>> keyRemovedStack = new Stack<KeyValuePair<object, KeyValuePair<string, object>>>();
                     
                     // Only the first keyboard document is remembered for re-adding keys. Every
                     // other object's properties are pushed onto a stack.
                     foreach (var o in step.Objects.Keys) {
                        if (o.GetType() == typeof(KeyboardDocument)) {
                            if (recreateKeyboard == null) {
                                recreateKeyboard = (KeyboardDocument) o;
                            }
                            continue;
                        }
                        
                        foreach (var prop in step.Objects[o]) {
                            if (o.GetType() == typeof(KeyboardKey)) {
                                keyRemovedStack.Push(new KeyValuePair<object, KeyValuePair<string, object>>(keyboard.FindByUniqueID(((KeyboardKey) o).UniqueID), prop));
                            }
                            else {
                                keyRemovedStack.Push(new KeyValuePair<object, KeyValuePair<string, object>>(o, prop));
                            }
                        }
                    }

                    // Popping applies the properties in the reverse of the order they were
                    // recorded. For example, if A was recorded before B, B is restored first and A
                    // last.
                    while (keyRemovedStack.Count > 0) {
                        KeyValuePair<object, KeyValuePair<string, object>> toUndo = keyRemovedStack.Pop();
                        KeyValuePair<string, object> value = toUndo.Value;
                        UndoProperty(keyboard, toUndo.Key, value.Key, value.Value, true);
                    } 
                    
                    // Each KEY property holds a key object. A clone is added, so the object held
                    // by the step is never placed in the keyboard itself. A KDException from Add
                    // is caught and the loop carries on.
                    if (recreateKeyboard != null) {
                        foreach (var prop in step.Objects[recreateKeyboard]) {
                            if (prop.Key.StartsWith("KEY", StringComparison.Ordinal)) {
                                var key = (KeyboardKey)prop.Value;
                                key = (KeyboardKey)key.Clone();
                                key.ParentKeyboard = recreateKeyboard;
                                try {
                                    recreateKeyboard.Add(key);
                                    KeyboardKey_OperationChanged(key, EventArgs.Empty);
                                }
                                catch (KDException) {
                                }
                                // The key name is recorded so the opposite KeyAdded step can find
                                // the key again by name.
                                curData.AddProperty(recreateKeyboard, prop.Key, key.Name);
                                continue;
                            }
                            UndoProperty(keyboard, recreateKeyboard, prop.Key, prop.Value, false);
                        }
                    }
                    
                    // Keys were added back, so the layout is recomputed before the step is
                    // released.
                    KeyboardManager.ArrangeKeyboard(keyboard);
                    break;
            }
            keyboard.PropertyChanged -= handler;
            // The step is disposed after replay; curData is what remains for the opposite
            // direction.
            step.Dispose();
        }
        private static void UndoProperty(AbstractCollection<KeyboardKey> keyboard, object obj, string property, object value , bool absoluteKey) {
			// Finds the property by reflection; a property that cannot be found is silently
			// skipped.
			PropertyInfo pi = Utils.GetProperty(obj, property);
            if (pi != null) {
                if (obj.GetType() == typeof(KeyboardKey)) {
                    // With absoluteKey, the value is set on the given key object itself.
                    // Otherwise, the key currently at the same position in the keyboard receives
                    // it, and nothing happens if that position is empty.
                    if (absoluteKey) {
                        pi.SetValue(obj, Utils.CopyObject(value), null);
                        return;
                    }
                    var key = keyboard.LookUp(((KeyboardKey) obj).Position.ToString(KDGlobal.FormatProvider), StringComparison.CurrentCulture);
                    if (key != null) {
                        pi.SetValue(key, Utils.CopyObject(value), null);
                    }
                }
                else if (obj.GetType() == typeof(OperationData)) {
                    // Operation data is routed to the Operation of the key whose ID matches
                    // ParentKeyID. If no key matches, the value is dropped.
                    var key = keyboard.LookUp(((OperationData) obj).ParentKeyID, StringComparison.CurrentCulture);
                    if (key != null) {
                        pi.SetValue(key.Operation, Utils.CopyObject(value), null);
                    }
                }
                else {
                    // Any other object, such as a keyboard document, is updated directly.
                    pi.SetValue(obj, Utils.CopyObject(value), null);
                }
            }
        }
        #endregion

        /// <summary>
        /// Flag indicating we are opening a keyboard or menu.  This is used when creating
        /// a new keyboard or plu perspective.  Probably a better way to do this, but
        /// that is yet to be seen.
        /// </summary>
        internal static bool CreateOpenKeyboard {
            // Backed by the static m_createOpenKeyboard, which NewKeyboard sets to true for the
            // whole time it is building and loading a keyboard.
            get => m_createOpenKeyboard;
            set => m_createOpenKeyboard = value;
        }

        /// <summary>
        /// Create a new keyboard instance, and perform the needed cleanup.
        /// </summary>
        /// <param name="capabilityFile">Full path to the capability file to use.</param>
        /// <param name="designName">The default name for the new design.</param>
        /// <param name="referenceID">The reference id to use for the keyboard.</param>
        /// <param name="dynamicKeyboardType">The dynamic keyboard type we are using.</param>
        /// <returns>The newly loaded keyboard object.</returns>
        private IKeyboard NewKeyboard(string capabilityFile, string designName, long referenceID, string dynamicKeyboardType) {
            // The flag is reset in the finally block, so it is false again after any return,
            // including the early null returns and exceptions.
            m_createOpenKeyboard = true;
            try {
                var newKeyboard = KeyboardLoader.CreateNewKeyboard(capabilityFile, designName, referenceID, dynamicKeyboardType);
                OperationSelector.LastOperation = OperationSelector.LastOperationClass.NoOperation;
                // The loader returning null ends creation with null.
                if (newKeyboard == null) return null;
                KeyboardMenu keyboard;
                // A menu keyboard with nothing to render first tries its reference 1 design. If
                // that is missing too, the user must create a root menu. Cancelling the dialog, or
                // AddSubMenu throwing KDException, disposes the new keyboard and returns null.
                if (newKeyboard.KeyboardType == KDKeyboardType.MENU) {
                    keyboard = (KeyboardMenu) newKeyboard;
                    if (keyboard.GetKeyboardToRender() == null) {
                        keyboard.SetCurrentDesign(keyboard.FindReferencedKeyboard(1));
                        if (keyboard.GetKeyboardToRender() == null) {
                            var menuPrompt = new CreateMenu(keyboard.Capability.UsesMedia, keyboard.Capability.Messages);
                            if (CustomDialog.ShowCustomDialog(this, menuPrompt, "CREATE ROOT MENU") == DialogResult.OK) {
                                KeyboardDocument design;
                                try {
                                    design = keyboard.AddSubMenu(menuPrompt.MenuName);
                                }
                                catch (KDException) {
                                    newKeyboard.Dispose();
                                    return null;
                                }

                                design.MenuImage = menuPrompt.MenuImage;
                                design.MessageCategoryId = menuPrompt.MessageCategoryId;
                                design.MessageId = menuPrompt.MessageId;
                                // The new root menu becomes the menu's current design, so
                                // LoadKeyboard has something to render.
                                SetCurrentDesign(keyboard, design);
                            }
                            else {
                                newKeyboard.Dispose();
                                return null;
                            }
                            menuPrompt.Dispose();
                        }
                    }
                }

                // Loads into a tab, fits the view, and sets m_zoomFitFlag.
                LoadKeyboard(newKeyboard);
                AutoFitDesign();
                m_zoomFitFlag = true;
                // For paged keyboards, every page other than the current one copies its zoom, so
                // all pages open at the same scale.
                if (newKeyboard.KeyboardType == KDKeyboardType.PAGED) {
                    var design = GetCurrentKeyboard();
                    if (design != null) {
                        foreach (var otherDesign in newKeyboard.Designs) {
                            if (!otherDesign.Equals(design)) {
                                otherDesign.CurrentZoom = design.CurrentZoom;
                            }
                        }
                    }
                }

                return newKeyboard;
            }
			finally {
				m_createOpenKeyboard = false;
		    }
        }
        /// <summary>
        /// Loads a keyboard into a new tab, and shows said keyboard.
        /// </summary>
        /// <param name="keyboard">The keyboard that we were/are going to load.</param>
        private void LoadKeyboard(IKeyboard keyboard) {
            // Off the UI thread, the call is re-run on it through Invoke. If the handle is not
            // created yet, the thread waits once under newSyncLockObj for PulseAllWait before
            // invoking, because Invoke needs a handle.
            if (this.InvokeRequired) {
                if (this.IsHandleCreated) {
                    this.Invoke(new OneParameterInvoker<KeyboardDocument>(this.LoadKeyboard), new object[] {keyboard});
                } else {
                    lock (newSyncLockObj)  {
                        if (!this.IsHandleCreated) { Monitor.Wait(newSyncLockObj); }

                        this.Invoke(new OneParameterInvoker<KeyboardDocument>(this.LoadKeyboard), new object[] {keyboard});
                    }
                } 
                return;
            }
            
            // Resets the last operation and points the keyboard back at this form.
            OperationSelector.LastOperation = OperationSelector.LastOperationClass.NoOperation;
            keyboard.MainForm = this;
            var design = keyboard.GetKeyboardToRender();
            // If no design is selected: a normal keyboard stays without one, a menu selects its
            // reference 1 design, and a paged keyboard moves to its first page.
            if (design == null) {
                switch (keyboard.KeyboardType) {
                    case KDKeyboardType.NORMAL:
                        break;
                    case KDKeyboardType.MENU:
                        var keyboardMenu = (KeyboardMenu) keyboard;
                        SetCurrentDesign(keyboardMenu, keyboardMenu.FindReferencedKeyboard(1));
                        design = keyboard.GetKeyboardToRender();
                        break;
                    case KDKeyboardType.PAGED:
                        var pagedKeyboard = (PagedKeyboard) keyboard;
                        pagedKeyboard.MoveFirst();
                        design = pagedKeyboard.GetKeyboardToRender();
                        break;
                    }
            }
            
            // Without a design to render, no tab is created.
            if (design == null) {return;}
            
            
            KeyboardManager.ArrangeKeyboard(design);
            // Creates the tab and routes the canvas's drag-drop, selection, double-click, key
            // press and operation drop events to this form.
            KeyboardTabPage page = this.tabKeyboard.AddPage(keyboard);
            page.KeyboardDesignDocument.ContextMenuStrip = this.contextMenuEdit;
            page.KeyboardDesignDocument.KeyDragDropped += new EventHandler<KeyDragEventArgs>(this.KeyboardDesignDocument_KeyDragDropped);
            page.KeyboardDesignDocument.SubMenuDropped += new EventHandler<ItemDragEventArgs<KeyboardDocument>>(this.KeyboardDesignDocument_SubMenuDropped);
            page.KeyboardDesignDocument.KeysSelected += new EventHandler<KeySelectEventArgs>(KeyboardDesignDocument_KeysSelected);
            page.KeyboardDesignDocument.DoubleClick += new EventHandler(this.contextMenuEditAssignOperation_Click);
            page.KeyboardDesignDocument.KeyPress += new KeyPressEventHandler(this.tmpTabPage_KeyPress);
            page.KeyboardDesignDocument.OperationDropped += new EventHandler<ItemDragEventArgs<OperationData>>(this.KeyboardDesignDocument_ReferenceItemDropped);

            // Detaching before attaching leaves at most one copy of each handler, even if the same
            // design is loaded again.
            design.PropertyChanged -= this.propChangeHandler;
            design.AfterPropertyChanged -= this.afterPropChangeHandler;
            design.PropertyChanged += this.propChangeHandler;
            design.AfterPropertyChanged += this.afterPropChangeHandler;
            // An ArgumentException from setting the stored center position is caught, so the
            // default scroll position stays.
            try {
                page.KeyboardDesignDocument.AutoScrollPosition = design.CenterPosition;
            }
            catch (ArgumentException) {
            }
            // New designs are centered in each visible scroll direction using (Maximum −
            // LargeChange) / 2. For example, Maximum 1000 and LargeChange 400 give an offset of
            // 300.
            if (design.IsNew) {
                var xoffset = 0;
                var yoffset = 0;
                if (page.KeyboardDesignDocument.HorizontalScroll.Visible) {
                    xoffset = (page.KeyboardDesignDocument.HorizontalScroll.Maximum -
                               page.KeyboardDesignDocument.HorizontalScroll.LargeChange)/2;
                }
                if (page.KeyboardDesignDocument.VerticalScroll.Visible) {
                    yoffset = (page.KeyboardDesignDocument.VerticalScroll.Maximum -
                               page.KeyboardDesignDocument.VerticalScroll.LargeChange)/2;
                }
                page.KeyboardDesignDocument.AutoScrollPosition = new Point(xoffset, yoffset);
            }

            // The page is selected, and its page-changed handler is called directly so zoom,
            // toolbars, operation tree and clipboard commands follow the new keyboard.
            this.tabKeyboard.CurrentPage = page;
            this.SetZoomCombo(design.CurrentZoom);
            page.KeyboardDesignDocument.ResetViewport();
            tabKeyboard_PageChanged(this, new KeyboardTabPageEventArgs(page));
            UpdateOperationTree(keyboard);
            CheckToolbars();
            UpdateToolbarButtons(design);
            CheckCutCopyPaste();
            Utils.PerformMemoryCleanUp();
        }

        /// <summary>
        /// This function updates the operation toolbox with all the relevent keyboard
        /// data.
        /// </summary>
        /// <param name="keyboard">The keyboard we are loading into the operation tree.</param>
        private void UpdateOperationTree(IKeyboard keyboard) {
            // Nothing happens for a null keyboard or when the assignment dock window is absent.
            if (keyboard == null) { return;}
            if (this.dockAssignment != null) {
                foreach (var page in keyboard.Designs) {
                    foreach (var key in page) {
						if (key.Operation == null) { continue; }
						// Keys with operation 305 or 308 take their caption from the assignment
						// window; an empty result keeps the current text.
						if (key.Operation.OperationID == 305 || key.Operation.OperationID == 308) {
                            var text = this.dockAssignment.GetBestSellerText(key.Operation.Reference1, key.Operation.OperationID);
                            if (text != "") {
                                key.Text = text;
                            }
                        }
						// Every operation other than 305, including 308, is removed from this
						// keyboard's assignment tree.
						if (key.Operation.OperationID != 305) {
							this.dockAssignment.RemoveFromTree(keyboard, key.Operation);
						}
					}
				}                        
			}
        }

        /// <summary>
        /// This function initializes the submenu being dropped.
        /// </summary>
        /// <param name="sender">The object that sent the event.</param>
        /// <param name="e">The arguments representing the sub menu drop event.</param>
        private void KeyboardDesignDocument_SubMenuDropped(object sender, ItemDragEventArgs<KeyboardDocument> e) {
	        // If the target key already switches menus, the user must confirm before it is
	        // overwritten. Answering No cancels the drop.
	        if (e.TargetKey.Operation != null && e.TargetKey.Operation.OperationID == OperationFormat.SwitchMenu) {
		        if (KDMessageBox.ShowMessageBox(this,
			            KDGlobal.GetKDMessage(KDMessageType.KeyContainsMenuOperation), this.Text,
			            KDMessageBoxButtons.YESNO, KDMessageBoxIcon.QUESTION, KDMessageBoxResult.NO) ==
		            KDMessageBoxResult.NO) {
			        return;
		        }
	        }
            // The undo step first stores the target's current Operation against the sender. The
            // local handler then records the old value of every other change made during the drop.
            var  data = CreateUndo("Submenu Dropped", UndoRedoAction.PropertyChanged);
            var keyboard = this.GetCurrentKeyboard();
                data.AddProperty(sender, "Operation", e.TargetKey.Operation);
                EventHandler<ObjectPropertyChangedEventArgs> prop = (sender1, e1) => {
                    data.AddProperty(sender1, e1.PropertyName, e1.OldValue);
                };
		        // The form's regular change handlers are swapped for the local one while the drop
		        // is applied, then put back at 604.
		        keyboard.PropertyChanged -= this.propChangeHandler;
                keyboard.AfterPropertyChanged -= this.afterPropChangeHandler;
                keyboard.PropertyChanged += prop;
		        // A single new SwitchMenu operation references the submenu's ID. It is shared by
		        // the target key and by every key it Contains.
		        var newOp = new OperationData(OperationFormat.SwitchMenu);
		        var subMenu = e.Item;
		        newOp.Reference1 = new TableItem(subMenu.ID);
                e.TargetKey.Operation = newOp;
                subMenu.Unassigned = false;
                e.TargetKey.Text = subMenu.Name;
                e.TargetKey.BackgroundImage = subMenu.MenuImage;
		        // Keys listed in Contains are found by name in the target's keyboard and get the
		        // same operation, caption and image. Names that are not found are skipped.
		        if (e.TargetKey.Contains.Count > 0) {
			        foreach (Item item in e.TargetKey.Contains) {
				        var key = e.TargetKey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
				        if (key != null) {
					        key.Operation = newOp;
					        key.Text = subMenu.Name;
					        key.BackgroundImage = subMenu.MenuImage;
				        }
			        }
		        }

                // Each return-to-main key in the submenu is pointed back at the current keyboard,
                // taking its image, name and reference.
                foreach (var key in subMenu)
                {
                    if (key.Operation != null && key.Operation.OperationID == OperationFormat.ReturnMain)
                    {
                        key.BackgroundImage = keyboard.MenuImage;
                        key.Text = keyboard.Name;
                        key.Operation.Reference1 = new TableItem(keyboard.KeyboardReference);
                    }
                }
                
                keyboard.PropertyChanged += this.propChangeHandler;
                keyboard.AfterPropertyChanged += this.afterPropChangeHandler;
                keyboard.PropertyChanged -= prop;
                // Switches the view to the dropped submenu and rebuilds the menu tree.
                this.SetCurrentDesign(this.GetCurrentIKeyboard() as KeyboardMenu, subMenu);
                UpdateMenuTree();
        }
    }
}
