/*
 * Saves, closes and refreshes keyboard designs in the main designer form, and keeps toolbars,
 * undo/redo buttons and the docked menu tree and assignment windows in step with the active
 * design. Saving stops at the first failed check: validation, then incomplete key operations, then
 * the file choice for new designs. After those checks it writes the design and its menu tree,
 * clears undo history and raises DesignSaved. Toolbar refreshes go through
 * RefreshToolbarOnUiThread to PrivateRefreshToolbar on the UI thread. There, CheckToolbars enables
 * strips from the page count and the key stored in _toolSelectedKey, and FillToolbar copies that
 * key's formatting into the controls. Undo history is held per design in UndoRedoManager instances
 * looked up by the string GetCurrentUndoRedoID builds from the current tab, so CreateUndo,
 * ClearUndo and UpdateUndoRedo act on whichever tab is current when they run.
 */
using KeyboardDesigner.BL;

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.DockWindows;
using KeyboardDesigner.UI.Forms;
using KeyboardDesigner.UI.KeyboardUI;
using KeyboardDesigner.UI.Renderer;
using WeifenLuo.WinFormsUI.Docking;

namespace KeyboardDesigner
{
    /// <summary>
    /// Main form that contains Toolbars, Tabs and Panels for keyboard designs
    /// </summary>
    public partial class FormKeyboardDesigner : DockContent
    {
        /// <summary>
        /// Saves in stages and returns at the first failure. It runs ValidateForSave first, then
        /// requires every key operation to be complete. For new designs it then gets a file name,
        /// and finally writes the design and the menu tree. Invalid references only warn and do not
        /// stop the save.
        /// </summary>
        private void SaveDesign(UI.KeyboardUI.IKeyboard keyboard)
        {
            if (keyboard == null) { return; }


            LoadResult<KeyboardDocument> result = keyboard.ValidateForSave();
            if (!result.Success)
            {
                // For a menu keyboard, a failed validation can return the offending page, and
                // switching to it shows the user where the error is before the message is raised.
                if (keyboard.KeyboardType == KDKeyboardType.MENU && result.ReturnObject != null) // change current design
                {
                    SetCurrentDesign(keyboard, result.ReturnObject);
                }
                KDLogger.RaiseError(result.Message, string.Empty);
                return;
            }

            // validReferences is AND-ed over every key that has an operation, so a single key with
            // invalid references makes it false for the whole keyboard.
            bool validReferences = true;
            foreach (KeyboardDocument doc in keyboard.Designs)
            {
                foreach (KeyboardKey key in doc)
                {
                    if (key.Operation != null)
                    {
                        validReferences = validReferences && key.Operation.AreReferencesValid;
                        // The first incomplete operation found aborts the save. Menu keyboards
                        // switch to the page holding that key, and AnimateKey draws attention to
                        // it; later keys are not checked.
                        if (!key.Operation.IsComplete)
                        {
                            KDLogger.ShowMessageBox(KDGlobal.GetKDMessage(KDMessageType.OPERATION_PARTIAL_STATE), string.Empty, KDMessageBoxButtons.OKONLY, KDMessageBoxIcon.INFORMATION, KDMessageBoxResult.OK);
                            if (keyboard.KeyboardType == KDKeyboardType.MENU) // change current design
                            {
                                SetCurrentDesign(keyboard, doc);
                            }
                            AnimateKey(key);
                            return;
                        }
                        
                    }
                }
            }

            // Invalid references only produce an informational message; execution continues to the
            // save.
            if (!validReferences)
            {
                KDLogger.ShowMessageBox(KDGlobal.GetKDMessage(KDMessageType.InvalidReferences), string.Empty, KDMessageBoxButtons.OKONLY, KDMessageBoxIcon.INFORMATION, KDMessageBoxResult.OK);
            }

            // Only new designs get a file dialog; a design saved before reuses its existing
            // FileName.
            if (keyboard.IsNew)
            {
                string FileName = string.Empty;
                SaveFileDialog saveDialog = new SaveFileDialog();
                // The filter's display text is localized, while the pattern stays *.kbd.
                saveDialog.Filter = string.Format("{0} (.kbd)|*.kbd||", LanguageManager.GetScreenText("DESIGN FILES"));
                saveDialog.InitialDirectory = Utils.GetPath(PathDir.DESIGNS);
                if (keyboard.KeyboardName.Length > 0)
                {
                    saveDialog.FileName = keyboard.KeyboardName;
                }
                saveDialog.Title = LanguageManager.GetScreenText("SAVE DESIGN");
                // FileOk fires before the dialog closes. Path.GetFullPath tests the chosen name,
                // and setting e.Cancel keeps the dialog open so the user can enter another name.
                saveDialog.FileOk += delegate(object sender, CancelEventArgs e)
                {
                    //Trap Errors
                    MethodInvoker method = delegate
                    {
                        Path.GetFullPath(saveDialog.FileName);
                    };
                    try
                    {
                        // DynamicInvoke wraps any exception thrown inside the delegate in
                        // TargetInvocationException, which is why the handler below inspects
                        // InnerException.
                        method.DynamicInvoke();
                    }
                    catch (TargetInvocationException ex)
                    {
                        string fileError;
                        KDMessageBoxIcon iconType = KDMessageBoxIcon.INFORMATION;

                        // The inner exception type picks the localized message key. Any case other
                        // than a too long name or invalid characters is shown with the error icon
                        // instead of the information icon.
                        if (ex.InnerException is System.IO.PathTooLongException)
                        {
                            fileError = "FILENAME ENTERED IS TOO LONG";
                        }
                        else if (ex.InnerException is ArgumentException)
                        {
                            fileError = "FILENAME CONTAINS INVALID CHARS";
                        }
                        else
                        {
                            fileError = "FILE CREATION ERROR";
                            iconType = KDMessageBoxIcon.ERROR;
                        }

                        KDLogger.ShowMessageBox(LanguageManager.GetScreenText(fileError), string.Empty, KDMessageBoxButtons.OKONLY, iconType, KDMessageBoxResult.OK);
                        //Log the condition
                        KDLogger.WriteEntry(LanguageManager.GetScreenText(fileError));

                        e.Cancel = true;
                    }
                };

                // The dialog is disposed on both branches; cancelling returns with the design
                // unsaved and its FileName unchanged.
                if (saveDialog.ShowDialog(this) == DialogResult.OK)
                {
                    FileName = saveDialog.FileName;
                    saveDialog.Dispose();
                }
                else
                {
                    saveDialog.Dispose();
                    return;
                }
                // The comparison ignores case, so "Layout.KBD" is kept as is while "Layout"
                // becomes "Layout.kbd".
                if (!FileName.EndsWith(".kbd",StringComparison.OrdinalIgnoreCase))
                {
                    FileName += ".kbd";
                }
                keyboard.FileName = FileName;
                // An unnamed keyboard takes its name from the filtered file name. Replace is
                // case-sensitive and removes every ".kbd" occurrence, so "Main.kbd" gives "Main".
                if (keyboard.KeyboardName.Length < 1)
                {
                    keyboard.KeyboardName = Utils.FilterFileName(FileName).Replace(".kbd", string.Empty);
                }
            }
            // The wait cursor covers both the design write and the menu tree write.
            this.Cursor = Cursors.WaitCursor;
            keyboard.SaveKeyboard();
            //Save menu tree
            try {
                TreeViewSerializer tvs = new TreeViewSerializer();
                // The menu tree is written next to the design, to the design's FileName with
                // ".heirarchy" appended. Any failure here is swallowed, so the saved design is
                // not affected.
                tvs.SerializeTreeView(treeMenu.MenuTreeView, keyboard.FileName + ".heirarchy");
            }
            catch(Exception ex)
            {
                //ignore any exceptions while saving menu tree;
            }
            tabKeyboard.Invalidate(true);
            this.Cursor = Cursors.Default;

            // The history cleared is the current tab's, which disables Undo and Redo. Save stays
            // enabled only if the keyboard is a KeyboardMenu that is still dirty (see
            // UpdateUndoRedo).
            ClearUndo(GetCurrentUndoRedoID());
            // add new recent file item
            if (DesignSaved != null)
            {
                // Subscribers receive the final file name, with the .kbd extension already
                // appended for new designs.
                DesignSaved(this, new EventArgsFilename(keyboard.FileName));
            }
        }
        
