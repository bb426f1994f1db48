/*
 * Toolbar, menu and context-menu handlers for the keyboard designer form. Most formatting handlers
 * copy a toolbar value onto the currently selected key in _toolSelectedKey and do nothing when no
 * key is selected. The multi-step edits (auto size, group, ungroup) detach the form's usual
 * propChangeHandler and afterPropChangeHandler, gather old property values into one undo record
 * through a temporary lambda, and then reattach the usual handlers. Cut, copy and paste share the
 * per-keyboard EditData in copyPasteData: the cut and copy buttons store a source key, the edit
 * context menu's Opening handler refreshes that data, and the paste buttons add the destination
 * key before handing off to the context-menu paste handlers.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Media;
using System.Windows.Forms;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.KeyboardUI;
using WeifenLuo.WinFormsUI.Docking;
using Point = System.Drawing.Point;
using Size = System.Drawing.Size;

namespace KeyboardDesigner
{
    public partial class FormKeyboardDesigner : DockContent
    {
        /// <summary>
        /// View toolbars menu opening then rebuild the list of toolbars
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolViewToolbars_DropDownOpening(object sender, EventArgs e)
        {
            // Reuses the Edit menu's enabling pass on this menu's own sub items. It also runs
            // CheckCutCopyPaste and UpdateUndoRedo. The three view items are then switched back
            // on, whether or not a keyboard tab is open.
            toolEdit_DropDownOpening(sender, e);
            toolViewToolbars.Enabled = true;
            toolViewDimension.Enabled = true;
            toolViewZoomTo.Enabled = true;
            // Drops the items moved in on the previous opening, so the list is rebuilt fresh from
            // _toolBars each time.
            toolViewToolbars.DropDownItems.Clear();
            // Builds one checked, tagged menu item per toolbar in contextToolbars, so the same
            // list serves both the context menu and this submenu.
            contextToolbars_Opening(menuMain, new CancelEventArgs());
            // A ToolStripItem can belong to only one collection, so adding Items[0] here also
            // removes it from contextToolbars. That shrinks the count on every pass and ends the
            // loop once all items have moved.
            while (contextToolbars.Items.Count > 0)
            {
                toolViewToolbars.DropDownItems.Add(contextToolbars.Items[0]);
            }
            toolShowKeyDecoration.Enabled = GetCurrentKeyboard() != null;
            // Builds the text key from the current global state. When decorations are shown, the
            // key becomes "HIDE KEY DECORATIONS"; otherwise it is "SHOW KEY DECORATIONS".
            toolViewShowKeyDecoration.Text = LanguageManager.GetScreenText((KDGlobal.ShowKeyDecoration ? "HIDE" : "SHOW") + " KEY DECORATIONS");
        }

        /// <summary>
        /// Toolbars context menu opening then load an item for each toolbar
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void contextToolbars_Opening(object sender, CancelEventArgs e)
        {
            // Detaches item_Click from the items about to be cleared, so discarded items keep no
            // reference to the form's handler.
            foreach (ToolStripItem oldItem in contextToolbars.Items)
            {
                oldItem.Click -= item_Click;
            }
            contextToolbars.Items.Clear();
            foreach (var toolBar in _toolBars)
            {
                // Adding plain text to a context menu creates a ToolStripMenuItem, which is why
                // this cast holds and the result can carry Checked.
                var menuItem = (ToolStripMenuItem)contextToolbars.Items.Add(LanguageManager.GetScreenText(toolBar.Key));
                // The Tag holds the toolbar itself, and item_Click reads it back to know which
                // strip to toggle.
                menuItem.Tag = toolBar.Value;
                menuItem.Click += item_Click;
                menuItem.Checked = toolBar.Value.Visible;
                // Whether the item can be used depends on IsToolStripVisible for this toolbar and
                // the current keyboard. GetCurrentKeyboard may return null when no keyboard is
                // open.
                menuItem.Enabled = IsToolStripVisible(toolBar.Value, GetCurrentKeyboard());
            }
        }

        /// <summary>
        /// Toolbar item clicked then toggle the visibility of the toolbar
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void item_Click(object sender, EventArgs e)
        {
            var menuItem = (ToolStripMenuItem)sender;
            var toolStrip = (CustomizableToolStrip)menuItem.Tag;
            // Painting of the strip panel is held off while the toolbar is toggled and the buttons
            // are updated, then resumed once at the end.
            panelStrips.SuspandPaint();
            toolStrip.Visible = !toolStrip.Visible;
            // VisibleSetting receives the same toggled value as Visible, so both stay in step
            // after a menu toggle.
            toolStrip.VisibleSetting = toolStrip.Visible;
            UpdateToolbarButtons(GetCurrentKeyboard(), true);
            panelStrips.ResumePaint();
        }

        /// <summary>
        /// Auto fit text will auto size KeyboardKey text when ever they are changed
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void button_AutoSizeText_Click(object sender, EventArgs e)
        {
            // The global auto-fit flag follows the toolbar check state even when no keyboard is
            // open; only the immediate refit below needs a document.
            KDGlobal.AutoFitText = toolMainAutoSizeText.Checked;
            var doc = GetCurrentKeyboard();
            if (doc == null)
            {
                return;
            }
            // Keys are refitted only when the option is switched on. Switching it off changes the
            // flag but leaves existing font sizes as they are.
            if (KDGlobal.AutoFitText)
            {
                var data = CreateUndo("Auto Size", UndoRedoAction.PropertyChanged);
                // The usual change handlers are detached for the duration of the fit. Changes then
                // reach only the lambda below, which records each key's old value in the single
                // "Auto Size" undo entry.
                doc.PropertyChanged -= propChangeHandler;
                doc.AfterPropertyChanged -= afterPropChangeHandler;
                System.EventHandler<ObjectPropertyChangedEventArgs> eventhandler =
                        (sender1, e1) =>
                        {
                            data.AddProperty(sender1, e1.PropertyName, e1.OldValue);
                        };
                doc.PropertyChanged += eventhandler;
                // The Graphics comes from the current design canvas and is passed to
                // KeyboardManager.AutoFitFontSize. It is disposed only after RefreshDesign has
                // run.
                Graphics g = GetCurrentPane().CreateGraphics();
                KeyboardManager.AutoFitFontSize(g, doc);
                RefreshDesign();
                g.Dispose();

                doc.PropertyChanged -= eventhandler;
                doc.PropertyChanged += propChangeHandler;
                doc.AfterPropertyChanged += afterPropChangeHandler;

                RefreshToolbar();
            }
        }

        /// <summary>
        /// Border style has changed in tool bar notify current key 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolBorderStyle_ItemClicked(object sender, EnumDropDownClickEventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                // The drop-down reports its choice as an untyped value plus a display name. The
                // value is cast to the key's enum, and the display name becomes the button text.
                _toolSelectedKey.BorderStyle = (KeyBorderStyle)e.Value;
                toolBorderStyle.Text = e.DisplayName;
            }
        }
        /// <summary>
        /// Back image layout changed in tool bar notify the current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolAppearanceBackImageLayout_ItemClicked(object sender, EnumDropDownClickEventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                _toolSelectedKey.BackgroundImageLayout = (KeyBackImageLayout)e.Value;
                toolAppearanceBackImageLayout.Text = e.DisplayName;
            }
        }
        /// <summary>
        /// Gradient type changed then notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolAppearanceFillGradientStyle_ItemClicked(object sender, EnumDropDownClickEventArgs e)
        {
            // Unlike the other enum drop-downs, this one checks the reported enum type before
            // casting. A value of any other type leaves the key and the button text unchanged.
            if (_toolSelectedKey != null && e.Type == typeof(KeyGradientStyle))
            {
                _toolSelectedKey.GradientStyle = (KeyGradientStyle)e.Value;
                toolAppearanceFillGradientStyle.Text = e.DisplayName;
            }
        }
        /// <summary>
        /// Border padding changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolBorderPadding_ValueChanged(object sender, ValueChangedEventArgs e)
        {
            // A single toolbar value sets the padding on every side of the selected key.
            if (_toolSelectedKey != null)
                _toolSelectedKey.Padding.All = e.Value;

        }
        /// <summary>
        /// Font size changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolFormatTextFontSize_ValueChanged(object sender, ValueChangedEventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                // The entered size is clamped before it is applied. For example, with
                // MaxLimitValue at 72 an entry of 100 becomes 72. Zero or a negative entry falls
                // back to the key's current size, truncated to an int, so a 10.5 font stays at 10.
                int intValue = e.Value;
                if (intValue > KDGlobal.MaxLimitValue)
                {
                    intValue = KDGlobal.MaxLimitValue;
                }
                if (intValue < 1)
                {
                    intValue = (int)_toolSelectedKey.Font.Size;
                }
                ApplyFontToSelectedKey(intValue);
            }
        }
        /// <summary>
        /// Font name changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolFormatTextFontFace_FontNameChanged(object sender, FontChangedEventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                // The comparison ignores case, so choosing "arial" when the key already uses
                // "Arial" does not reapply the font.
                if (!_toolSelectedKey.Font.Name.Equals(e.FontName, StringComparison.CurrentCultureIgnoreCase))
                {
                    ApplyFontToSelectedKey(e.FontName);
                }
            }
        }
        /// <summary>
        /// Corner radius changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolBorderCornerRadius_ValueChanged(object sender, ValueChangedEventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                // The assignment is skipped when the radius is unchanged.
                if (_toolSelectedKey.CornerRadius == e.Value) return;

                _toolSelectedKey.CornerRadius = e.Value;
            }
        }
        /// <summary>
        /// Border width changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolBorderWidth_ValueChanged(object sender, ValueChangedEventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                // The assignment is skipped when the width already matches.
                if (_toolSelectedKey.BorderWidth == e.Value)
                {
                    return;
                }
                _toolSelectedKey.BorderWidth = e.Value;
            }
        }
        /// <summary>
        /// Bold changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolFormatTextBold_Click(object sender, EventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                // All four style toggles are passed together, so the key's font style matches the
                // combined state of the bold, italic, underline and strike-out buttons.
                ApplyFontToSelectedKey(toolFormatTextBold.Checked, toolFormatTextItalic.Checked, toolFormatTextUnderline.Checked, toolFormatTextStrikeOut.Checked);
            }
        }
        /// <summary>
        /// Text align changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolFormatTextAlignSelector_AlignmentChanged(object sender, AlignmentEventArgs e)
        {
            if (_toolSelectedKey != null)
                _toolSelectedKey.TextAlignment = e.Alignment;
        }
        /// <summary>
        /// Edit menu dropdown opens then update the availbilty of toolstrip items and menu items in edit menu
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolEdit_DropDownOpening(object sender, EventArgs e)
        {
            try
            {
                // The sender must be a ToolStripMenuItem. toolViewToolbars_DropDownOpening passes
                // its own sender through to this handler.
                var item = (ToolStripMenuItem)sender;
                foreach (ToolStripItem tm in item.DropDownItems)
                {
                    // Only items whose exact type is ToolStripMenuItem are touched. Separators and
                    // other item types keep their state. Each matching item and its direct sub
                    // items are enabled only while a keyboard tab page is open.
                    if (tm.GetType() == typeof(ToolStripMenuItem))
                    {
                        foreach (ToolStripItem theSubItems in ((ToolStripMenuItem)tm).DropDownItems) theSubItems.Enabled = (tabKeyboard.CurrentPage != null);
                        tm.Enabled = (tabKeyboard.CurrentPage != null);
                    }
                }
                // After the blanket enable step, cut, copy, paste, undo and redo get their own
                // availability from the clipboard and undo state.
                CheckCutCopyPaste();
                UpdateUndoRedo();
            }
            catch (NullReferenceException)
            {
            }
        }
        /// <summary>
        /// Cut selected key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolEditCut_Click(object sender, EventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                // A cut is only recorded as EditData with the selected key as source.
                // AddUpdateEditData stores it, and the key is acted on later by the paste
                // handlers.
                var data = new EditData(EditOption.CUT)
                {
                    SourceKey = _toolSelectedKey
                };
                AddUpdateEditData(data);

                CheckCutCopyPaste();
            }
        }
        /// <summary>
        /// Copy selected key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolEditCopy_Click(object sender, EventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                // Stored the same way as a cut, but with the COPY action, which the paste handlers
                // can tell apart.
                var data = new EditData(EditOption.COPY)
                {
                    SourceKey = _toolSelectedKey
                };
                AddUpdateEditData(data);
                CheckCutCopyPaste();
            }
        }

        /// <summary>
        /// Paste selected key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolEditPaste_Click(object sender, EventArgs e)
        {
            if (_toolSelectedKey != null && HasEditData())
            {
                // The stored edit data is looked up for the current keyboard. The selected key
                // becomes the destination, and the context menu's paste handler performs the
                // paste.
                var data = copyPasteData[GetCurrentKeyboard()];
                data.DestKey = _toolSelectedKey;
                contextMenuEditPaste_Click(this, EventArgs.Empty);
            }
            // The cut, copy and paste states are rechecked even when nothing was pasted.
            CheckCutCopyPaste();
        }
        /// <summary>
        /// Paste special for selected key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolEditPasteSpecial_Click(object sender, EventArgs e)
        {
            if (_toolSelectedKey != null && HasEditData())
            {
                // Same hand-off as Paste, but it goes to the paste-special handler, which decides
                // what is carried over.
                var data = copyPasteData[GetCurrentKeyboard()];
                data.DestKey = _toolSelectedKey;
                contextMenuEditPasteSpecial_Click(this, EventArgs.Empty);
            }
            CheckCutCopyPaste();
        }
        /// <summary>
        /// Gradient colour changed notify the current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolAppearanceGradientColorSelector_ColorChanged(object sender, ColorEventArgs e)
        {
            if (_toolSelectedKey != null)
                _toolSelectedKey.GradientColour = e.Color;

        }
        /// <summary>
        /// Colour changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolAppearanceColorSelector_ColorChanged(object sender, ColorEventArgs e)
        {
            if (_toolSelectedKey != null)
                _toolSelectedKey.Colour = e.Color;

        }
        /// <summary>
        /// Border colour changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolBorderColorSelector_ColorChanged(object sender, ColorEventArgs e)
        {
            if (_toolSelectedKey != null)
                _toolSelectedKey.BorderColor = e.Color;

        }
        /// <summary>
        /// Text colour changed notify current key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolFormatTextColorSelector_ColorChanged(object sender, ColorEventArgs e)
        {
            if (_toolSelectedKey != null)
                _toolSelectedKey.TextColour = e.Color;

        }

        /// <summary>
        /// Raises the selected key's font by one point and keeps its face and style. Because a Font
        /// cannot be changed in place, a new Font is assigned. For example, 12 becomes 13.
        /// </summary>
        private void toolFormatTextFontSizePlus_Click(object sender, EventArgs e)
        {
            if (_toolSelectedKey != null && _toolSelectedKey.Font.Size < Single.MaxValue)
            {
                _toolSelectedKey.Font = new Font(_toolSelectedKey.Font.Name, _toolSelectedKey.Font.Size + 1f, _toolSelectedKey.Font.Style);
            }
        }

        /// <summary>
        /// Lowers the font by one point only while it is above 1. For example, 2 becomes 1 and
        /// further clicks then do nothing, while 1.5 still steps down to 0.5.
        /// </summary>
        private void toolFormatTextFontSizeMinus_Click(object sender, EventArgs e)
        {
            if (_toolSelectedKey != null && _toolSelectedKey.Font.Size > 1f)
            {
                _toolSelectedKey.Font = new Font(_toolSelectedKey.Font.Name, _toolSelectedKey.Font.Size - 1f, _toolSelectedKey.Font.Style);
            }
        }

        /// <summary>
        /// Load languages into sub menu
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolTools_DropDownOpening(object sender, EventArgs e)
        {
            // The language list is built lazily on the first opening only. Later openings reuse
            // the same items and their Tag translations.
            if (toolToolsLanguages.DropDownItems.Count < 1)
            {
                var result = LanguageManager.GetTranslations();
                if (result.Success)
                {
                    var translations = result.ReturnObject;
                    foreach (LanguageTranslation translation in translations)
                    {
                        // Each item carries its LanguageTranslation in Tag and shares
                        // toolLanguage_Click, which reads the Tag to switch language.
                        var item = new ToolStripMenuItem(translation.LangaugeName, null, toolLanguage_Click)
                        {
                            Tag = translation
                        };
                        toolToolsLanguages.DropDownItems.Add(item);
                    }
                }
            }
            // This pass only sets checks on items matching the current language and never clears
            // them. Stale checks are cleared in toolLanguage_Click.
            foreach (var item in toolToolsLanguages.DropDownItems)
            {
                var i = (ToolStripMenuItem)(item);
                var translation = (LanguageTranslation)i.Tag;
                if (LanguageManager.CurrentLanguage != null)
                    if (LanguageManager.CurrentLanguage.Equals(translation))
                    {
                        i.Checked = true;
                    }
            }


        }
        /// <summary>
        /// Language changed
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolLanguage_Click(object sender, EventArgs e)
        {
            var toolItem = (ToolStripMenuItem)sender;

            LanguageTranslation translation;

            if (toolItem.Tag != null)
            {
                translation = (LanguageTranslation)toolItem.Tag;

                // A translation is loaded on first use. It becomes current only if loading left it
                // marked Loaded, so after a failed load the previous language stays active.
                if (!translation.Loaded)
                {
                    LanguageManager.LoadLanguageTranslation(translation);
                }
                if (translation.Loaded)
                {
                    LanguageManager.CurrentLanguage = translation;
                }
            }

            // Every check is cleared and then set again from the current language, so exactly the
            // active translation's item ends up checked, or none if there is no current language.
            foreach (var item in toolToolsLanguages.DropDownItems)
            {
                var i = (ToolStripMenuItem)(item);
                i.Checked = false;
                translation = (LanguageTranslation)i.Tag;
                if (LanguageManager.CurrentLanguage != null)
                    if (LanguageManager.CurrentLanguage.Equals(translation))
                    {
                        i.Checked = true;
                    }
            }

        }
        /// <summary>
        /// Edit menu item opening then update availability of context menu sub items
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void contextMenuEdit_Opening(object sender, System.ComponentModel.CancelEventArgs e)
        {
            // The menu is cancelled when no canvas is open, when no key is under the mouse, or
            // when that key is not selected. It therefore only opens over part of the current
            // selection.
            KeyboardDesignCanvas doc = GetCurrentPane();
            if (doc == null)
            {
                e.Cancel = true;
                return;
            }

            // Item texts are translated on every opening, so a language switch shows up the next
            // time the menu opens.
            contextMenuEditAssignOperation.Text = LanguageManager.GetScreenText("EDIT");
            contextMenuEditCut.Text = LanguageManager.GetScreenText("CUT");
            contextMenuEditCopy.Text = LanguageManager.GetScreenText("COPY");
            contextMenuEditPaste.Text = LanguageManager.GetScreenText("PASTE");
            contextMenuEditPasteSpecial.Text = LanguageManager.GetScreenText("PASTE SPECIAL");
            contextMenuEditClearStyle.Text = LanguageManager.GetScreenText("CLEAR STYLE");
            contextMenuEditGroupKeys.Text = LanguageManager.GetScreenText("GROUP KEYS");
            contextMenuEditUnGroupKey.Text = LanguageManager.GetScreenText("UNGROUP KEY");
            contextMenuEditUnAssign.Text = LanguageManager.GetScreenText("UN-ASSIGN");
            contextMenuEditUnAssignOperation.Text = LanguageManager.GetScreenText("UN-ASSIGN");
            contextMenuEditDelete.Text = LanguageManager.GetScreenText("DELETE SUB MENU");
            contextMenuEditMenuOperation.Text = LanguageManager.GetScreenText("MENU (304)");

            // The mouse position is converted from screen to canvas coordinates before the key
            // under it is looked up.
            var key = doc.GetKeyUnderPoint(doc.PointToClient(Control.MousePosition));

            if (key == null)
            {
                e.Cancel = true;
                return;
            }
            if (!key.Selected)
            {
                e.Cancel = true;
                return;
            }
            contextMenuEditCut.Enabled = key.Enabled;

            var menuCount = 0;
            // Both flags start as true and are narrowed below. A key with no Operation skips the
            // whole check and leaves both flags true.
            bool bAllArtworkKeys = true;
            bool bAllSubMenus = true;

            if (key.Operation != null)
            {
                if (key.ParentKeyboard.SelectedKeys.Count > 1)
                {
                    // Over a multi-key selection, a key with no operation clears both flags and
                    // stops the scan. A disabled key clears only the artwork flag and stops. A key
                    // whose operation is not SwitchMenu clears only the sub-menu flag and
                    // continues. Each SwitchMenu key adds to menuCount. For example, two enabled
                    // SwitchMenu keys plus one other enabled key give artwork true, sub-menus
                    // false and menuCount 2.
                    foreach (var selectedKey in key.ParentKeyboard.SelectedKeys)
                    {
                        if (selectedKey.Operation == null)
                        {
                            bAllArtworkKeys = false;
                            bAllSubMenus = false;
                            break;
                        }
                        if (!selectedKey.Enabled)
                        {
                            bAllArtworkKeys = false;
                            break;
                        }
                        if (selectedKey.Operation.OperationID != OperationFormat.SwitchMenu)
                        {
                            bAllSubMenus = false;
                            continue;
                        }
                        menuCount++;

                    }
                }
                else
                {
                    // Here Operation is already known to be non-null, so only a disabled key
                    // clears both flags. menuCount is never counted for a single key and stays 0.
                    if (key.Operation == null || !key.Enabled)
                    {
                        bAllArtworkKeys = false;
                        bAllSubMenus = false;
                    }
                    else if (key.Operation.OperationID != OperationFormat.SwitchMenu)
                    {
                        bAllSubMenus = false;
                    }
                }
            }
            var keyBoard = GetCurrentIKeyboard();


            // For NONE and PAGED keyboards, Un-Assign Operation is always shown but enabled only
            // when every selected key passed the artwork check. Delete and Un-Assign stay off.
            // Keyboard types other than these and MENU leave these items unchanged.
            if (keyBoard.KeyboardType == KDKeyboardType.NONE || keyBoard.KeyboardType == KDKeyboardType.PAGED)
            {
                if (bAllArtworkKeys)
                {
                    contextMenuEditUnAssignOperation.Enabled = true;
                    contextMenuEditUnAssignOperation.Visible = true;
                    contextMenuEditDelete.Enabled = false;
                    contextMenuEditUnAssign.Visible = false;
                    contextMenuEditUnAssign.Enabled = false;
                }
                else
                {
                    contextMenuEditUnAssignOperation.Enabled = false;
                    contextMenuEditUnAssignOperation.Visible = true;
                    contextMenuEditDelete.Enabled = false;
                    contextMenuEditUnAssign.Visible = false;
                    contextMenuEditUnAssign.Enabled = false;
                }
            }
            else if (keyBoard.KeyboardType == KDKeyboardType.MENU)
            {
                // For MENU keyboards, mixed selections that include sub menus and selections made
                // only of sub menus both offer Un-Assign instead of Un-Assign Operation.
                // Artwork-only selections offer Un-Assign Operation. Anything else shows Un-Assign
                // disabled.
                if (bAllArtworkKeys && !bAllSubMenus && menuCount > 0)
                {
                    contextMenuEditUnAssignOperation.Enabled = false;
                    contextMenuEditUnAssignOperation.Visible = false;
                    contextMenuEditDelete.Enabled = true;
                    contextMenuEditUnAssign.Visible = true;
                    contextMenuEditUnAssign.Enabled = true;
                }
                else if (bAllArtworkKeys && bAllSubMenus)
                {
                    contextMenuEditUnAssignOperation.Enabled = false;
                    contextMenuEditUnAssignOperation.Visible = false;
                    contextMenuEditDelete.Enabled = true;
                    contextMenuEditUnAssign.Visible = true;
                    contextMenuEditUnAssign.Enabled = true;
                }
                else if (bAllArtworkKeys && !bAllSubMenus)
                {
                    contextMenuEditUnAssignOperation.Visible = true;
                    contextMenuEditUnAssignOperation.Enabled = true;
                    contextMenuEditDelete.Enabled = false;
                    contextMenuEditUnAssign.Visible = false;
                    contextMenuEditUnAssign.Enabled = false;
                }
                else
                {
                    contextMenuEditUnAssignOperation.Enabled = false;
                    contextMenuEditUnAssignOperation.Visible = false;
                    contextMenuEditDelete.Enabled = false;
                    contextMenuEditUnAssign.Visible = true;
                    contextMenuEditUnAssign.Enabled = false;

                }

                if (bAllSubMenus)
                {
                    contextMenuEditDelete.Enabled = true;
                }
                else
                {
                    contextMenuEditDelete.Enabled = false;
                }

            }

            contextMenuEditPaste.Enabled = false;
            contextMenuEditPasteSpecial.Enabled = false;

            // When no edit data is stored, a TEMP record with no source key is used. It records
            // the clicked key and is stored below, so paste stays disabled until a cut or copy
            // provides a source.
            var data = (HasEditData()) ? copyPasteData[GetCurrentKeyboard()] : new EditData(EditOption.TEMP);
            data.CurrentKey = key;

            // Paste is offered only for CUT, COPY or TEMP data that has a source key.
            if (data.Action == EditOption.CUT || data.Action == EditOption.COPY || data.Action == EditOption.TEMP)
            {
                if (data.SourceKey != null)
                {
                    contextMenuEditPaste.Enabled = true;
                    contextMenuEditPasteSpecial.Enabled = true;
                    data.DestKey = key;
                }
            }
            // The updated data, including CurrentKey and possibly DestKey, is saved back so the
            // paste handlers see the key that was right-clicked.
            AddUpdateEditData(data);

            // Ungroup is always disabled from this menu. Group is offered only when
            // CanSelectionBeGrouped approves the clicked key's selection.
            contextMenuEditGroupKeys.Enabled = false;
            contextMenuEditUnGroupKey.Enabled = false;
            contextMenuEditGroupKeys.Enabled = CanSelectionBeGrouped(data.CurrentKey);
        }
        /// <summary>
        /// Group Keys menu item click creates an undo and then grouped the keys
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void contextMenuEditGroupKeys_Click(object sender, EventArgs e)
        {
            // Each refusal beeps and returns before any undo entry is created.
            if (!CanSelectionBeGrouped(_toolSelectedKey))
            {
                SystemSounds.Beep.Play();
                return;
            }

            var doc = GetCurrentKeyboard();
            if (doc == null)
            {
                SystemSounds.Beep.Play();
                return;
            }

            KeyboardKey rootKey = null;
            // The first selected key acts as the group root. Its Contains list is recorded before
            // grouping, so undo can restore the membership it had.
            if (doc.SelectedKeys.Count > 0) rootKey = doc.GetSelectedKeyAt(0);

            var data = CreateUndo("Group", UndoRedoAction.PropertyChanged);
            if (rootKey != null)
            {
                data.AddProperty(rootKey, "Contains", rootKey.Contains);
            }
            System.EventHandler < ObjectPropertyChangedEventArgs > eventhandler =
                        (sender1, e1) =>
                        {
                            data.AddProperty(sender1, e1.PropertyName, e1.OldValue);
                        };
            // The usual change handlers are swapped for the lambda while GroupKeys runs, so every
            // change it makes joins the single "Group" undo entry.
            doc.PropertyChanged -= propChangeHandler;
            doc.AfterPropertyChanged -= afterPropChangeHandler;
            doc.PropertyChanged += eventhandler;
            try
            {
                GroupKeys();
            }
            catch (KDException ex)
            {
                KDLogger.WriteEntry(LanguageManager.GetScreenText(ex.Message));
                KDLogger.ShowMessageBox(LanguageManager.GetScreenText(ex.Message), string.Empty);
                buttonUndo_Click(this, EventArgs.Empty);
                RemoveLastRedo();
            }
            // Reached after success or after a KDException. Any other exception skips this, so the
            // usual handlers would stay detached.
            doc.PropertyChanged += propChangeHandler;
            doc.AfterPropertyChanged += afterPropChangeHandler;
            doc.PropertyChanged -= eventhandler;
        }
        /// <summary>
        /// Current keyboard changed from the menu keyboard design tree view 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void treeMenu_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // Only tree nodes tagged with a KeyboardDocument switch the design, and only while the
            // current keyboard is a MENU or PAGED keyboard that holds such sub documents.
            if (e.Node != null && e.Node.Tag is KeyboardDocument)
            {
                var parent = GetCurrentIKeyboard();
                if (parent != null)
                {

                    if (parent.KeyboardType == KDKeyboardType.MENU || parent.KeyboardType == KDKeyboardType.PAGED)
                    {
                        SetCurrentDesign(parent, (KeyboardDocument)e.Node.Tag);
                    }
                }
            }
        }
        /// <summary>
        /// Ungroup a key
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void contextMenuEditUnGroupKey_Click(object sender, EventArgs e)
        {
            var doc = GetCurrentKeyboard();
            if (doc == null)
            {
                SystemSounds.Beep.Play();
                return;
            }
            // Ungrouping needs grouping to be allowed on this document, exactly one selected key,
            // and that key to contain at least one other key. Each failed check beeps; a null key
            // returns without a beep.
            if (!doc.GroupingAllowed)
            {
                SystemSounds.Beep.Play();
                return;
            }
            if (doc.SelectedKeys.Count != 1)
            {
                SystemSounds.Beep.Play();
                return;
            }
            var parentKey = doc.GetSelectedKeyAt(0);
            if (parentKey == null) return;
            if (parentKey.Contains.Count < 1)
            {
                SystemSounds.Beep.Play();
                return;
            }

            var data = CreateUndo("UnGroup", UndoRedoAction.PropertyChanged);
            // The old Contains list is recorded first so undo can restore the grouping. Later
            // changes on the key's parent keyboard are caught by the lambda into the same entry.
            data.AddProperty(parentKey, "Contains", parentKey.Contains);
            doc.PropertyChanged -= propChangeHandler;
            doc.AfterPropertyChanged -= afterPropChangeHandler;
            EventHandler<ObjectPropertyChangedEventArgs> eventhandler =
                        (sender1, e1) =>
                        {
                            data.AddProperty(sender1, e1.PropertyName, e1.OldValue);
                        };
            parentKey.ParentKeyboard.PropertyChanged += eventhandler;

            for (var i = 0; i < parentKey.Contains.Count; i++)
            {
                // Each contained key is found again by name in the document. Names that no longer
                // resolve are skipped. Found keys are unhidden, reset to default data and
                // repainted.
                var k = doc[parentKey.Contains[i].Name];
                if (k != null)
                {
                    k.Hidden = false;
                    k.LoadDefaultData();
                    k.Invalidate();
                }
            }
            // The list is cleared only after all members have been restored, because the loop
            // above reads from it.
            parentKey.Contains.Clear();
            parentKey.Invalidate();
            parentKey.ParentKeyboard.PropertyChanged -= eventhandler;
            doc.PropertyChanged += propChangeHandler;
            doc.AfterPropertyChanged += afterPropChangeHandler;

            // The design and the toolbar are refreshed with the former group key, so the toolbar
            // shows that key's values.
            RefreshDesign();
            RefreshToolbar(parentKey);
        }

        /// <summary>
        /// Load image from file
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolAppearanceBackgroundImage_Click(object sender, EventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                // The filter pairs a translated label with the five accepted extensions. The key's
                // background image is set only when the file dialog returns success.
                var result = Utils.GetFileName(LanguageManager.GetScreenText("SUPPORTED IMAGES") + " (*.bmp,*.png,*.gif,*.wmf,*.jpg)|*.bmp;*.png;*.gif;*.wmf;*.jpg||");
                if (result.Success)
                {
                    _toolSelectedKey.BackgroundImage = result.ReturnObject;
                }
            }

        }

        /// <summary>
        /// Notify zoom view
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void toolZoomCombo_ZoomChanged(object sender, ZoomChangedEventArgs e)
        {
            // Exact zoom applies the given value. The fit actions reuse the menu handlers or
            // AutoFitDesign. Any other action is ignored.
            switch (e.Action)
            {
                case ZoomAction.EXACT:
                    ZoomView(e.ZoomValue);
                    break;
                case ZoomAction.FITWIDTH:
                    toolViewZoomFitWidth_Click(this, EventArgs.Empty);
                    break;
                case ZoomAction.FITHEIGHT:
                    toolViewZoomFitHeight_Click(this, EventArgs.Empty);
                    break;
                case ZoomAction.FITPAGE:
                    AutoFitDesign();
                    break;

            }
        }
        /// <summary>
        /// Add an art work key with next aviable name
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void addKeyToolStripMenuItem_Click(object sender, EventArgs e)
        {
            var current = GetCurrentKeyboard();
            if (current != null)
            {
                // Adds a single key to the current keyboard, marks the keyboard dirty, and
                // refreshes the tab title. When no keyboard is open, nothing happens.
                AddKeys(current,1);
                current.Dirty = true;
                tabKeyboard.CurrentPage.UpdateTitle();
            }
        }


    }
}
