/*
 * Runs the designer window's commands: opening, creating and closing label designs, editing and
 * aligning fields, zoom, grid and touch mode, printing, and translating menus. ShowDesign and
 * CloseDesign are where the current design in the shared application data is attached to, or
 * detached from, the canvas, the two field lists, the property grids, the undo history and the
 * DesignFieldChanged subscription. Field additions, deletions and moves reported by the design
 * pass through Design_DesignFieldChanged into the label field list and the history. UndoDesign
 * replays history entries onto the design, and the undoing flag stops those replays from being
 * recorded again. Opening, creating or closing from the menus, and closing the window, all ask
 * SaveDesignAndContinue first. Most menu handlers forward to the design area and then refresh the
 * status bar and the Save buttons through AfterEdit.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;
using LabelDesigner.Properties;
using LabelDesigner.UI;

namespace LabelDesigner
{
    /// <summary>
    /// Editing, zoom, undo, load and menu handling of the designer window.
    /// </summary>
    public partial class LabelDesignerForm : DockContent
    {
        private bool labelError;
        /// <summary>
        /// True only while UndoDesign replays a history entry. Design_DesignFieldChanged checks it
        /// so that the changes the replay causes are not pushed back onto the history.
        /// </summary>
        private bool undoing;

        #region Properties used by the host
        /// <summary>
        /// Set while a constructor found the design could not be created or opened.
        /// </summary>
        public bool LabelError
        {
            get { return labelError; }
            set { labelError = value; }
        }

        /// <summary>
        /// Hides the define/edit stationery commands (the host manages stationery itself).
        /// </summary>
        public bool HideStationeryButtons
        {
            // The first stationery button stands in for all four items, because the setter always
            // gives them the same visibility.
            get { return !newStationeryToolStripButton.Visible; }
            set
            {
                newStationeryToolStripButton.Visible = !value;
                newStationeryToolStripMenuItem.Visible = !value;
                editStationeryToolStripButton.Visible = !value;
                editStationeryToolStripMenuItem.Visible = !value;
            }
        }

        public bool MenuHidden
        {
            get { return menuHidden; }
            set { menuHidden = value; }
        }

        /// <summary>
        /// Whether the design has unsaved changes; Save is offered only then.
        /// </summary>
        public bool LabelChanged
        {
            // The flag lives in the shared application data. The setter also enables or disables
            // both Save commands, so assigning through this property is what keeps them in step
            // with the flag.
            get { return m_ApplicationData.LabelChanged; }
            set
            {
                m_ApplicationData.LabelChanged = value;
                saveToolStripButton.Enabled = value;
                saveToolStripMenuItem.Enabled = value;
            }
        }

        public string NewDesignFileName
        {
            get { return newDesignFileName; }
            set { newDesignFileName = value; }
        }

        public string NewDesignName
        {
            get { return newDesignName; }
            set { newDesignName = value; }
        }

        public string NewDesignLabelId
        {
            get { return newDesignLabelId; }
            set { newDesignLabelId = value; }
        }
        #endregion

        #region Dialogs
        private void AlertDialog(string caption, string text)
        {
            CustomMessageBox.Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
        }

        private DialogResult QuestionDialog(string caption, string text)
        {
            return CustomMessageBox.Show(text, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
        }
        #endregion

        #region Loading and closing designs
        /// <summary>
        /// Builds a new design from the capabilities the form gathered (CreateNewLabel) and shows it.
        /// </summary>
        private class CreateLabelDesignWrapper
        {
            /// <summary>
            /// The caller fills these fields before calling ShowNewDesign. labelDesignName becomes
            /// the design's file name, and designName becomes its display name.
            /// </summary>
            public string labelDesignName;
            public string designName;
            public string label_ID;
            public LabelDesignerForm form;
            public int index;
            public PrinterCapability printerCap;
            public ScaleCapability scaleCap;

            /// <summary>
            /// Builds the design from the chosen scale and printer capabilities and the
            /// application's current stationery. It then marks the design as changed so Save is
            /// offered for a design that has never been written to disk.
            /// </summary>
            public void ShowNewDesign()
            {
                ApplicationData data = form.m_ApplicationData;
                LabelDesign design = new LabelDesign(label_ID, scaleCap, printerCap, data.LabelStationery, data);
                design.LabelName = designName;
                design.DesignFileName = labelDesignName;
                form.ShowDesign(design);
                form.LabelChanged = true;
            }
        }

        /// <summary>
        /// Opens a saved design file.
        /// </summary>
        public void LoadLabelDesign(string designFileName)
        {
            // Reading errors propagate to the caller; OpenDesign catches them and shows them. Once
            // the design is shown, the flag is cleared, because a freshly read file matches what
            // is on disk.
            LabelDesign design = LabelDesign.ReadLabelDesign(designFileName, m_ApplicationData, false);
            ShowDesign(design);
            LabelChanged = false;
        }

        /// <summary>
        /// Makes the design the one being edited: canvas, field lists, attribute panes, title.
        /// </summary>
        private void ShowDesign(LabelDesign design)
        {
            // The design is stored in the shared data before anything else, so code that reads
            // m_ApplicationData.LabelDesign while the panes refresh sees the new design.
            m_ApplicationData.LabelDesign = design;
            // CloseDesign removes this subscription. Without that, field events from a design that
            // has been closed would still edit this form's lists and history.
            design.DesignFieldChanged += Design_DesignFieldChanged;
            labelDesignArea.LabelDesign = design;
            design.UpdateFieldsStatus();
            labelDesignArea.FeedDirection = design.LabelOrientation;
            labelDesignArea.UpdateLabelRotation(design.LabelOrientation);

            // Each screen name is resolved to the field at the same position in the design's field
            // list. With a repeated name, FieldForScreenName returns the first match, so every
            // copy of that name shows the first field's text and type.
            fieldList.Clear();
            foreach (string key in design.FieldScreenNames)
            {
                LabelField field = null;
                foreach (object screenName in design.FieldScreenNames)
                {
                    if ((string)screenName == key)
                    {
                        break;
                    }
                }
                field = FieldForScreenName(design, key);
                if (field != null)
                {
                    fieldList.AddField(field.ScreenText, field.FieldType);
                }
            }

            // The label field list holds one entry per field, named by ListName. Later additions,
            // deletions and selections look entries up by that same string.
            labelFieldList.ClearFieldList();
            foreach (LabelField field in design.Fields)
            {
                labelFieldList.AddField(ListName(field));
            }

            labelPropertyGrid.SelectedAttributes = design.LabelAttributes;
            fieldPropertyGrid.SelectedField = null;
            labelDesignArea.SetScrollBarPosition();
            // The history is cleared so that undo cannot reach changes made to a previously shown
            // design.
            HistoryManager.RetrieveManager().Clear();
            UpdateWindowTitle(design.LabelName);
            // A newly shown design has no field selected, so the menus and toolbar are set for a
            // selection count of zero.
            UpdateMenuToolbar(0);
            UpdateStatusBar();
            labelDesignArea.Invalidate(true);
        }

        /// <summary>
        /// Walks the screen names while counting positions and returns the field at the first
        /// position whose name equals key. For example, with names A, B, C and key B, it returns
        /// GetField(1). It returns null when no name matches.
        /// </summary>
        private static LabelField FieldForScreenName(LabelDesign design, string key)
        {
            int index = 0;
            foreach (object screenName in design.FieldScreenNames)
            {
                if ((string)screenName == key)
                {
                    return design.GetField(index);
                }
                index++;
            }
            return null;
        }

        /// <summary>
        /// Builds the list text from the field's unique key in three steps: the "type_" prefix
        /// becomes a space, the screen name becomes the screen text, and the screen text becomes
        /// its translation. For example, with key "Text_Price", type "Text", screen name "Price"
        /// and screen text "Cost", the steps give " Price", then " Cost", then a space followed by
        /// the translation of "Cost". Adding, deleting and selecting list entries all depend on
        /// this giving the same string each time for a field.
        /// </summary>
        private string ListName(LabelField field)
        {
            return field.UniqueKey.Replace(field.FieldType + "_", " ").Replace(field.ScreenName, field.ScreenText).Replace(field.ScreenText, m_ApplicationData.LanguageResource.GetString(field.ScreenText));
        }

        /// <summary>
        /// Keeps the label field list and the undo history in step with the design.
        /// </summary>
        private void Design_DesignFieldChanged(object sender, DesignFieldChangedEventArgs e)
        {
            // The fields are copied into an array because the history calls and the loops below
            // take a LabelField array.
            LabelField[] fields = new LabelField[e.Fields.Count];
            e.Fields.CopyTo(fields, 0);
            // An event with action None falls back on its FieldAdded flag: true is treated as an
            // addition and false as a deletion. Move/resize is recorded only when an action says
            // so explicitly.
            if (e.FieldAction == ActionHistory.FieldAdded || (e.FieldAction == ActionHistory.None && e.FieldAdded))
            {
                foreach (LabelField field in fields)
                {
                    labelFieldList.AddField(ListName(field));
                }
                // During an undo replay, the list is still updated, but nothing is recorded.
                // Otherwise the replay would become a new undo entry.
                if (!undoing)
                {
                    HistoryManager.RetrieveManager().FieldAdded(fields);
                }
            }
            else if (e.FieldAction == ActionHistory.FieldDeleted || (e.FieldAction == ActionHistory.None && !e.FieldAdded))
            {
                foreach (LabelField field in fields)
                {
                    labelFieldList.DeleteField(ListName(field));
                }
                if (!undoing)
                {
                    HistoryManager.RetrieveManager().FieldDeleted(fields);
                }
            }
            else if (e.FieldAction == ActionHistory.FieldMoveResize && !undoing)
            {
                HistoryManager.RetrieveManager().FieldMoveResize(fields);
            }
            // Any reported field change marks the design as changed. The undo commands are then
            // enabled according to whether the history still holds an entry.
            LabelChanged = true;
            undoToolStripMenuItem.Enabled = HistoryManager.RetrieveManager().HasUndo();
            undoToolStripButton.Enabled = undoToolStripMenuItem.Enabled;
        }

        public void OpenDesign()
        {
            // The save prompt comes first, so cancelling it leaves the current design open and no
            // file dialog appears.
            if (!SaveDesignAndContinue())
                return;
            using (OpenFileDialog od = new OpenFileDialog())
            {
                // The dialog starts in the label design folder under the data path and lists only
                // files with the application's design extension.
                od.InitialDirectory = m_ApplicationData.DataPath + m_ApplicationData.LabelDesignDir;
                od.Filter = @"LabelDesign files (*." + m_ApplicationData.DesignFileExtension + @")|*." + m_ApplicationData.DesignFileExtension;
                if (od.ShowDialog(this.ParentForm) != DialogResult.OK)
                    return;
                // The current design is closed only after a file has been chosen. If reading that
                // file then fails, the old design is already gone, so the window is left empty and
                // the error message is shown.
                CloseDesign();
                try
                {
                    LoadLabelDesign(od.FileName);
                }
                catch (Exception e)
                {
                    AlertDialog(m_ApplicationData.LanguageResource.GetString("Load Label design Error"), e.Message);
                }
            }
        }

        public void CloseDesign()
        {
            // Fields are deselected while the design is still attached to the area. After that,
            // the subscription is removed, and every pane, the history, the title and the menus
            // are reset to the empty state.
            labelDesignArea.DeselectFields();
            if (m_ApplicationData.LabelDesign != null)
            {
                m_ApplicationData.LabelDesign.DesignFieldChanged -= Design_DesignFieldChanged;
            }
            labelDesignArea.LabelDesign = null;
            m_ApplicationData.LabelDesign = null;
            // Through the property, this also disables both Save commands.
            LabelChanged = false;
            fieldList.Clear();
            labelFieldList.ClearFieldList();
            labelPropertyGrid.SelectedAttributes = null;
            fieldPropertyGrid.SelectedField = null;
            HistoryManager.RetrieveManager().Clear();
            UpdateWindowTitle("");
            UpdateMenuToolbar(0);
        }

        /// <summary>
        /// Offers to save a changed design; false when the user cancels.
        /// </summary>
        private bool SaveDesignAndContinue()
        {
            // Returns true straight away when there is no design or nothing has changed.
            // Otherwise, Yes saves and continues, No continues without saving, and Cancel returns
            // false so the caller stops what it was doing.
            if (m_ApplicationData.LabelDesign == null || !m_ApplicationData.LabelChanged)
                return true;
            DialogResult result = CustomMessageBox.Show(
                m_ApplicationData.LanguageResource.GetString("Save existing label design?"),
                m_ApplicationData.LanguageResource.GetString("Save Design"),
                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
            if (result == DialogResult.Cancel)
                return false;
            if (result == DialogResult.Yes)
                SaveDesign();
            return true;
        }

        private void SaveAndExit()
        {
            // The flag is set before SaveDesign runs, so the save sees it.
            saveExit = true;
            SaveDesign();
        }

        private void SetEditOnly(bool editOnly)
        {
            this.editOnly = editOnly;
            // The stored flag is applied to the menus at once by CheckMenuVisibilty.
            CheckMenuVisibilty();
        }
        #endregion

        #region Editing
        private void CutFields() { labelDesignArea.Cut(); }
        private void CopyFields() { labelDesignArea.Copy(); copied = true; }
        private void PasteFields() { labelDesignArea.Paste(); }
        private void SelectAllFields() { labelDesignArea.SelectAllFields(); }
        private void ResizeFields() { labelDesignArea.ResizeFields(); }
        private void SameWidth() { labelDesignArea.SameWidth(); }
        private void SameHeight() { labelDesignArea.SameHeight(); }
        private void HorizontalMiddle() { labelDesignArea.HorizontalMiddle(); }
        private void VerticalMiddle() { labelDesignArea.VerticalMiddle(); }
        private void AlignFields(FieldAlignment align) { labelDesignArea.AlignFields(align); }
        private void EqualHorizontalSpacing() { labelDesignArea.EqualHorizontalSpacing(); }
        private void IncreaseHorizontalSpacing() { labelDesignArea.IncreaseHorizontalSpacing(); }
        private void DecreaseHorizontalSpacing() { labelDesignArea.DecreaseHorizontalSpacing(); }
        private void RemoveHorizontalSpacing() { labelDesignArea.RemoveHorizontalSpacing(); }
        private void EqualVerticalSpacing() { labelDesignArea.EqualVerticalSpacing(); }
        private void IncreaseVerticalSpacing() { labelDesignArea.IncreaseVerticalSpacing(); }
        private void DecreaseVerticalSpacing() { labelDesignArea.DecreaseVerticalSpacing(); }
        private void RemoveVerticalSpacing() { labelDesignArea.RemoveVerticalSpacing(); }

        /// <summary>
        /// Returns without action when no design is open or no field is selected. The selection is
        /// read before DeselectFields clears it from the area, and the field status and status bar
        /// are refreshed after the removal.
        /// </summary>
        private void DeleteFields()
        {
            ArrayList selected = labelDesignArea.RetrieveSelectedFields();
            if (m_ApplicationData.LabelDesign == null || selected.Count == 0)
                return;
            labelDesignArea.DeselectFields();
            m_ApplicationData.LabelDesign.RemoveFields((LabelField[])selected.ToArray(typeof(LabelField)));
            m_ApplicationData.LabelDesign.UpdateFieldsStatus();
            // The removed fields can no longer be shown, so the field property grid is emptied.
            fieldPropertyGrid.SelectedField = null;
            labelDesignArea.UpdateLabelDesignArea();
            UpdateStatusBar();
        }

        /// <summary>
        /// Takes back the last change kept in the history.
        /// </summary>
        private void UndoDesign()
        {
            LabelDesign design = m_ApplicationData.LabelDesign;
            if (design == null)
                return;
            // The entry is taken from the history before the replay starts. The flag set next
            // keeps the replay's own field events from adding new entries.
            HistoryData data = HistoryManager.RetrieveManager().Undo();
            undoing = true;
            try
            {
                labelDesignArea.DeselectFields();
                switch (data.Action)
                {
                    case ActionHistory.FieldAdded:
                        // An addition is undone by removing what was added. The entry may hold an
                        // array of fields or a single field, and a single field is wrapped in a
                        // one-element array.
                        design.RemoveFields(data.Data as LabelField[] ?? new LabelField[] { (LabelField)data.Data });
                        break;
                    case ActionHistory.FieldDeleted:
                        foreach (LabelField field in (LabelField[])data.Data)
                            design.AddLabelDesignField(field);
                        break;
                    case ActionHistory.FieldMoveResize:
                        foreach (LabelField field in (LabelField[])data.Data)
                            design.UndoFieldMoveResize(field);
                        break;
                    case ActionHistory.AttributeChanged:
                        // An attribute entry holds either one AttributeStruct or a List of them.
                        // Each one restores the old value of its attribute.
                        if (data.Data is AttributeStruct)
                            UndoAttribute(design, (AttributeStruct)data.Data);
                        else if (data.Data is System.Collections.Generic.List<AttributeStruct>)
                            foreach (AttributeStruct attribute in (System.Collections.Generic.List<AttributeStruct>)data.Data)
                                UndoAttribute(design, attribute);
                        break;
                }
            }
            finally
            {
                // The flag is reset in finally, so a failed replay cannot leave later field
                // changes unrecorded.
                undoing = false;
            }
            // After the replay, the undo commands stay enabled only while the history still has
            // entries.
            undoToolStripMenuItem.Enabled = HistoryManager.RetrieveManager().HasUndo();
            undoToolStripButton.Enabled = undoToolStripMenuItem.Enabled;
            labelDesignArea.UpdateLabelDesignArea();
        }

        private static void UndoAttribute(LabelDesign design, AttributeStruct attribute)
        {
            // Writes the stored old value back into the attribute identified by key, screen name
            // and selection type.
            design.UndoFieldAttribute(attribute.Key, attribute.ScreenName, attribute.OldValue, attribute.SelectType);
        }
        #endregion

        #region Zoom, grid, touch
        private void SetZoom(float value)
        {
            // Every zoom command goes through here, so zooming does nothing while no design is
            // open.
            if (m_ApplicationData.LabelDesign == null)
                return;
            labelDesignArea.Zoom = value;
            // The value is read back from the area, so the next zoom in or out starts from the
            // zoom the area actually holds.
            zoom = labelDesignArea.Zoom;
            UpdateStatusBar();
        }

        /// <summary>
        /// Zooming in doubles the zoom up to MaxZoom, and zooming out halves it down to a floor of
        /// 10. For example, zooming out from 15 gives 7.5, which is raised to 10.
        /// </summary>
        private void ZoomIn() { SetZoom(Math.Min(ApplicationData.MaxZoom, zoom * 2)); }
        private void ZoomOut() { SetZoom(Math.Max(10f, zoom / 2)); }
        private void ZoomActual() { SetZoom(100f); }

        private void SnapToGrid()
        {
            // The new state is written to the area, the shared data, both checked controls and the
            // user settings. The settings are saved to disk when the form closes.
            snapTo = !snapTo;
            labelDesignArea.SnapToGrid = snapTo;
            m_ApplicationData.SnapToGrid = snapTo;
            snapToGridToolStripMenuItem.Checked = snapTo;
            snapToGridToolStripButton.Checked = snapTo;
            Settings.Default.SnapToGrid = snapTo;
        }

        private void GridSetup()
        {
            using (LabelDesigner.GridSetup gridSetup = new LabelDesigner.GridSetup(m_ApplicationData))
            {
                // Only an OK result stores the grid width in the settings and redraws the area
                // with the new grid.
                if (gridSetup.ShowDialog(this.ParentForm) == DialogResult.OK)
                {
                    Settings.Default.GridSize = m_ApplicationData.GridWidth;
                    labelDesignArea.UpdateLabelDesignArea();
                }
            }
        }

        private void UpdateLabelRotation(float rotation)
        {
            labrotation.Angle = rotation;
            labelDesignArea.UpdateLabelRotation(rotation);
        }

        private void TouchModeSettings()
        {
            fieldList.TouchMode = m_ApplicationData.TouchMode;
            labelFieldList.TouchMode = m_ApplicationData.TouchMode;
            touchModeToolStripMenuItem.Checked = m_ApplicationData.TouchMode;
        }

        private void TouchModeToggle()
        {
            // While touch is disabled, the toggle is ignored and the current mode stays as it is.
            if (disableTouch)
                return;
            m_ApplicationData.TouchMode = !m_ApplicationData.TouchMode;
            // Both field lists and the menu check mark follow the shared TouchMode value.
            TouchModeSettings();
        }
        #endregion

        #region Printing
        /// <summary>
        /// Prints the label picture on the default printer.
        /// </summary>
        private void printLabel()
        {
            if (m_ApplicationData.LabelDesign == null)
                return;
            // The label is rendered once into a bitmap and drawn, unscaled, at the top-left corner
            // of the page margins. The using blocks dispose the bitmap only after Print has
            // returned, so every PrintPage call can still draw it.
            using (Bitmap bitmap = labelDesignArea.RetrieveLabelBitmap())
            using (PrintDocument document = new PrintDocument())
            using (PrintDialog dialog = new PrintDialog())
            {
                document.DocumentName = m_ApplicationData.LabelDesign.LabelName;
                document.PrintPage += delegate(object sender, PrintPageEventArgs e) { e.Graphics.DrawImage(bitmap, e.MarginBounds.Location); };
                dialog.Document = document;
                // Printing happens only when the user confirms the print dialog.
                if (dialog.ShowDialog(this.ParentForm) == DialogResult.OK)
                    document.Print();
            }
        }
        #endregion

        #region Language
        private void CheckMenuLangauge(ToolStripItemCollection items)
        {
            foreach (ToolStripItem item in items)
            {
                // Each item's current text is used as the resource key, so this must run while the
                // items still hold their untranslated texts. Submenus are handled by recursion.
                item.Text = m_ApplicationData.LanguageResource.GetString(item.Text);
                ToolStripMenuItem menuItem = item as ToolStripMenuItem;
                if (menuItem != null && menuItem.DropDownItems.Count > 0)
                    CheckMenuLangauge(menuItem.DropDownItems);
            }
        }

        private void CheckToolTipLangauge()
        {
            // Only these four tool strips are translated. Items with no tooltip are skipped,
            // because there would be no key to look up.
            foreach (ToolStrip strip in new ToolStrip[] { fileToolStrip, editToolStrip, viewToolStrip, formatToolStrip })
            {
                foreach (ToolStripItem item in strip.Items)
                {
                    if (!string.IsNullOrEmpty(item.ToolTipText))
                        item.ToolTipText = m_ApplicationData.LanguageResource.GetString(item.ToolTipText);
                }
            }
        }
        #endregion

        #region Events of the design area and lists
        private void labelDesignArea_FieldChanged(object sender, FieldSelectedEventArgs e)
        {
            // The field property grid shows a field only when exactly one is selected. Each
            // selected field is highlighted in the label field list under its ListName string.
            ArrayList selected = labelDesignArea.RetrieveSelectedFields();
            fieldPropertyGrid.SelectedField = selected.Count == 1 ? (LabelField)selected[0] : null;
            labelFieldList.ClearFieldSelection();
            foreach (LabelField field in selected)
                labelFieldList.SelectField(ListName(field));
            // A non-empty selection switches the attribute tabs back to the first tab.
            if (selected.Count > 0 && attributesTabControl.SelectedIndex != 0)
                attributesTabControl.SelectedIndex = 0;
            UpdateMenuToolbar(selected.Count);
            UpdateStatusBar();
            // Assigning the shared flag's own value through the property makes the Save commands
            // match whatever the design data now holds.
            LabelChanged = m_ApplicationData.LabelChanged;
        }

        private void labelDesignArea_FieldDragDrop(object sender, EventArgs e)
        {
            LabelChanged = true;
            UpdateStatusBar();
        }

        private void labelDesignArea_MouseEnter(object sender, EventArgs e) { }

        private void labelDesignArea_MouseLeave(object sender, EventArgs e)
        {
            CursorPositionStatusBarPanel.Text = "";
        }

        private void labelDesignArea_PointerDown(object sender, EventArgs e) { }

        private void labelDesignArea_PointerMoved(object sender, MouseEventArgs e)
        {
            // The area draws the label offset by LabelMargin pixels, so the margin is subtracted
            // before converting to label units. For example, a pointer at X = 110 with a margin of
            // 10 converts 100 pixels. Both coordinates are shown with one decimal in invariant
            // format.
            CursorPositionStatusBarPanel.Text = string.Format(CultureInfo.InvariantCulture, "{0:0.0}, {1:0.0}",
                m_ApplicationData.PixelsToUnitsXF((float)(e.X - UI.LabelArea.LabelMargin)), m_ApplicationData.PixelsToUnitsYF((float)(e.Y - UI.LabelArea.LabelMargin)));
        }

        private void ListBox_SelectionChanged(object sender, EventArgs e)
        {
            // The list's selection is pushed to the area first and then read back from the area,
            // so the grid and menus follow what the area actually selected.
            labelDesignArea.SetFieldSelected(labelFieldList.RetrieveSelectedItems());
            ArrayList selected = labelDesignArea.RetrieveSelectedFields();
            fieldPropertyGrid.SelectedField = selected.Count == 1 ? (LabelField)selected[0] : null;
            UpdateMenuToolbar(selected.Count);
        }

        private void labelFieldList_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Delete)
                DeleteFields();
        }

        private void fieldsTabControl_SelectedIndexChanged(object sender, EventArgs e) { }

        private void attributesTabControl_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The selected tab's caption is stored in the shared data as the current attributes
            // type.
            if (attributesTabControl.SelectedTab != null)
                m_ApplicationData.AttributesType = attributesTabControl.SelectedTab.Text;
        }

        private void FocusTimeTick(object sender, EventArgs e)
        {
            focusTimer.Stop();
        }
        #endregion

        #region Form events
        private void LabelDesignerForm_Load(object sender, EventArgs e)
        {
            UpdateMenuToolbar(0);
            // The label attributes were given to their grid before it was shown; Mono's grid
            // shows rows only when they are given to it once it is on screen.
            if (m_ApplicationData.LabelDesign != null)
                labelPropertyGrid.SelectedAttributes = m_ApplicationData.LabelDesign.LabelAttributes;
        }

        private void LabelDesignerForm_Closing(object sender, CancelEventArgs e)
        {
            // Closing is cancelled when the user cancels the save prompt.
            if (!SaveDesignAndContinue())
                e.Cancel = true;
        }

        private void LabelDesignerForm_FormClosed(object sender, FormClosedEventArgs e)
        {
            // Writes out the user settings changed earlier, such as snap-to-grid and grid size.
            Settings.Default.Save();
        }

        private void LabelDesignerForm_KeyDown(object sender, KeyEventArgs e)
        {
            // The Delete key removes the selected fields, and the arrow keys move them through the
            // design area.
            switch (e.KeyCode)
            {
                case Keys.Delete: DeleteFields(); break;
                case Keys.Left: labelDesignArea.FieldMovementLeft(); break;
                case Keys.Right: labelDesignArea.FieldMovementRight(); break;
                case Keys.Up: labelDesignArea.FieldMovementUp(); break;
                case Keys.Down: labelDesignArea.FieldMovementDown(); break;
            }
        }

        private void LabelDesignerForm_Paint(object sender, PaintEventArgs e) { }

        private void statusBar1_Leave(object sender, EventArgs e) { }
        #endregion

        #region Menu handlers
        private void _10PercentMenuItem_Click(object sender, EventArgs e) { SetZoom(10f); }
        private void _25PercentMenuItem_Click(object sender, EventArgs e) { SetZoom(25f); }
        private void _50PercentMenuItem_Click(object sender, EventArgs e) { SetZoom(50f); }
        private void _75PercentMenuItem_Click(object sender, EventArgs e) { SetZoom(75f); }
        private void _100PercentMenuItem_Click(object sender, EventArgs e) { SetZoom(100f); }
        private void _150PercentMenuItem_Click(object sender, EventArgs e) { SetZoom(150f); }
        private void _200PercentMenuItem_Click(object sender, EventArgs e) { SetZoom(200f); }
        private void _500PercentMenuItem_Click(object sender, EventArgs e) { SetZoom(500f); }
        /// <summary>
        /// The area computes the zoom percentage that fits the label to the width, height or whole
        /// page, and SetZoom then applies it.
        /// </summary>
        private void fitWidthMenuItem_Click(object sender, EventArgs e) { SetZoom(labelDesignArea.CalculateZoomPercentage("width")); }
        private void fitHeightMenuItem_Click(object sender, EventArgs e) { SetZoom(labelDesignArea.CalculateZoomPercentage("height")); }
        private void fitPageMenuItem_Click(object sender, EventArgs e) { SetZoom(labelDesignArea.CalculateZoomPercentage("page")); }
        private void zoomInMenuItem_Click(object sender, EventArgs e) { ZoomIn(); }
        private void zoomOutMenuItem_Click(object sender, EventArgs e) { ZoomOut(); }
        private void zoomActualMenuItem_Click(object sender, EventArgs e) { ZoomActual(); }

        private void aboutMenuItem_Click(object sender, EventArgs e)
        {
            // The title shows the application name followed by this assembly's version.
            CustomMessageBox.Show(m_ApplicationData.ApplicationName + " " + GetType().Assembly.GetName().Version, m_ApplicationData.LanguageResource.GetString("About"));
        }

        private void help_Click(object sender, EventArgs e)
        {
            // The help path is made by joining the data path, the help folder and the file name
            // with a backslash. Nothing happens if that file does not exist.
            string help = m_ApplicationData.DataPath + m_ApplicationData.HelpDir + "\\" + m_ApplicationData.HelpFileName;
            if (File.Exists(help))
                Help.ShowHelp(this, help);
        }

        private void alignMenuItem_Click(object sender, EventArgs e)
        {
            // The menu item that raised the event selects the alignment. A sender that matches
            // none of the four still runs AfterEdit.
            if (sender == alignLeftToolStripMenuItem) AlignFields(FieldAlignment.Left);
            else if (sender == alignRightToolStripMenuItem) AlignFields(FieldAlignment.Right);
            else if (sender == alignTopToolStripMenuItem) AlignFields(FieldAlignment.Top);
            else if (sender == alignBottomToolStripMenuItem) AlignFields(FieldAlignment.Bottom);
            AfterEdit();
        }

        private void AfterEdit()
        {
            // After an edit, the field status is refreshed and the shared changed flag is applied
            // to the Save commands. The status bar is refreshed even when no design is open.
            if (m_ApplicationData.LabelDesign != null)
            {
                m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                LabelChanged = m_ApplicationData.LabelChanged;
            }
            UpdateStatusBar();
        }

        private void bringToFrontMenuItem_Click(object sender, EventArgs e) { labelDesignArea.BringToFrontFields(); }
        private void sendToBackMenuItem_Click(object sender, EventArgs e) { labelDesignArea.SendToBackfields(); }
        private void closeMenuItem_Click(object sender, EventArgs e) { if (SaveDesignAndContinue()) CloseDesign(); }

        private void convertDesignToolStripMenuItem_Click(object sender, EventArgs e)
        {
            using (OpenFileDialog od = new OpenFileDialog())
            {
                od.Filter = @"LabelDesign files (*." + m_ApplicationData.DesignFileExtension + @")|*." + m_ApplicationData.DesignFileExtension;
                // An open design is required, because its scale and printer file names are passed
                // to the conversion. The check happens only after a source file has been chosen.
                if (od.ShowDialog(this.ParentForm) != DialogResult.OK || m_ApplicationData.LabelDesign == null)
                    return;
                using (SaveFileDialog sd = new SaveFileDialog())
                {
                    // The save dialog reuses the open dialog's filter, so the output also takes
                    // the design extension. The folder of the current stationery file is passed
                    // along, and conversion errors are shown rather than thrown.
                    sd.Filter = od.Filter;
                    if (sd.ShowDialog(this.ParentForm) != DialogResult.OK)
                        return;
                    try
                    {
                        LDE_Actions.ConvertDesign(od.FileName, sd.FileName, m_ApplicationData.LabelDesign.ScaleFileName, m_ApplicationData.LabelDesign.PrinterFileName, "",
                            Path.GetDirectoryName(m_ApplicationData.LabelStationery.FileName));
                    }
                    catch (Exception ex)
                    {
                        AlertDialog(m_ApplicationData.LanguageResource.GetString("Convert Design Error"), ex.Message);
                    }
                }
            }
        }

        private void copyMenuItem_Click(object sender, EventArgs e) { CopyFields(); }
        private void cutMenuItem_Click(object sender, EventArgs e) { CutFields(); AfterEdit(); }
        private void pasteMenuItem_Click(object sender, EventArgs e) { PasteFields(); AfterEdit(); }
        private void deleteMenuItem_Click(object sender, EventArgs e) { DeleteFields(); }
        private void selectAllMenuItem_Click(object sender, EventArgs e) { SelectAllFields(); }
        private void undoMenuItem_Click(object sender, EventArgs e) { UndoDesign(); AfterEdit(); }
        private void leftMenuItem_Click(object sender, EventArgs e) { labelDesignArea.FieldMovementLeft(); }
        private void rightMenuItem_Click(object sender, EventArgs e) { labelDesignArea.FieldMovementRight(); }
        private void upMenuItem_Click(object sender, EventArgs e) { labelDesignArea.FieldMovementUp(); }
        private void downMenuItem_Click(object sender, EventArgs e) { labelDesignArea.FieldMovementDown(); }
        private void resizeBothMenuItem_Click(object sender, EventArgs e) { ResizeFields(); AfterEdit(); }
        private void resizeHeightMenuItem_Click(object sender, EventArgs e) { SameHeight(); AfterEdit(); }
        private void resizeWidthMenuItem_Click(object sender, EventArgs e) { SameWidth(); AfterEdit(); }
        private void equalHorizontalSpacingMenuItem_Click(object sender, EventArgs e) { EqualHorizontalSpacing(); AfterEdit(); }
        private void increaseHorizontalSpacingMenuItem_Click(object sender, EventArgs e) { IncreaseHorizontalSpacing(); AfterEdit(); }
        private void decreaseHorizontalSpacingMenuItem_Click(object sender, EventArgs e) { DecreaseHorizontalSpacing(); AfterEdit(); }
        private void removeHorizontalSpacingMenuItem_Click(object sender, EventArgs e) { RemoveHorizontalSpacing(); AfterEdit(); }
        private void equalVerticalSpacingMenuItem_Click(object sender, EventArgs e) { EqualVerticalSpacing(); AfterEdit(); }
        private void increaseVerticalSpacingMenuItem_Click(object sender, EventArgs e) { IncreaseVerticalSpacing(); AfterEdit(); }
        private void decreaseVerticalSpacingMenuItem_Click(object sender, EventArgs e) { DecreaseVerticalSpacing(); AfterEdit(); }
        private void removeVerticalSpacingMenuItem_Click(object sender, EventArgs e) { RemoveVerticalSpacing(); AfterEdit(); }
        /// <summary>
        /// Both stationery forms are shown modally over the parent form, and the form's result is
        /// not used.
        /// </summary>
        private void editStationeryMenuItem_Click(object sender, EventArgs e) { new EditLabelForm(m_ApplicationData).ShowDialog(ParentForm); }
        private void newStationeryMenuItem_Click(object sender, EventArgs e) { new DefineLabelForm(m_ApplicationData).ShowDialog(ParentForm); }
        private void exitMenuItem_Click(object sender, EventArgs e) { ExitApplication(); }
        private void gridsetupMenuItem_Click(object sender, EventArgs e) { GridSetup(); }
        private void openMenuItem_Click(object sender, EventArgs e) { OpenDesign(); }
        private void printMenuItem_Click(object sender, EventArgs e) { printLabel(); }
        private void saveMenuItem_Click(object sender, EventArgs e) { tempsave = true; SaveDesign(); }
        private void saveAsMenuItem_Click(object sender, EventArgs e) { SaveDesignAs(); }
        private void saveExitMenuItem_Click(object sender, EventArgs e) { SaveAndExit(); }
        private void snapToMenuItem_Click(object sender, EventArgs e) { SnapToGrid(); }
        private void touchModeMenuItem_Click(object sender, EventArgs e) { TouchModeToggle(); }

        private void newLabelForm_Click(object sender, EventArgs e)
        {
            // After the save prompt, the current design is closed only when the new-label dialog
            // returns OK. Cancelling that dialog keeps the current design open.
            if (!SaveDesignAndContinue())
                return;
            NewLabelForm newLabelForm = new NewLabelForm(m_ApplicationData);
            if (newLabelForm.ShowDialog() == DialogResult.OK)
            {
                CloseDesign();
                // The dialog's design name is passed twice, once as the file name and once as the
                // display name.
                CreateNewLabel(newLabelForm.LabelDesignName, newLabelForm.ScaleFile, newLabelForm.PrinterFile, "", newLabelForm.StationeryName,
                               newLabelForm.LabelDesignName, "");
                UpdateStatusBar();
            }
        }
        #endregion
    }
}
