/*
 * Drives the designer's toolbars and grid-editing commands. Formatting buttons are shown or hidden
 * by whether the current keyboard exposes the matching properties, then separators are tidied and
 * emptied strips are hidden. The add-keys, add-row, remove-row and add-column commands share one
 * sequence: record an undo entry, detach the document's property-change handlers, edit the keys,
 * rearrange and redraw, then reattach the handlers. Zoom, font, cut/copy/paste and grouping
 * helpers act on the shared selected-key field _toolSelectedKey and on copyPasteData, a
 * per-document dictionary.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner {
	public partial class FormKeyboardDesigner {
		#region Toolstrip/toolbar helpers
		/// <summary>
		/// Checks whether the given toolstrip is marked as visible for the given keyboard, and that the toolstrip actually exists.
		/// </summary>
		private static bool IsToolStripVisible(CustomizableToolStrip strip, KeyboardDocument referenceKeyboard)
		{
			// If no strip specified, return false
			if (strip == null)
				return false;
			// If there is no reference keyboard, return true as we do not want to hide toolbars if documents are not open
			if (referenceKeyboard == null)
				return true;
			// Returns whether the user has selected the given toolstrip to be visible in the keyboard's settings
			return referenceKeyboard.IsToolStripVisible(strip);
		}

		/// <summary>
		/// With no keyboard the item is simply enabled and shown. With a keyboard it is enabled but
		/// visible only if at least one of the listed property names of the given type is visible.
		/// For example, the padding button appears when any one of its four sides is visible. An
		/// empty name list leaves the item hidden.
		/// </summary>
		private static void MakeToolbarItemVisible(ToolStripItem item, KeyboardDocument keyboard, string propertyType, params string[] propertyNames)
		{
			if (item == null) return;
			if (keyboard == null) {
				// A NullReferenceException from setting Enabled or Visible is written to the log
				// instead of being raised.
				try {
					item.Enabled = true;
					item.Visible = true;
				} catch (NullReferenceException e) {
					KDLogger.WriteEntry(e.ToString());
				}
			} else {
				bool found = false;
				foreach (string i in propertyNames) {
					// The names are OR-ed together, so one visible property is enough.
					found |= keyboard.Properties.IsPropertyVisible(propertyType, i);
				}
				item.Enabled = true;
				item.Visible = found;
			}
		}

		private void UpdateToolbarButtons(KeyboardDocument keyboard)
		{
			// Non-forced refresh: it is skipped when the current keyboard has not changed since
			// the last call.
			UpdateToolbarButtons(keyboard, false);
		}

		private void UpdateToolbarButtons(KeyboardDocument keyboard, bool force)
		{
			// The early return compares the remembered keyboard with GetCurrentIKeyboard(), not
			// with the keyboard argument. Passing force or a null keyboard always refreshes.
			if (m_lastKeyboard != null && keyboard != null && !force) {
				if (m_lastKeyboard.Equals(GetCurrentIKeyboard())) return;
			}
			// Remembered so the next unforced call for the same document can return early.
			m_lastKeyboard = GetCurrentIKeyboard();
			// Painting is suspended for the whole batch and resumed at the end. The separator pass
			// runs last because it reads the item visibility set by the calls above.
			panelStrips.SuspandPaint();
			MakeToolbarItemVisible(toolFormatTextFontFace, keyboard, "font", "name");
			MakeToolbarItemVisible(toolFormatTextFontSize, keyboard, "font", "size");
			MakeToolbarItemVisible(toolFormatTextFontSizeMinus, keyboard, "font", "size");
			MakeToolbarItemVisible(toolFormatTextFontSizePlus, keyboard, "font", "size");
			MakeToolbarItemVisible(toolMainAutoSizeText, keyboard, "font", "size");
			MakeToolbarItemVisible(toolFormatTextBold, keyboard, "font", "bold");
			MakeToolbarItemVisible(toolFormatTextItalic, keyboard, "font", "italic");
			MakeToolbarItemVisible(toolFormatTextUnderline, keyboard, "font", "underline");
			MakeToolbarItemVisible(toolFormatTextStrikeOut, keyboard, "font", "strikeout");
			MakeToolbarItemVisible(toolFormatTextColor, keyboard, "font", "colour");
			MakeToolbarItemVisible(toolFormatTextAlign, keyboard, "text", "alignment");

			MakeToolbarItemVisible(toolBorderColor, keyboard, "border", "colour");
			MakeToolbarItemVisible(toolBorderCornerRadius, keyboard, "border", "radius");
			MakeToolbarItemVisible(toolBorderStyle, keyboard, "border", "style");
			MakeToolbarItemVisible(toolBorderWidth, keyboard, "border", "thickness");
			// Padding is a single button covering four side properties, so it shows if any side is
			// visible.
			MakeToolbarItemVisible(toolBorderPadding, keyboard, "padding", "left", "top", "right", "bottom");

			MakeToolbarItemVisible(toolAppearanceBackgroundImage, keyboard, "appearance", "background_image");
			MakeToolbarItemVisible(toolAppearanceBackImageLayout, keyboard, "appearance", "layout");
			MakeToolbarItemVisible(toolAppearanceFillColor, keyboard, "appearance", "colour1");
			MakeToolbarItemVisible(toolAppearanceFillGradientColor, keyboard, "appearance", "colour2");
			MakeToolbarItemVisible(toolAppearanceFillGradientStyle, keyboard, "appearance", "gradient_style");
			// Only after every item's visibility is decided can separators and whole strips be
			// adjusted.
			UpdateToolBarAndSeperatorsVisibility(_toolBars.Values);
			panelStrips.ResumePaint();
		}


		/// <summary>
		/// Updates toolbar visibility.Should some buttons on a toolbar be hidden, the seperators used for said buttons will be hidden too.
		/// Should a toolbar be empty of visable buttons, it will be hidden. Should any of the toolbar's buttons be visible, the toolbar
		/// will be visible.
		/// </summary>
		private static void UpdateToolBarAndSeperatorsVisibility(ICollection<CustomizableToolStrip> toolbars)
		{
			if (toolbars == null) return;
			// A separator is kept pending only when a visible item precedes it, and it is shown
			// only when another visible item follows. Example: [Sep, A, Sep1, Sep2, B(hidden),
			// Sep3, C]: Sep is hidden, Sep1 goes pending, Sep2 and Sep3 are hidden, and C shows
			// Sep1. The result reads A | C.
			foreach (CustomizableToolStrip toolStrip in toolbars) {
				bool empty = true;
				ToolStripItem lastSeperator = null, lastItem = null;
				// Make sure by default we show the toolbar if it is enabled in the settings
				toolStrip.Visible = toolStrip.VisibleSetting;
				// Only if we should be visible do we start going through the toolbar contents
				if (toolStrip.VisibleSetting) {
					foreach (ToolStripItem item in toolStrip.Items) {
						if (item.GetType() == typeof(ToolStripSeparator)) {
							if (lastItem != null) {
								lastSeperator = item;
								lastItem = null;
							} else {
								item.Visible = false;
							}
						} else {
							// empty stays true only if no non-separator item on the strip is
							// visible.
							empty &= !item.Visible;
							if (item.Visible) {
								lastItem = item;
								if (lastSeperator != null) {
									lastSeperator.Visible = true;
									lastSeperator = null;
								}
							}
						}
					}
				}
				// A separator still pending at the end has no visible item after it, so it is
				// hidden.
				if (lastSeperator != null) {
					lastSeperator.Visible = false;
				}
				// The strip is corrected only when its visibility contradicts its contents, either
				// shown while empty or hidden while it has items. A strip turned off in the
				// settings stays hidden because the loop above never ran.
				if (toolStrip.Visible == empty) {
					toolStrip.Visible = !empty && toolStrip.VisibleSetting;
				}
			}
		}
		#endregion

		#region Toolbar methods

		/// <summary>
		/// Adds count keys, each at the next free key number. A KDException skips that key, so
		/// fewer than count keys may be added. Each key takes the template's first key style, or is
		/// cleared if the template has none. Its position goes into the undo entry as "KEY" plus
		/// the loop index. The property-change handlers are detached while this runs, so these
		/// edits do not reach the form's change handling.
		/// </summary>
		private void AddKeys(KeyboardDocument keyboard, int count)
		{
			UndoRedoData p = CreateUndo("Key Added", UndoRedoAction.KeyAdded);

			keyboard.PropertyChanged -= propChangeHandler;
			keyboard.AfterPropertyChanged -= afterPropChangeHandler;

			for (int i = 0; i < count; i++) {
				KeyboardKey k;
				try {
					k = keyboard.AddKey(keyboard.GetNextFreeKeyNumber(), false);
				} catch (KDException) {
					continue;
				}
				KeyboardTemplate template = keyboard.Template;
				if (template.KeyStyles.Count > 0) {
					template.KeyStyles[0].CopyToNormalKey(k, true);
				} else {
					k.ClearStyle();
				}
				k.ParentKeyboard = null;
				p.AddProperty(keyboard, "KEY" + i.ToString(KDGlobal.FormatProvider), k.Position.ToString(KDGlobal.FormatProvider));
				k.ParentKeyboard = keyboard;
			}
			// The grid is arranged once after all keys exist, not once per key.
			KeyboardManager.ArrangeKeyboard(keyboard);

			keyboard.PropertyChanged += propChangeHandler;
			keyboard.AfterPropertyChanged += afterPropChangeHandler;
			RefreshDesign();
			UpdateAddRemoveButtons();
		}

		/// <summary>
		/// Acts only when the menu's runtime type derives directly from KeyboardCollection.
		/// KeyboardCollection itself, or a deeper subclass, is skipped. The view is reset only when
		/// the collection reports that the design actually changed.
		/// </summary>
		private void SetCurrentDesign(IKeyboard menu, KeyboardDocument doc)
		{
			if (menu == null || doc == null) return;
			if (menu.GetType().BaseType == typeof(KeyboardCollection)) {
				if (((KeyboardCollection) menu).SetCurrentDesign(doc)) {
					UpdateView();
				}
			}
		}

		/// <summary>
		/// Marks the document as unassigned. It then clears the operation, text and PLU number on
		/// the referencing key and on every key its Contains list names, found by ordinal name
		/// lookup in the parent keyboard. Finally it switches the menu to the parent keyboard,
		/// marks that keyboard dirty and refreshes the tab title.
		/// </summary>
		private void UnAssignSubMenu(IKeyboard menu, KeyboardKey referencingKey, KeyboardDocument documentToUnAssign)
		{
			if (menu == null) return;
			if (referencingKey == null) return;
			if (documentToUnAssign == null) return;

			// mark the document to un-assign
			documentToUnAssign.Unassigned = true;
			// un-assign the sub-menu called; the reference of this sub-menu (for grouped keys)
			if (referencingKey.Contains.Count > 0) {
				foreach (Item item in referencingKey.Contains) {
					if (referencingKey.ParentKeyboard != null) {
						KeyboardKey lookUpKey = referencingKey.ParentKeyboard.LookUp(item.Name, StringComparison.Ordinal);
						if (lookUpKey != null) {
							lookUpKey.Operation = OperationData.Empty;
							lookUpKey.Text = string.Empty;
							lookUpKey.PLUNumber = string.Empty;
						}
					}
				}
			}
			referencingKey.Operation = OperationData.Empty;
			referencingKey.Text = string.Empty;
			referencingKey.PLUNumber = string.Empty;
			SetCurrentDesign(menu, referencingKey.ParentKeyboard);
			referencingKey.ParentKeyboard.Dirty = true;
			// update the document title
			tabKeyboard.CurrentPage.UpdateTitle();
		}

		/// <summary>
		/// Resets the current canvas viewport if a pane is open, then refreshes undo/redo state.
		/// </summary>
		private void UpdateView()
		{
			KeyboardDesignCanvas pane = GetCurrentPane();
			if (pane != null) {
				pane.ResetViewport();
			}
			UpdateUndoRedo();
		}

		/// <summary>
		/// Keys are numbered row by row, so a new row takes the numbers just past the current last
		/// key. Example: a 3x4 grid gives start 13, Rows becomes 4, and keys 13 to 16 are added
		/// unstyled. Nothing happens once the row count reaches the template's row count.
		/// </summary>
		private void AddRow(KeyboardDocument doc)
		{
			if (doc == null) return;
			if (doc.Template == null) return;
			if (doc.KeyboardKeyLayout.Rows >= doc.Template.KeyboardKeyLayout.Rows) return;

			UndoRedoData p = CreateUndo("Row Added", UndoRedoAction.KeyAdded);

			doc.PropertyChanged -= propChangeHandler;
			doc.AfterPropertyChanged -= afterPropChangeHandler;

			// The layout is recorded before Rows changes so the undo entry refers to the earlier
			// grid.
			p.AddProperty(doc, "KeyboardKeyLayout", doc.KeyboardKeyLayout);

			//
			//adding one row at a time
			//
			int start = doc.KeyboardKeyLayout.Rows * doc.KeyboardKeyLayout.Columns + 1;
			doc.KeyboardKeyLayout.Rows += 1;
			for (int x = start; x <= (doc.KeyboardKeyLayout.Rows * doc.KeyboardKeyLayout.Columns); x++) {
				KeyboardKey k = doc.AddKey(x, false);
				p.AddProperty(doc, "KEY" + k.Name, k.Name);
				k.ClearStyle();
			}
			// The first selected key, if there is one, becomes the toolbar's target. Otherwise
			// _toolSelectedKey is left unchanged.
			foreach (KeyboardKey key in doc) {
				if (key.Selected) {
					_toolSelectedKey = key;
					break;
				}
			}

			tabKeyboard.CurrentPage.UpdateTitle();
			KeyboardManager.ArrangeKeyboard(doc);
			RefreshDesign();

			doc.PropertyChanged += propChangeHandler;
			doc.AfterPropertyChanged += afterPropChangeHandler;
			UpdateAddRemoveButtons();
		}

		/// <summary>
		/// Needs at least two rows. Before any change is made, it refuses and shows a message if
		/// any key in the last row is grouped or hidden. Example: in a 4x5 grid the keys checked
		/// are 16 to 20.
		/// </summary>
		private void RemoveRow(KeyboardDocument doc)
		{
			if (doc == null) return;
			if (doc.Template == null) return;
			if (doc.KeyboardKeyLayout.Rows < 2) return;

			//
			//check grouping in terms of 'x' rows that should be removed
			for (int i = ((doc.KeyboardKeyLayout.Rows) * (doc.KeyboardKeyLayout.Columns)) - doc.KeyboardKeyLayout.Columns + 1;
					i <= (doc.KeyboardKeyLayout.Rows) * (doc.KeyboardKeyLayout.Columns); i++) {

				KeyboardKey k = doc.LookUp(i.ToString("0", KDGlobal.FormatProvider), StringComparison.Ordinal);
				if (k != null) {
					if (k.Contains.Count > 0 || !k.Visible) {
						KDLogger.ShowMessageBox("UNGROUP THE GROUPED KEYS TO REMOVE", string.Empty);
						return;
					}
				}
			}

			UndoRedoData p = CreateUndo("Row Removed", UndoRedoAction.KeyRemoved);

			doc.PropertyChanged -= propChangeHandler;
			doc.AfterPropertyChanged -= afterPropChangeHandler;

			p.AddProperty(doc, "KeyboardKeyLayout", doc.KeyboardKeyLayout);
			int lastPosition = doc.KeyboardKeyLayout.Rows * doc.KeyboardKeyLayout.Columns;
			for (int i = lastPosition - doc.KeyboardKeyLayout.Columns + 1; i <= lastPosition; i++) {

				// Each removed key is deselected, detached from the document, recorded for undo
				// and removed. It is then passed to KeyboardKey_OperationChanged.
				KeyboardKey k = doc.LookUp(Convert.ToString(i, KDGlobal.FormatProvider), StringComparison.Ordinal);
				if (k != null) {
					k.Selected = false;
					k.ParentKeyboard = null;
					p.AddProperty(doc, "KEY" + k.Name, k);
					doc.Remove(k);
					KeyboardKey_OperationChanged(k, EventArgs.Empty);
				}
			}

			// Rows drops only after the keys are gone, because the loop bounds were computed from
			// the old count.
			doc.KeyboardKeyLayout.Rows -= 1;
			tabKeyboard.CurrentPage.UpdateTitle();
			KeyboardManager.ArrangeKeyboard(doc);
			RefreshDesign();

			doc.PropertyChanged += propChangeHandler;
			doc.AfterPropertyChanged += afterPropChangeHandler;
			UpdateAddRemoveButtons();
		}

		/// <summary>
		/// With row-by-row numbering, adding a column renumbers every key after the first row. The
		/// keys are snapshotted by number, the document is cleared, and the keys are re-added in
		/// the same order. Each position that is a multiple of the new column count gets a new
		/// blank key. Example: 2x3 to 2x4 keeps 1 to 3, adds 4, renames old 4, 5 and 6 to 5, 6 and
		/// 7, and adds 8.
		/// </summary>
		private void AddColumn(KeyboardDocument doc)
		{
			if (doc == null) return;
			if (doc.Template == null) return;
			if (doc.KeyboardKeyLayout.Columns >= doc.Template.KeyboardKeyLayout.Columns) return;

			Dictionary<int, KeyboardKey> keys = new Dictionary<int, KeyboardKey>();
			Dictionary<string, string> renamed = new Dictionary<string, string>();

			UndoRedoData p = CreateUndo("Column Added", UndoRedoAction.KeyAdded);

			doc.PropertyChanged -= propChangeHandler;
			doc.AfterPropertyChanged -= afterPropChangeHandler;

			p.AddProperty(doc, "KeyboardKeyLayout", doc.KeyboardKeyLayout);
			int i;
			string idx;
			for (i = 1; i <= doc.KeyboardKeyLayout.Rows * doc.KeyboardKeyLayout.Columns; i++) {
				idx = i.ToString("0", KDGlobal.FormatProvider);
				// A number with no key stores null, so that slot is skipped later but still
				// consumes its count.
				keys.Add(i, doc.LookUp(idx, StringComparison.Ordinal));
			}
			doc.Clear();

			doc.KeyboardKeyLayout.Columns += 1;
			int count = 1;
			int x;
			for (x = 1; x <= doc.KeyboardKeyLayout.Rows * doc.KeyboardKeyLayout.Columns; x++) {
				if ((x % doc.KeyboardKeyLayout.Columns) == 0) {
					KeyboardKey k = doc.AddKey(x, false);
					p.AddProperty(doc, "KEY" + k.Name, k.Name);
					k.ClearStyle();
					continue;
				} else {
					idx = x.ToString("0", KDGlobal.FormatProvider);
					KeyboardKey o = keys[count];
					if (o != null) {
						// Each rename is recorded for undo and in renamed, the old-to-new map used
						// later to repair group lists.
						if (!o.Name.Equals(idx, StringComparison.Ordinal)) {
							p.AddProperty(o, "Name", o.Name);
							renamed.Add(o.Name, idx);
							o.Name = idx;
						}
						doc.Add(o);
					}
					count++;
				}
			}

			if (doc.SelectedKeys.Count > 0) {
				_toolSelectedKey = doc.SelectedKeys[0];
			}

			foreach (KeyboardKey key in doc) {
				if (key.Contains.Count > 0) {
					// Group heads refer to members by name. Each Contains list is recorded, then
					// rebuilt from a clone with the names mapped through renamed. Names that were
					// not renamed are kept as they are.
					ItemCollection<Item> itemsToLookFor = (ItemCollection<Item>) key.Contains.Clone();
					p.AddProperty(key, "Contains", key.Contains);
					key.Contains.Clear();
					foreach (Item item in itemsToLookFor) {
						string s = item.Name;
						if (renamed.ContainsKey(item.Name)) {
							s = renamed[item.Name];
						}
						key.Contains.AddItem(s, s);
					}
				}
			}

			tabKeyboard.CurrentPage.UpdateTitle();
			KeyboardManager.ArrangeKeyboard(doc);
			RefreshDesign();

			doc.PropertyChanged += propChangeHandler;
			doc.AfterPropertyChanged += afterPropChangeHandler;
			UpdateAddRemoveButtons();
		}

		/// <summary>
		/// Sets keyboard design state and GUI to reflect the enabled/disabled state of the keyboard document open
		/// </summary>
		private void EnableStandardButton(bool enable, int tabpagescount)
		{
			// Print, undo, zoom, save and close buttons follow enable. Save All and Close All also
			// need more than one tab page. An EditOnly configuration disables Save As, New and
			// Open whatever enable is. Cut, copy and paste are first set to enable and then
			// narrowed by CheckCutCopyPaste, and undo/redo by UpdateUndoRedo, so those two calls
			// must come last.
			try {
				toolMainPrint.Enabled = enable;
				toolMainRedo.Enabled = enable;
				toolMainUndo.Enabled = enable;
				toolMainZoomFit.Enabled = enable;
				toolMainZoomIn.Enabled = enable;
				toolMainZoomOut.Enabled = enable;
				toolZoomCombo.Enabled = enable;
				toolMainAutoSizeText.Enabled = enable;
				toolShowKeyDecoration.Enabled = enable;

				toolMainOpen.Enabled = true;

				toolFileSave.Enabled = enable;
				toolFileSaveAs.Enabled = (enable && !_currentConfiguration.EditOnly);
				toolFileSaveAll.Enabled = (enable && tabpagescount > 1);

				toolFileNew.Enabled = !_currentConfiguration.EditOnly;
				toolMainNew.Enabled = !_currentConfiguration.EditOnly;

				toolFileOpen.Enabled = !_currentConfiguration.EditOnly;
				toolMainOpen.Enabled = !_currentConfiguration.EditOnly;

				toolFilePrint.Enabled = enable;
				toolFileCloaseAll.Enabled = (enable && tabpagescount > 1);
				toolFileClose.Enabled = enable;

				toolMainCut.Enabled = enable;
				toolMainCopy.Enabled = enable;
				toolMainPaste.Enabled = enable;
				//Set Status of cut, copy, and paste items
				CheckCutCopyPaste();
				//Set the status of the undo-redo tool strip buttons
				UpdateUndoRedo();
			} catch (NullReferenceException e) {
				KDLogger.WriteException(e);
			}
		}

		private bool HasEditData()
		{
			// True only when a keyboard is open and copyPasteData holds an entry keyed by that
			// document.
			KeyboardDocument keyboard = GetCurrentKeyboard();
			if (keyboard == null) return false;
			return copyPasteData.ContainsKey(keyboard);
		}

		private void ZoomView(float zoomValue)
		{
			// zoomValue is a percentage. The combo is then set from the document's stored zoom, so
			// it shows the clamped value actually applied.
			ZoomKeyboardTo(GetCurrentKeyboard(), zoomValue);
			if (GetCurrentKeyboard() != null) {
				SetZoomCombo(GetCurrentKeyboard().CurrentZoom);
			}
		}

		private static void ZoomKeyboardTo(KeyboardDocument doc, float zoomValue)
		{
			if (doc != null) {
				// The percentage is rounded to a whole number with decimal Math.Round
				// (round-half-to-even), turned into a factor and clamped to 0.1 to 5.0. Examples:
				// 250.6 becomes 2.51, 3 becomes 0.1 and 800 becomes 5.0. The setter is called only
				// when the value changes.
				decimal val = Math.Round((decimal) zoomValue, 0);
				zoomValue = (float)val;
				float newZoom = zoomValue/100;
				if (newZoom < 0.1f) {
					newZoom = 0.1f;
				} else if (newZoom > 5.0f) {
					newZoom = 5.0f;
				}
				if (doc.CurrentZoom != newZoom) {
					doc.CurrentZoom = newZoom;
				}
			}
		}

		private void SetZoomCombo(float curZoom)
		{
			// Converts the factor back to a percentage, so 1.5 shows as 150.
			toolZoomCombo.SetValue(curZoom * 100f);
		}

		private void SetPaddingTextToToolBar(KeyPadding padding)
		{
			try {
				// When All is -1 the box is set to null and shows no single padding value.
				if (padding.All != -1) {
					toolBorderPadding.Value = padding.All;
				} else {
					toolBorderPadding.Value = null;
				}
			} catch (NullReferenceException e) {
				KDLogger.WriteException(e);
			}
		}
		#endregion

		#region Font
		/// <summary>
		/// Builds a new Font with an integer size for the selected key and refreshes the toolbar.
		/// It does nothing if no key is selected when it runs.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		private void PrivateApplyFontToSelectedKey(string face, int size, FontStyle style)
		{
			if (_toolSelectedKey != null) {
				_toolSelectedKey.Font = new Font(face, size, style);
				RefreshToolbar();
			}
		}

		private void ApplyFontToSelectedKey(string face, int size, FontStyle style)
		{
			// BeginInvoke queues the change on the form's message loop, so it runs after the
			// current handler returns. The null check happens only at that later point.
			BeginInvoke(new ThreeParameterInvoker<string, int, FontStyle>(PrivateApplyFontToSelectedKey), face, size, style);
		}

		private void ApplyFontToSelectedKey(string face)
		{
			// Keeps the current style and the size truncated to an integer, so 10.5 becomes 10.
			// _toolSelectedKey must be set when this is called.
			ApplyFontToSelectedKey(face, (int) _toolSelectedKey.Font.Size, _toolSelectedKey.Font.Style);
		}

		private void ApplyFontToSelectedKey(int size)
		{
			ApplyFontToSelectedKey(_toolSelectedKey.Font.Name, size, _toolSelectedKey.Font.Style);
		}

		private void ApplyFontToSelectedKey(bool bold, bool italic, bool underline, bool strikeOut)
		{
			// Regular is zero, so unset flags add nothing. Bold plus underline gives
			// Bold|Underline. The whole style is replaced, not merged.
			FontStyle style = (bold ? FontStyle.Bold : FontStyle.Regular)
					| (italic ? FontStyle.Italic : FontStyle.Regular)
					| (underline ? FontStyle.Underline : FontStyle.Regular)
					| (strikeOut ? FontStyle.Strikeout : FontStyle.Regular);
			ApplyFontToSelectedKey(_toolSelectedKey.Font.Name, (int) _toolSelectedKey.Font.Size, style);
		}
		#endregion

		#region Cut/Copy/Paste
		/// <summary>
		/// Cut needs a selected key that is enabled, and copy needs any selected key. Paste and
		/// Paste Special also need a COPY or CUT entry stored for the current keyboard. The main
		/// toolbar's cut, copy and paste buttons copy the Edit states.
		/// </summary>
		private void CheckCutCopyPaste()
		{
			toolEditCut.Enabled = !(_toolSelectedKey == null);
			if (_toolSelectedKey != null) toolEditCut.Enabled = _toolSelectedKey.Enabled;
			toolEditCopy.Enabled = !(_toolSelectedKey == null);
			toolEditPaste.Enabled = false;
			toolEditPasteSpecial.Enabled = false;

			if (HasEditData()) {
				EditData val = copyPasteData[GetCurrentKeyboard()];
				if (val.Action == EditOption.COPY || val.Action == EditOption.CUT) {
					toolEditPaste.Enabled = !(_toolSelectedKey == null);
					toolEditPasteSpecial.Enabled = !(_toolSelectedKey == null);
				}
			}
			toolMainCut.Enabled = toolEditCut.Enabled;
			toolMainCopy.Enabled = toolEditCopy.Enabled;
			toolMainPaste.Enabled = toolEditPaste.Enabled;
		}

		private void AddUpdateEditData(EditData data)
		{
			// One entry per keyboard. An existing entry is updated field by field in place rather
			// than replaced, otherwise the new data is added.
			if (HasEditData()) {
				EditData val = copyPasteData[GetCurrentKeyboard()];
				val.Action = data.Action;
				val.CurrentKey = data.CurrentKey;
				val.DestKey = data.DestKey;
				val.SourceKey = data.SourceKey;
			} else {
				copyPasteData.Add(GetCurrentKeyboard(), data);
			}
		}
		#endregion

		#region Grouping
		/// <summary>
		/// The first and last selected keys, in selection order, are treated as corners of a
		/// rectangle. Every key inside it must be selected, enabled and not already a group head.
		/// Every selected key must lie inside it, so the selection must be exactly a filled block.
		/// </summary>
		private bool CanSelectionBeGrouped(KeyboardKey currentKey)
		{
			if (currentKey == null) return false;
			KeyboardDesignCanvas pane = GetCurrentPane();
			if (pane == null) return false;
			if (pane.KeyboardDesign == null) return false;
			if (!pane.KeyboardDesign.GroupingAllowed) return false;

			// Get first and last selected keys
			KeyboardKey firstKey = null;
			KeyboardKey lastKey = null;
			if (pane.KeyboardDesign.SelectedKeys.Count > 0) {
				firstKey = pane.KeyboardDesign.GetSelectedKeyAt(0);
				lastKey = pane.KeyboardDesign.GetSelectedKeyAt(pane.KeyboardDesign.SelectedKeys.Count - 1);
			}
			if (lastKey == null) return false;
			// A single-key selection cannot be grouped, but if that key is already a group head
			// this enables the Ungroup menu item.
			if (firstKey.Equals(lastKey)) {
				if (firstKey.Contains.Count > 0) contextMenuEditUnGroupKey.Enabled = true;
				return false;
			}

			List<KeyboardKey> keysEncompassed = KeyboardDesignCanvas.FindKeysByBoundryKeys(firstKey, lastKey);
			foreach (KeyboardKey k in keysEncompassed) {
				if (!k.Selected || !k.Enabled || k.Contains.Count > 0) return false;
			}

			foreach (KeyboardKey k in currentKey.ParentKeyboard.SelectedKeys) {
				if (!keysEncompassed.Contains(k)) return false;
			}

			// Only block sizes 2, 3, 4, 6, 8, 9, 12 and 16 are accepted. A 2x3 block of 6 passes,
			// while 5 or 10 keys fail.
			switch (keysEncompassed.Count) {
				case 1:
					return false;
				case 2:
				case 3:
				case 4:
				case 6:
				case 8:
				case 9:
				case 12:
				case 16:
					return true;
				default:
					return false;
			}
		}

		/// <summary>
		/// The first selected key becomes the group head. All selected keys are checked before any
		/// change is made. A Singular operation in the capability's allowed list raises a
		/// KDException and leaves the keyboard untouched.
		/// </summary>
		private void GroupKeys()
		{
			KeyboardDocument doc = GetCurrentKeyboard();
			if (doc == null) return;
			Capability capability = doc.Capability;
			if (capability == null) return;
			List<KeyboardKey> keysInGroup = new List<KeyboardKey>();
			// Find First Key
			KeyboardKey firstKey = null;
			if (doc.SelectedKeys.Count > 0) {
				firstKey = doc.GetSelectedKeyAt(0);
			}
			if (firstKey == null) return;
			//
			//check for any key that has function that is marked as singular e.g cancel, clerk, etc
			//
			KeyboardDesigner.BL.Language.OperationDetails op;
			foreach (KeyboardKey k in doc.SelectedKeys) {
				keysInGroup.Add(k);
				if (k.Operation != null) {
					op = capability.OperationsAllowed.FindOperation(k.Operation.OperationID);
					if (op != null && op.Singular) {
						throw new KDException(GetType().Name + "::GroupKeys",
								KDGlobal.GetKDMessage(KDMessageType.GROUP_CONTAINS_SINGULAR_OPERATION));
					}
				}
			}
			firstKey.Invalidate();
			foreach (KeyboardKey curKey in keysInGroup) {
				if (!curKey.Equals(firstKey)) {
					// Each member's position is added to the head's Contains list. A member
					// holding FORTHCOMING_MENU has that operation cleared. Any other member
					// triggers GroupKeysTreeAdd with the document's selection.
					firstKey.Contains.AddItem(curKey.Position.ToString(KDGlobal.FormatProvider), curKey.Position.ToString(KDGlobal.FormatProvider));
					if (curKey.Operation == Operation.FORTHCOMING_MENU) {
						curKey.Operation = OperationData.Empty;
					} else {
						GroupKeysTreeAdd(doc, doc.SelectedKeys);
					}
				}
				curKey.Selected = false;
			}
			// All members are deselected and then only the head is reselected. The head is what
			// the refresh, toolbar and menu-tree calls then work with.
			firstKey.Selected = true;
			RefreshDesign(firstKey);
			RefreshToolbar(firstKey);
			UpdateMenuTree();
		}
		#endregion
	}
}