        /// <summary>
        /// Closes one tab. The page is made current first so that GetCurrentUndoRedoID resolves to
        /// this design's undo manager. A dirty design needs confirmation; then the canvas, keyboard
        /// and page are disposed, and toolbars are reset when no page remains. Any
        /// NullReferenceException in the body is caught and ignored.
        /// </summary>
        internal void CloseDesign(KeyboardTabPage page)
        {
             try
                 {
            if (page == null) { return; }
            // This must precede GetCurrentUndoRedoID below, which reads tabKeyboard.CurrentPage.
            tabKeyboard.CurrentPage = page;
            UI.KeyboardUI.IKeyboard keyboard = GetKeyboardFromTabPage(page);
            if (keyboard == null) { return; }
            keyboard.MainForm = null;

            // The prompt defaults to No, and answering No leaves the design open.
            if (keyboard.Dirty && KDLogger.ShowMessageBox("ARE YOU SURE TO CLOSE DESIGN WITHOUT SAVING?",
                string.Empty, KDMessageBoxButtons.YESNO, KDMessageBoxIcon.QUESTION, KDMessageBoxResult.NO) == KDMessageBoxResult.NO)
            {
                return;
            }
            // Clearing the selected key stops later toolbar refreshes from reading a key that
            // belongs to the closing design.
            _toolSelectedKey = null;
            // Remove undo redo manager bound with this design
                
                
            KeyboardDesigner.BL.KDUtilities.UndoRedoManager.DeleteUndoRedoManager(GetCurrentUndoRedoID());
            
            UpdateUndoRedo();
                // The canvas is looked up while the page is still in the tab control, and is kept
                // so it can be disposed after RemovePage.
                KeyboardDesignCanvas kp= GetPaneFromPage(page);
            tabKeyboard.RemovePage(page);
                kp.Dispose();
                keyboard.Dispose();
                page.ForceClose = true;
                page.Close();
                page.Dispose();
                
            // The assignment window is told which keyboard was unloaded, after that keyboard has
            // been disposed.
            if (dockAssignment != null)
            {
                dockAssignment.DesignUnloaded(keyboard);
            }

            // With no pages left, the page-changed handler runs with a null page and the toolbars
            // are emptied, since no design remains to drive them.
            if (tabKeyboard.PageCount < 1) 
            {
                tabKeyboard_PageChanged(this, new KeyboardTabPageEventArgs(null));
                UpdateToolbarButtons(null);
                FillToolbar(null);
            }
            CheckToolbars();
            Utils.PerformMemoryCleanUp();
            }
             catch(NullReferenceException e)
             {
                 //try catch is quick fix
                 //to clear hang /crash when last key is deleted
                 //and then design closed
             }
        }

        /// <summary>
        /// Stores the key that later toolbar refreshes read; the parameterless overload refreshes
        /// using whatever key is already stored.
        /// </summary>
        private void RefreshToolbar(KeyboardKey key)
        {
            _toolSelectedKey = key;
            RefreshToolbarOnUiThread();
        }

        private void RefreshToolbar()
        {
            RefreshToolbarOnUiThread();
        }

        /// <summary>
        /// Runs PrivateRefreshToolbar on the UI thread. Off the UI thread it holds the
        /// newSyncLockObj monitor. If the handle exists it Invokes at once; otherwise it waits on
        /// the monitor and then Invokes. ObjectDisposedException from Invoke is ignored, so a form
        /// being torn down just skips the refresh.
        /// </summary>
        private void RefreshToolbarOnUiThread()
        {
            if(this.InvokeRequired)
            {
                bool lockWasTaken=false;
                // thisLock refers to the same object used by Monitor.Wait below, so Exit releases
                // the monitor Enter acquired.
                Object thisLock = newSyncLockObj;

                try
                {
                    // This Enter overload sets lockWasTaken only once the lock is held, so the
                    // finally block exits only a lock actually acquired.
                    Monitor.Enter(thisLock, ref lockWasTaken);

                    if(this.IsHandleCreated)
                    {
                        try
                        {
                            this.Invoke(new MethodInvoker(PrivateRefreshToolbar));
                        }
                        catch(ObjectDisposedException ex)
                        {}
                        return;
                    }

                    if(!IsHandleCreated)
                    {
                        // Monitor.Wait releases the lock while blocked and reacquires it before
                        // returning; this thread continues only after newSyncLockObj is pulsed.
                        Monitor.Wait(newSyncLockObj);
                    }

                    try
                    {
                        this.Invoke(new MethodInvoker(PrivateRefreshToolbar));
                    }
                    catch(ObjectDisposedException ex)
                    {}
                }
                finally
                {
                    if(lockWasTaken)
                    {
                        Monitor.Exit(thisLock);
                    }
                }
            }
            else
            {
                PrivateRefreshToolbar();
            }
        }

        /// <summary>
        /// The finally block updates the add/remove and cut/copy/paste buttons even when
        /// CheckToolbars or FillToolbar throws; the exception still propagates to the caller.
        /// </summary>
        private void PrivateRefreshToolbar()
        {
           
        try
            {
               
                CheckToolbars();

                // With no selected key the controls keep their last values, which CheckToolbars
                // has just disabled.
                if (_toolSelectedKey != null)
                {
                    FillToolbar(_toolSelectedKey);
                }

            }
            finally
            {
                UpdateAddRemoveButtons();
                CheckCutCopyPaste();
            }
        }

        /// <summary>
        /// Sets Enabled on every item of every strip registered in _toolBars; items already in the
        /// target state are not assigned again.
        /// </summary>
        private void EnableToolbar(bool enable)
        {
            foreach (KeyValuePair<string, CustomizableToolStrip> pair in _toolBars)
            {
                for (int i = 0; i < pair.Value.Items.Count; i++)
                {
                    if (pair.Value.Items[i].Enabled != enable)
                    {
                        pair.Value.Items[i].Enabled = enable;
                    }
                }
            }
        }

        /// <summary>
        /// Copies a key's font, colours, border and padding into the toolbar controls. A null key
        /// resets them to empty, zero or NONE. A key with no parent keyboard is ignored. Painting
        /// of panelStrips is suspended during the updates.
        /// </summary>
        private void FillToolbar(KeyboardKey key)
        {
            // Returning before SuspandPaint means there is no paint suspension to resume on this
            // path.
            if (key != null && key.ParentKeyboard == null) { return; }

            panelStrips.SuspandPaint();
            if (key != null)
            {
                
                // Font names come from the keyboard's capability when it declares custom fonts,
                // otherwise from Utils.GetFontNames.
                if (key.ParentKeyboard.Capability.CustomFonts)
                {
                    toolFormatTextFontFace.SetFonts(key.ParentKeyboard.Capability.GetCustomFonts());
                }
                else
                {
                    toolFormatTextFontFace.SetFonts(Utils.GetFontNames());
                }

                toolFormatTextFontFace.Text = key.Font.Name;

                // The float size goes through decimal and is clamped to int.MaxValue before the
                // cast; a decimal-to-int cast truncates, so 10.5 shows as 10.
                decimal decVal = (decimal)key.Font.Size;
                if (decVal > int.MaxValue)
                {
                    decVal = int.MaxValue;
                }

                toolFormatTextFontSize.Value = (int)decVal;
                
                toolFormatTextBold.Checked = key.Font.Bold;
                toolFormatTextItalic.Checked = key.Font.Italic;
                toolFormatTextUnderline.Checked = key.Font.Underline;
                toolFormatTextStrikeOut.Checked = key.Font.Strikeout;

                toolAppearanceFillColor.Image = Utils.GetColorImage(key.Colour);
                toolAppearanceFillGradientColor.Image = Utils.GetColorImage(key.GradientColour);
                // Enum values are shown through the localized screen text of their ToString names.
                toolAppearanceFillGradientStyle.Text = LanguageManager.GetScreenText(key.GradientStyle.ToString());
                toolAppearanceBackImageLayout.Text = LanguageManager.GetScreenText(key.BackgroundImageLayout.ToString());

                toolBorderStyle.Text = LanguageManager.GetScreenText(key.BorderStyle.ToString());
                toolBorderWidth.Value = key.BorderWidth;
                SetPaddingTextToToolBar(key.Padding);

                toolBorderCornerRadius.Value = key.CornerRadius;
                toolBorderColor.Image = Utils.GetColorImage(key.BorderColor);

                #region Edit
                LoadResult<ScaleOperation> result = ScaleOperation.LoadOperation();
                if (result.Success && key.Operation != null)
                {
                    ScaleOperation op = result.ReturnObject;
                    // key.Operation is dereferenced here only when the key has an operation.
                    op.OperationsSupported.FindOperation(key.Operation.OperationID);
                }

                #endregion
                bool isEqual = false;
                // Every selected key's Operation is compared here, when both keys have one.
                foreach (KeyboardKey k in key.ParentKeyboard.SelectedKeys)
                {
                    if ((k.Operation == null || key.Operation == null ? k.Operation != key.Operation : k.Operation.OperationID != key.Operation.OperationID) || !k.Enabled)
                    {
                        isEqual = true;
                        break;
                    }
                }

                // Cut is available only for an enabled key.
                toolEditCut.Enabled = key.Enabled;
            }
            else
            {
                // The colour button images and font list are not reset in this branch; only text,
                // numeric and check states are.
                toolFormatTextFontFace.Text = string.Empty;
                toolFormatTextFontSize.Value = 0;
                toolFormatTextBold.Checked = false;
                toolFormatTextItalic.Checked = false;
                toolFormatTextUnderline.Checked = false;
                toolFormatTextStrikeOut.Checked = false;
                
                toolAppearanceFillGradientStyle.Text = LanguageManager.GetScreenText(KeyGradientStyle.NONE.ToString());
                toolAppearanceBackImageLayout.Text = LanguageManager.GetScreenText(KeyBackImageLayout.NONE.ToString());

                toolBorderStyle.Text = LanguageManager.GetScreenText(KeyBorderStyle.NONE.ToString());
                toolBorderWidth.Value = 0;
                toolBorderPadding.Value = 0;
                toolBorderCornerRadius.Value = 0;
            }
            panelStrips.ResumePaint();
        }

        /// <summary>
        /// Gets undo redo id of the current design
        /// </summary>
        /// <returns>Undo redo id</returns>
        private string GetCurrentUndoRedoID()
        {
             // The id is the current KeyboardDocument's hash code formatted with
             // KDGlobal.FormatProvider, or the tab page's hash code when there is no document.
             // With no current page, or on a NullReferenceException, it is an empty string.
             try
                 {
            if (tabKeyboard.CurrentPage != null)                
            {
                KeyboardDocument keyboard = GetCurrentKeyboard();
                if (keyboard != null)
                {
                    return keyboard.GetHashCode().ToString(KDGlobal.FormatProvider);
                }
                else
                {
                    return tabKeyboard.CurrentPage.GetHashCode().ToString(KDGlobal.FormatProvider);
                }
            }
             }
         catch(NullReferenceException ex)
                 {}
         return string.Empty;
        }

        /// <summary>
        /// Records an undo step in the current design's manager, marks the document dirty and
        /// refreshes the tab title. A current page is required, since CurrentPage is dereferenced
        /// for the title.
        /// </summary>
        private UndoRedoData CreateUndo(string description, UndoRedoAction action)
        {
            UndoRedoManager manager = UndoRedoManager.GetUndoRedoManager(GetCurrentUndoRedoID());
            KeyboardDocument keyboard = GetCurrentKeyboard();
            if (keyboard != null) { keyboard.Dirty = true; }

            tabKeyboard.CurrentPage.UpdateTitle();
            return manager.AddUndo(description, action);
        }

        /// <summary>
        /// Peeks at the latest undo entry without removing it. Like CreateUndo, it also marks the
        /// document dirty and refreshes the title.
        /// </summary>
        private UndoRedoData GetLastUndo()
        {
            UndoRedoManager manager = UndoRedoManager.GetUndoRedoManager(GetCurrentUndoRedoID());
            KeyboardDocument keyboard = GetCurrentKeyboard();
            if (keyboard != null) { keyboard.Dirty = true; }

            tabKeyboard.CurrentPage.UpdateTitle();
            return manager.PreviewUndo();
        }

        /// <summary>
        /// Enables or disables undo/redo/save buttons as per current tab page status
        /// </summary>
        private void UpdateUndoRedo()
        {
            // Calls itself again through Invoke when reached off the UI thread, so the button
            // updates below always run on the UI thread.
            if (tabKeyboard.InvokeRequired)
            {
                tabKeyboard.Invoke(new MethodInvoker(UpdateUndoRedo));
                return;
            }
             try
                 {
            if (tabKeyboard.CurrentPage != null)
            {
                KeyboardDesigner.BL.KDUtilities.UndoRedoManager manager = UndoRedoManager.GetUndoRedoManager(GetCurrentUndoRedoID());
                KeyboardDesigner.UI.KeyboardUI.IKeyboard iKeyboard = GetCurrentIKeyboard();
                //In case of menu keyboard, let it be able to save page such as Auto fitting into Screen
                bool dirty = false;
                // The exact type is compared, so only a KeyboardMenu instance counts. Save is
                // enabled when undo history exists, or for such a menu when Dirty is set. A saved
                // normal design with cleared history therefore has Save disabled.
                if (iKeyboard.GetType() == typeof(KeyboardMenu))
                    dirty = ((KeyboardMenu)iKeyboard).Dirty;
                toolMainSave.Enabled = manager.IsUndoAvailable ? true : dirty;
                toolMainUndo.Enabled = manager.IsUndoAvailable;
                toolEditUndo.Enabled = manager.IsUndoAvailable;

                toolMainRedo.Enabled = manager.IsRedoAvailable;
                toolEditRedo.Enabled = manager.IsRedoAvailable;
            }
             }
         catch(NullReferenceException ex)
                 {}
        }

        /// <summary>
        /// Fits the current page, then, for menu and paged keyboards, copies the first design's
        /// zoom to every design so all pages share it. Designs must have at least one entry for
        /// those types.
        /// </summary>
        public void AutoFitAllDesign()
        {
            AutoFitDesign();
            UI.KeyboardUI.IKeyboard ikeyboard = GetCurrentIKeyboard();
            if (ikeyboard != null)
            {
                switch (ikeyboard.KeyboardType)
                {
                    case KDKeyboardType.MENU:
                    case KDKeyboardType.PAGED:
                        foreach (KeyboardDocument kd in ikeyboard.Designs)
                        {
                            kd.CurrentZoom = ikeyboard.Designs[0].CurrentZoom;
                        }
                        break;
                    default:
                        break;
                }
            }
        }

        /// <summary>
        /// Resize canvas to fit the keys in it
        /// </summary>
        public void AutoFitDesign()
        {
            // Reuses the zoom-fit button handler, passing a null sender.
            button_ZoomFit_Click(null, EventArgs.Empty);
        }
        /// <summary>
        /// Does designer form initialization
        /// </summary>
        private void DoInit()
        {
            toolBorderCornerRadius.MainForm = this;
            toolBorderWidth.MainForm = this;
            toolBorderPadding.MainForm = this;
            toolFormatTextFontSize.MainForm = this;

            propChangeHandler = new EventHandler<ObjectPropertyChangedEventArgs>(design_PropertyChanged);
            afterPropChangeHandler = new EventHandler<ObjectPropertyChangedEventArgs>(design_AfterPropertyChanged);

            // Every strip must be registered here before the custom ToolStripManager below is
            // built from this dictionary; these names are its keys.
            _toolBars.Add("STANDARD", toolMain);
            _toolBars.Add("FORMATTING", toolFormatting);
            _toolBars.Add("APPEAREANCE", toolAppearance);
            _toolBars.Add("BORDER", toolBorder);

            toolFormatting.AddItemName("font", "name");
            toolFormatting.AddItemName("font", "size");
            toolFormatting.AddItemName("font", "bold");
            toolFormatting.AddItemName("font", "italic");
            toolFormatting.AddItemName("font", "underline");
            toolFormatting.AddItemName("font", "strikeout");
            toolFormatting.AddItemName("font", "colour");
            toolFormatting.AddItemName("text", "alignment");

            toolBorder.AddItemName("border", "colour");
            toolBorder.AddItemName("border", "radius");
            toolBorder.AddItemName("border", "style");
            toolBorder.AddItemName("border", "thickness");
            // The padding entry registers four names against one group, unlike the single-name
            // entries above.
            toolBorder.AddItemName("padding", "left", "top", "right", "bottom");
            toolAppearance.AddItemName("appearance", "background_image");
            toolAppearance.AddItemName("appearance", "layout");
            toolAppearance.AddItemName("appearance", "colour1");
            toolAppearance.AddItemName("appearance", "colour2");
            toolAppearance.AddItemName("appearance", "gradient_style");

            // ToolStripManager.Renderer is process-wide and applies to every strip whose
            // RenderMode defers to the manager.
            KDToolStripRenderer renderer = KDToolStripRenderer.GetInstance();
            System.Windows.Forms.ToolStripManager.Renderer = renderer;

            // The bitmap is disposed as soon as SetupDragPreviewer returns, so that call must copy
            // whatever it needs from it.
            Bitmap dragImage = new Bitmap(10, 10);
            
            try
            {
                DragPreviewer.SetupDragPreviewer(dragImage);
            }
            finally
            {
                if (dragImage != null)
                {
                    dragImage.Dispose();
                }
            }

            _currentConfiguration.LoadSettings();
            if (_currentConfiguration != null)
            {
                // A manual start position lets the saved WindowPos take effect; maximizing
                // afterwards keeps those bounds as the restore size.
                this.StartPosition = FormStartPosition.Manual;
                this.Bounds = _currentConfiguration.WindowPos;


                if (_currentConfiguration.MaxWindow)
                {
                    this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
                }
            }

            // The project's own ToolStripManager, not the WinForms one, is built over _toolBars
            // and then laid out from the saved configuration.
            _toolStripManager = new KeyboardDesigner.UI.Controls.ToolStripManager(_toolBars);
            _currentConfiguration.LayoutToolBars(this._toolStripManager);

            // The menu text offers the opposite of the current KDGlobal.ShowKeyDecoration setting.
            this.toolViewShowKeyDecoration.Text = LanguageManager.GetScreenText((KDGlobal.ShowKeyDecoration ? "HIDE" : "SHOW") + " KEY DECORATIONS");
            LoadComboValues();

            // Applies CheckToolbars for the current page count; with no pages it disables all
            // strips and sets the zoom combo to 1.0.
            RefreshToolbar();
            
            if (toolBorderStyle.EnumType != typeof(KeyBorderStyle)) { toolBorderStyle.EnumType = typeof(KeyBorderStyle); }

            autoFitProperties = new List<string> { "Text", "BorderWidth", "Padding" };
                    
            // The handler is subscribed before the language is set, then called once directly so
            // screen texts are applied whether or not the event fired.
            LanguageManager.LanguageChanged += new System.EventHandler<LanguageChangedEventArgs>(LanguageManager_LanguageChanged);
            LanguageManager.SetLanguageStatic(_currentConfiguration.Language);
            LanguageManager_LanguageChanged(this, new LanguageChangedEventArgs(LanguageManager.CurrentLanguage));

            //add treeMenu
            treeMenu.AfterSelect += new System.EventHandler<System.Windows.Forms.TreeViewEventArgs>(treeMenu_AfterSelect);
            treeMenu.BeforeLabelEdit += new System.EventHandler<System.Windows.Forms.NodeLabelEditEventArgs>(treeMenu_BeforeLabelEdit);
                treeMenu.AfterLabelEdit += new System.EventHandler<System.Windows.Forms.NodeLabelEditEventArgs>(treeMenu_AfterLabelEdit);
                    treeMenu.KeyUp += new System.EventHandler<System.Windows.Forms.KeyEventArgs>(treeMenu_KeyUp);
                    treeMenu.Add += new EventHandler<EventArgs>(toolStripButtonAdd_Click);
                    treeMenu.Delete += new EventHandler<EventArgs>(toolStripButtonDelete_Click);
                    treeMenu.Edit += new EventHandler<EventArgs>(toolStripButtonEdit_Click);
                    treeMenu.ContextMenuStrip = contextMenuTree;
                treeMenu.Text = LanguageManager.GetScreenText("MENU SYSTEM");
                    // The tree must be shown first, because dockAssignment is placed inside the
                    // tree's pane below.
                    treeMenu.Show(tabKeyboard.DockPanel, DockState.DockLeft);

            //add dockAssignment
                dockAssignment.OperationCleared += new EventHandler(dockAssignment_OperationCleared);
                // Shares treeMenu's pane, docked under it with a 0.5 proportion.
                dockAssignment.Show(treeMenu.Pane, DockAlignment.Bottom, 0.5);
                dockAssignment.KeysDropped += new EventHandler<KeyDragEventArgs>(dockAssignment_KeysDropped);

                this.DockStateChanged += new EventHandler(FormKeyboardDesigner_DockStateChanged);

        }

        /// <summary>
        /// Keys dropped on the assignment window lose their operations in the current design; an
        /// empty drop does nothing.
        /// </summary>
        void dockAssignment_KeysDropped(object sender, KeyDragEventArgs e)
        {
            KeyboardDocument kb = GetCurrentKeyboard();
            if (e.SourceKeys.Count > 0)
            {
                UnAssignKeyOperation(kb, e.SourceKeys.Values);
            }
        }

        /// <summary>
        /// Clearing from the assignment window replaces the selected key's operation with
        /// OperationData(0).
        /// </summary>
        void dockAssignment_OperationCleared(object sender, EventArgs e)
        {
            if (_toolSelectedKey != null)
            {
                _toolSelectedKey.Operation = new OperationData(0);
            }
        }

        /// <summary>
        /// Used to track activated event
        /// Gave some problems when used directly(IsActivated)
        /// </summary>
        private void FormKeyboardDesigner_DockStateChanged(object sender, EventArgs e)
        {
                // Subscribes to ActiveDocumentChanged once, the first time DockPanel is non-null;
                // handlerAttached blocks repeat subscriptions as the dock state keeps changing.
                // Exceptions inside the delegate arrive wrapped in TargetInvocationException and
                // are ignored.
                try
            {
            MethodInvoker method = delegate
            {
                if (DockPanel != null && !handlerAttached)
                {
                    handlerAttached = true;
                    // treeMenu.IsActivated is not working in this context
                    DockPanel.ActiveDocumentChanged += new EventHandler(delegate(object param0, EventArgs param1)
                    {
                         if (DockPanel != null)
                        {
                            ActiveFormChanged(DockPanel.ActiveDocument);
                        }
                        
                    }
                        
                        );
                }
            };
                
                    method.DynamicInvoke();
            }
            catch(TargetInvocationException ex)
            {
            }
         
        }

        /// <summary>
        /// When another document becomes active, a floating menu tree is hidden unless the tree is
        /// activated and visible or under the mouse. When this form becomes active, a hidden tree
        /// is shown unless the current keyboard is NORMAL. Both cases then update toolbar buttons
        /// and visibility.
        /// </summary>
        private void ActiveFormChanged(IDockContent activeDoc)
        {
            if (activeDoc == null) { return; }

            if (!activeDoc.Equals(this))
            {
                //activeDoc is not For current ui 
                bool treeInUse = treeMenu.IsActivated && treeMenu.Visible;
                treeInUse = treeInUse || MouseInForm(treeMenu);
                if (treeInUse)
                {
                    return;
                }

                if (treeMenu.DockState == DockState.Float) { treeMenu.Hide(); }
            }
            else
            {
                bool showMenu = true;
                if (GetCurrentIKeyboard() != null)
                {
                    showMenu = GetCurrentIKeyboard().KeyboardType != KDKeyboardType.NORMAL;
                }

                if (treeMenu.DockState == DockState.Hidden)
                {
                    if (showMenu) { treeMenu.Show(); }
                }
            }

            this.UpdateToolbarButtons(GetCurrentKeyboard(), true);
            UpdateToolBarAndSeperatorsVisibility(_toolBars.Values);
            Invalidate();
        }

        /// <summary>
        /// Extends the form's screen rectangle upward by one caption height to include the title
        /// bar. With CaptionHeight 23, Y=100 and Height=300 become Y=77 and Height=323. A disposed
        /// form returns false.
        /// </summary>
        private static bool MouseInForm(DockContent frm)
        {
                try
            {
            if (frm == null) { return false; }

            Rectangle cbounds = frm.RectangleToScreen(frm.Bounds);
            cbounds.Offset(0, -SystemInformation.CaptionHeight);
            cbounds.Height += SystemInformation.CaptionHeight;
            return cbounds.Contains(Cursor.Position);
            }
                catch(ObjectDisposedException ex)
                {
                    //finish eating exception for Performace's sake and simplicity
                }

            return false;
        }

        /// <summary>
        /// Load combo items
        /// </summary>
        private void LoadComboValues()
        {
            // Preset choices for the font size combo; any other value has to be typed.
            int[] fontSizes = new int[] { 8, 9, 10, 12, 14, 18, 20, 24, 28, 32, 40, 50, 64, 72 };
            toolFormatTextFontSize.LoadComboItems(fontSizes);

            // Unit conversion is turned off for the font size combo, so its values are used as
            // entered.
            if (toolFormatTextFontSize.ConvertUnit)
                toolFormatTextFontSize.ConvertUnit = false;

            // An empty font size text is replaced by "0".
            if (toolFormatTextFontSize.Text.Length < 1)
            {
                toolFormatTextFontSize.Text = "0";
            }
            if (toolFormatTextFontSize.ToolTipText.Length < 1)
            {
                toolFormatTextFontSize.ToolTipText = string.Empty;
            }
            if (toolFormatTextFontSize.Value == null)
            {
                toolFormatTextFontSize.Value = null;
            }

            int[] borderWidths = new int[] { 1, 2, 3, 4, 5, 6, 7, 8, 9, 10 };
            toolBorderWidth.LoadComboItems(borderWidths);

            int[] cornerRadius = new int[] { 1, 2, 4, 8, 10, 12, 15, 20, 24, 28, 30 };
            toolBorderCornerRadius.LoadComboItems(cornerRadius);

            int[] padding = new int[] { 1, 2, 3, 4, 5, 6, 7, 8, 9, 10 };
            toolBorderPadding.LoadComboItems(padding);
        }

        /// <summary>
        /// Clears undo redo data
        /// </summary>
        /// <param name="name">Undo redo id</param>
        private void ClearUndo(string name)
        {
            // Clears the named manager and refreshes the buttons. UpdateUndoRedo reads the current
            // tab's manager, so the buttons reflect this clear only when name is the current id.
            UndoRedoManager manager = UndoRedoManager.GetUndoRedoManager(name);
            manager.Clear();
            UpdateUndoRedo();
        }

        private void LockPaneForEditing()
        {
            KeyboardDesignCanvas pane = GetCurrentPane();
        }

        /// <summary>
        /// Repaints the current canvas when one exists.
        /// </summary>
        private void ReleasePane()
        {
            if (GetCurrentPane() != null)
            {
                GetCurrentPane().Invalidate();
            }
        }

        /// <summary>
        /// Invalidates current pane
        /// </summary>
        private void RefreshDesign()
        {
            RefreshDesign(null);
        }

        /// <summary>
        /// Invalidates current pane
        /// </summary>
        /// <param name="key">If not null, only the key is invalidated</param>
        private void RefreshDesign(KeyboardKey key)
        {
            // Marshals to the UI thread. With no pages it returns before the undo and menu tree
            // updates. Otherwise it repaints either the whole pane or just the given key.
            if (tabKeyboard.InvokeRequired)
            {
                tabKeyboard.Invoke(new MethodInvoker(delegate { RefreshDesign(key); }));
                return;
            }
            if (tabKeyboard.PageCount < 1)
                return;
            if (tabKeyboard.CurrentPage != null)
            {
                if (key == null)
                {
                    GetCurrentPane().Invalidate();
                }
                else
                {
                    // The canvas finds the key by its Position formatted with
                    // KDGlobal.FormatProvider.
                    GetCurrentPane().RefreshKey(key.Position.ToString(KDGlobal.FormatProvider));
                }
            }
            UpdateUndoRedo();
            UpdateMenuTree();
        }

        /// <summary>
        /// Gets tabKeyboard pane of current tab page
        /// </summary>
        private KeyboardDesignCanvas GetCurrentPane()
        {
            if (tabKeyboard.CurrentPage != null)
            {
                return GetPaneFromPage(tabKeyboard.CurrentPage);
            }
            return null;
        }

        [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)]
        private static void PrivateUpdatePropertyGrid(DockPropertyGrid grid, object obj)
        {
            
                
            // A null object clears the grid, and a different object replaces the selection. The
            // same object only gets Refresh, so edited values show without reselecting.
            if (grid == null)
            {
                return;
            }
            if (obj == null)
            {
                grid.SelectedObject = null;
                return;
            }
            if (grid.SelectedObject == null)
            {
                grid.SelectedObject = obj;
                return;
            }
            if (!obj.Equals(grid.SelectedObject))
            {
                grid.SelectedObject = obj;
                return;
            }
            grid.Refresh();
                
            
        }

        /// <summary>
        /// Strips are enabled only when at least one page is open and a key is selected.
        /// EnableStandardButton then runs last with the page count. With one page and no selection,
        /// all strips are disabled and EnableStandardButton(true, 1) follows.
        /// </summary>
        private void CheckToolbars()
        {
            if (this.tabKeyboard.PageCount < 1)
            {
                EnableToolbar(false);
                SetZoomCombo(1.0F);
                EnableStandardButton(false, 0);
            }
            else
            {
                if (_toolSelectedKey == null)
                {
                    EnableToolbar(false);
                }
                else
                {
                    EnableToolbar(true);
                }

                EnableStandardButton(true, this.tabKeyboard.PageCount);
            }
        }
    }
}
