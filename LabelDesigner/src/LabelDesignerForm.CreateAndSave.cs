/*
 * Builds a new label design from a scale capability file, a printer capability file, two table
 * data files and a stationery file, and saves the current design either in place or under a new
 * name. It also handles closing with a save prompt, sets which menu and toolbar commands are shown
 * or enabled, and sets the window title. All steps share m_ApplicationData, which holds the
 * current LabelDesign, the capabilities, the merged tables and the stationery. The flags saveExit
 * and tempsave carry a pending exit from SaveDesign into ExitApplication. The field
 * applicationError records a ReturnCodes outcome for each save or exit. Each save path commits
 * pending property grid edits before it checks validity or writes a file.
 */
using System;
using System.Collections;
using System.Drawing;
using System.IO;
using Commands;
using System.Diagnostics.CodeAnalysis;
using System.Windows.Forms;
using System.Text;
using LabelDesigner.UI;
using DevExpress.XtraEditors.DXErrorProvider;
using WeifenLuo.WinFormsUI.Docking;
using System.Globalization;
using DevExpress.XtraEditors;


namespace LabelDesigner
{
    /// <summary>
    /// Contains label design editing windows
    /// </summary>
    public partial class LabelDesignerForm : DockContent
    {
        /// <summary>
        /// CreateNewLabel
        /// </summary>
        /// <param name="designName">string designName</param>
        /// <param name="scaleFile">string scaleFile</param>
        /// <param name="printerFile">string printerFile</param>
        /// <param name="stationeryFileName">string stationeryFileName</param>
        /// <param name="stationeryName">string stationeryName</param>
        /// <param name="labelDesignName">string labelDesignName</param>
        /// <param name="label_ID">string label_ID</param>
        /// <exception cref="DuplicateKeyException">DuplicateKeyException</exception>
        /// <exception cref="XmlProcessingException">XmlProcessingException</exception>
        /// <exception cref="XmlValidationException">XmlValidationException</exception>
        private void CreateNewLabel(
            string labelDesignName,
            string scaleFile,
            string printerFile,
            string stationeryFileName,
            string stationeryName,
            string designName,
            string label_ID)
        {
            // The steps run in a fixed order: scale capability, printer capability, table data,
            // static table data, stationery, and last cldw.ShowNewDesign. Any failure in the
            // table, stationery or XML steps returns before ShowNewDesign runs, so no design is
            // built in that case.
            Attributes attributes;
            // Orientation stays 0 when the scale attributes hold no ORIENTATION entry, so the feed
            // direction and label rotation below then use 0.
            var orientation = 0F;
            TableData tableData;
            TableData staticTableData;

            MethodInvoker m = null;

            // The wrapper carries the names and capabilities that cldw.ShowNewDesign uses to build the
            // design. The capabilities start as null and are filled in below.
            CreateLabelDesignWrapper cldw = new CreateLabelDesignWrapper();
            cldw.labelDesignName = labelDesignName;
            cldw.designName = designName;
            cldw.label_ID = label_ID;
            cldw.form = this;
            cldw.index = 0;
            cldw.printerCap = null;
            cldw.scaleCap = null;
            // Every new design starts at 100 percent zoom, and this is set before any file is
            // read.
            m_ApplicationData.DefaultZoomValue = 100;

            try
            {
                // This inner try catches only DuplicateKeyException. After the alert, creation
                // goes on with the printer capability and tables, so a repeated screen name does
                // not stop the design.
                try
                {
                    // The new scale capability is stored on the shared application data before
                    // Attributes is built from that same data.
                    cldw.scaleCap = new ScaleCapability(scaleFile, m_ApplicationData);
                    m_ApplicationData.ScaleCapability = cldw.scaleCap;

                    attributes = new Attributes(m_ApplicationData);
                    attributes.AddScreenNames();
                    // The Attributes instance is used only for the AddScreenNames call and is not
                    // kept.
                    attributes = null;
                    // ReadFile runs before the loop because the loop reads ScaleAttributes.Items.
                    cldw.scaleCap.ReadFile();
                    foreach (DictionaryEntry de in cldw.scaleCap.ScaleAttributes.Items)
                    {

                        // Both sides are upper-cased, so "Orientation" and "orientation" both
                        // match. If several keys match in different cases, the value from
                        // whichever one the loop visits last is kept.
                        if (de.Key.ToString().ToUpperInvariant() == "ORIENTATION".ToUpperInvariant())
                        {
                            // The value is looked up by the original key and parsed with the
                            // invariant culture, so "90" and "90.0" both give 90 on any locale. A
                            // non-numeric value makes Single.Parse throw FormatException.
                            orientation = Single.Parse(cldw.scaleCap.ScaleAttributes.GetAttributeByName(de.Key.ToString()).Value, CultureInfo.InvariantCulture);
                            /* Label Orientation value cannot be anything other than 0, 90, 180, or 270 degrees */
                            if (orientation != 0 && orientation != 90 && orientation != 180 && orientation != 270)
                            {
                                // For an angle such as 45, the design is closed before the message
                                // is shown and the method returns. Nothing after this point runs.
                                CloseDesign();
                                CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("Label Orientation value must be one of the following in Scale Capability File \n0, 90, 180, 270"),
                                    m_ApplicationData.LanguageResource.GetString("Invalid Label Orientation Value"),
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Asterisk,
                                    MessageBoxDefaultButton.Button1,
                                    m_ApplicationData.MBOption);
                                return;

                            }
                        }

                    }
                    // The accepted angle is applied twice. For example, 90 becomes both the design
                    // area's feed direction and the argument to UpdateLabelRotation.
                    labelDesignArea.FeedDirection = orientation;
                    // The fields tab goes to its first page and the attributes tab to its second.
                    // The text of the selected attributes tab is then stored as AttributesType.
                    fieldsTabControl.SelectedIndex = 0;
                    attributesTabControl.SelectedIndex = 1;
                    // AttributesType is written only when it differs from the selected tab's text.
                    if (m_ApplicationData.AttributesType != attributesTabControl.SelectedTab.Text)
                    {
                        m_ApplicationData.AttributesType = attributesTabControl.SelectedTab.Text;
                    }
                    UpdateLabelRotation(orientation);
                }
                catch (DuplicateKeyException de)
                {

                    // The exception message is placed between the two localized phrases to form
                    // the alert text. Execution then carries on past this catch.
                    AlertDialog(
                        m_ApplicationData.LanguageResource.GetString("Error duplicate key"),
                         m_ApplicationData.LanguageResource.GetString("Field Screen name(s)") + " " + de.Message + m_ApplicationData.LanguageResource.GetString("appeared more than once"));
                }

                // The printer capability is built whether or not a duplicate key was reported
                // above. XmlProcessingException or XmlValidationException from it reaches the
                // outer handlers.
                cldw.printerCap = new PrinterCapability(printerFile, m_ApplicationData);

                try
                {
                    // The path joins the common application data folder, a fixed subfolder,
                    // TableDataDir and TableDataFileName with backslashes.
                    tableData = new TableData(
                            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) +
                         "\\Gardevan Telbevio\\" + m_ApplicationData.TableDataDir + "\\" + m_ApplicationData.TableDataFileName,
                            m_ApplicationData);

                    // This file's tables and temporary table data are merged into the shared data
                    // first. The static file read next therefore cannot replace any of its keys.
                    m_ApplicationData.AddToTables(tableData.Tables);
                    m_ApplicationData.AddToHTTableData(tableData.TempHTTableData);
                }
                catch (NullReferenceException)
                {
                    // A NullReferenceException while reading this file is reported as the 'tables'
                    // element being absent from TableDataFileName, and creation stops.
                    CustomMessageBox.Show(
                        m_ApplicationData.LanguageResource.GetString("Element") + " 'tables' " + m_ApplicationData.LanguageResource.GetString("not found in") + " " + m_ApplicationData.TableDataFileName,
                        m_ApplicationData.LanguageResource.GetString("Error Processing XML"),
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Hand,
                        MessageBoxDefaultButton.Button1,
                        m_ApplicationData.MBOption);
                    return;
                }

                try
                {
                    staticTableData = new TableData(
                          Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) +
                        "\\Gardevan Telbevio\\" + m_ApplicationData.TableDataDir + "\\" + m_ApplicationData.StaticTableDataFileName,
                          m_ApplicationData);

                    // Static entries are added only for keys not yet present. For example, if both
                    // files define a table with the same key, the one from the main table data
                    // file stays.
                    foreach (DictionaryEntry de in staticTableData.Tables)
                    {
                        if (!m_ApplicationData.Tables.Contains(de.Key))
                        {
                            m_ApplicationData.Tables.Add(de.Key, de.Value);
                        }
                    }
                    foreach (DictionaryEntry de in staticTableData.TempHTTableData)
                    {
                        if (!m_ApplicationData.HTTableData.Contains(de.Key))
                        {
                            m_ApplicationData.HTTableData.Add(de.Key, de.Value);
                        }
                    }
                }
                catch (NullReferenceException)
                {
                    // Same handling as for the main table file, but the message names
                    // StaticTableDataFileName.
                    CustomMessageBox.Show(
                         m_ApplicationData.LanguageResource.GetString("Element") + " 'tables' " + m_ApplicationData.LanguageResource.GetString("not found in") + " " + m_ApplicationData.StaticTableDataFileName,
                         m_ApplicationData.LanguageResource.GetString("Error Processing XML"),
                         MessageBoxButtons.OK,
                         MessageBoxIcon.Hand,
                         MessageBoxDefaultButton.Button1,
                         m_ApplicationData.MBOption);
                    return;
                }

                // Stationery is loaded once and then reused. When LabelStationery is already set,
                // the stationeryFileName argument is not used to load anything.
                if (m_ApplicationData.LabelStationery == null)
                {
                    if (!String.IsNullOrEmpty(stationeryFileName))
                    {
                        
                        // The check is ordinal, so it is case-sensitive. "labels" becomes
                        // "labels.xml", and "labels.XML" also gets ".xml" appended because it does
                        // not match.
                        if (!stationeryFileName.EndsWith(".xml", StringComparison.Ordinal))
                        {
                            stationeryFileName = stationeryFileName + ".xml";
                        }                       
                        
                    }
                    else
                    {
                        // With no name given, the default path is DataPath + StationeryDir + "\" +
                        // StationeryFileName. DataPath is joined directly, so it needs its own
                        // trailing separator.
                        stationeryFileName = m_ApplicationData.DataPath + m_ApplicationData.StationeryDir
                            + "\\" + m_ApplicationData.StationeryFileName;
                    }
                    m_ApplicationData.LabelStationery = new LabelStationery(stationeryFileName, m_ApplicationData);
                }

                // When GetLabel returns false for the requested stationery name, that is raised as
                // an XmlProcessingException. It then goes through the handler below, which clears
                // the scale document and shows the alert.
                if (!m_ApplicationData.LabelStationery.GetLabel(stationeryName))
                {
                    throw new XmlProcessingException(
                            m_ApplicationData.LanguageResource.GetString("Label stationery") + " " + stationeryName + 
                            m_ApplicationData.LanguageResource.GetString(" not defined in stationery file") + " " + stationeryFileName);
                }
            }
            catch (XmlProcessingException e)
            {
                // ClearDoc runs only when scaleCap was assigned. A throw inside the
                // ScaleCapability constructor leaves it null.
                if (cldw.scaleCap != null) { cldw.scaleCap.ClearDoc(); }
                AlertDialog(m_ApplicationData.LanguageResource.GetString("Error processing XML"), e.Message);
                return;
            }
            catch (XmlValidationException e)
            {
                if (cldw.scaleCap != null) { cldw.scaleCap.ClearDoc(); }
                // Validation errors are also written to the trace log with their stack trace,
                // whereas processing errors are only shown.
                traceLog.WriteError(e.ToString() + " " + e.StackTrace);
                AlertDialog(m_ApplicationData.LanguageResource.GetString("Error Validating XML"), e.Message);
                return;
            }
            try
            {
                if (m == null)
                {
                    m = new MethodInvoker(cldw.ShowNewDesign);
                }
                // DynamicInvoke wraps any exception thrown inside cldw.ShowNewDesign in a
                // TargetInvocationException. That is why the catch below reads InnerException
                // rather than catching the real exception types.
                m.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException tie)
            {
                // The inner exception's message is itself used as a key into the language resource
                // before it is displayed.
                CustomMessageBox.Show(
                    m_ApplicationData.LanguageResource.GetString(tie.InnerException.Message),
                    m_ApplicationData.LanguageResource.GetString("Create Label Design Error"),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Asterisk,
                    MessageBoxDefaultButton.Button1,
                    m_ApplicationData.MBOption);
                // After the message, the design is closed.
                CloseDesign();
            }
        }

        /// <summary>
        /// Check visibility of menues
        /// </summary>
        private void CheckMenuVisibilty()
        {
            // When editOnly is not true, the commands to create stationery, create labels, open
            // and close are all shown. In edit-only mode the create and open commands are hidden
            // and disabled, and Save As is enabled.
            if (!(editOnly == true))
            {
                newStationeryToolStripMenuItem.Enabled = true;
                newStationeryToolStripMenuItem.Visible = true;
                newLabelToolStripMenuItem.Enabled = true;
                newLabelToolStripMenuItem.Visible = true;
                openToolStripMenuItem.Enabled = true;
                openToolStripMenuItem.Visible = true;
                newStationeryToolStripButton.Visible = true;
                newLabelToolStripButton.Visible = true;
                openToolStripButton.Visible = true;
                closeToolStripMenuItem.Visible = true;
            }
            else
            {
                newLabelToolStripMenuItem.Enabled = false;
                newLabelToolStripMenuItem.Visible = false;
                openToolStripMenuItem.Enabled = false;
                openToolStripMenuItem.Visible = false;
                newStationeryToolStripMenuItem.Enabled = false;
                newStationeryToolStripMenuItem.Visible = false;
                newStationeryToolStripButton.Visible = false;
                newLabelToolStripButton.Visible = false;
                openToolStripButton.Visible = false;
                // Save As is enabled only in this branch. The other branch leaves its state as it
                // was.
                saveAsToolStripMenuItem.Enabled = true;

                // In edit-only mode, Close is shown only once the design area holds a design.
                if (labelDesignArea.LabelDesign == null)
                    closeToolStripMenuItem.Visible = false;
                else
                    closeToolStripMenuItem.Visible = true;
            }
        }

        /// <summary>
        /// Check stand-alone
        /// </summary>
        private void CheckStandalone()
        {
            // This method changes only Enabled, never Visible. CheckMenuVisibilty also sets
            // newStationeryToolStripMenuItem.Enabled, so whichever of the two runs last decides
            // that item's state.
            if (noStandalone)
            {
                newStationeryToolStripButton.Enabled = false;
                newStationeryToolStripMenuItem.Enabled = false;
                editStationeryToolStripButton.Enabled = false;
                editStationeryToolStripMenuItem.Enabled = false;
            }
            else
            {
                newStationeryToolStripButton.Enabled = true;
                newStationeryToolStripMenuItem.Enabled = true;
                editStationeryToolStripButton.Enabled = true;
                editStationeryToolStripMenuItem.Enabled = true;
            }
        }

        /// <summary>
        /// Save design As
        /// </summary>
        public void SaveDesignAs()
        {
            // With no design loaded there is nothing to save, and the method returns silently.
            if (m_ApplicationData.LabelDesign == null) return;
            DialogResult result = DialogResult.OK;
            String fileName = "";
            // For an invalid design only Yes continues. No and Cancel both abort Save As, and
            // neither changes saveExit or applicationError.
            if (!m_ApplicationData.LabelDesign.IsValidLabel)
            {
                DialogResult r = CustomMessageBox.Show(this,
                    m_ApplicationData.LanguageResource.GetString("Label Design is not valid") + "\n\n"
                    + m_ApplicationData.LanguageResource.GetString("Save label design?"),
                    m_ApplicationData.LanguageResource.GetString("Label Design is not valid"),
                    MessageBoxButtons.YesNoCancel,
                    MessageBoxIcon.Warning,
                    MessageBoxDefaultButton.Button1,
                    m_ApplicationData.MBOption);
                if (r != DialogResult.Yes)
                                return;
            }
            // Pending edits in both property grids are committed before the dialog, so the copy
            // rendered below includes them.
            labelPropertyGrid.SaveChange();
            fieldPropertyGrid.SaveChange();

            SaveAsDialog sad = new SaveAsDialog(m_ApplicationData);
            sad.TopMost = true;
            sad.ScaleFile = m_ApplicationData.LabelDesign.ScaleFileName;
            sad.PrinterFile = m_ApplicationData.LabelDesign.PrinterFileName;
            // A preset saveAsFilename fixes the design name and locks the name field. The file
            // dialog is then skipped and the path is built from DataPath + LabelDesignDir + "\" +
            // that name.
            if (!String.IsNullOrEmpty(saveAsFilename))
            {
                sad.LabelDesignName = saveAsFilename;
                sad.LabelDesignNameEntryEnabled = false;
            }
            else
            {
                sad.LabelDesignNameEntryEnabled = true;
            }

            // The dialog supplies the design name and lets the scale and printer file names be
            // changed.
            result = sad.ShowDialog(this.ParentForm);

            if (result == DialogResult.OK)
            {
                if (String.IsNullOrEmpty(saveAsFilename))
                {
                    SaveFileDialog sd = new SaveFileDialog();
                    sd.ValidateNames = true;
                    sd.InitialDirectory = m_ApplicationData.DataPath + m_ApplicationData.LabelDesignDir;
                    sd.FileName = sad.LabelDesignName;
                    sd.Filter = @"LabelDesign files (*." 
                                + m_ApplicationData.DesignFileExtension + @")|*." + m_ApplicationData.DesignFileExtension;
                    // result is overwritten by the file dialog's outcome, so cancelling the file
                    // dialog skips the save at the check below.
                    result = sd.ShowDialog(this.ParentForm);
                    fileName = sd.FileName;
                }
                else
                {
                    fileName = m_ApplicationData.DataPath + m_ApplicationData.LabelDesignDir + "\\" + saveAsFilename;
                }

                // The extension is added when it is absent. For example, if DesignFileExtension
                // were "lbl", "Box" would become "Box.lbl", while "Box.lbl" stays unchanged.
                if (!fileName.EndsWith("." + m_ApplicationData.DesignFileExtension, StringComparison.Ordinal))
                {
                    fileName = fileName + "." + m_ApplicationData.DesignFileExtension;
                }

                if (result == DialogResult.OK)
                {
                    // The in-memory design takes the scale file, printer file and name from the
                    // dialog before it is written.
                    LabelDesign labelDesign = m_ApplicationData.LabelDesign;
                    labelDesign.ScaleFileName = sad.ScaleFile;
                    labelDesign.PrinterFileName = sad.PrinterFile;
                    labelDesign.LabelName = sad.LabelDesignName;
                    m_ApplicationData.SaveDesignAs = true;
                    try
                    {
                        // SavedAs is recorded before the work starts, and either catch replaces it
                        // with InternalError.
                        applicationError = ReturnCodes.SavedAs;
                        // A separate LabelDesignArea renders a copy of the design: the design is
                        // written to XML and read back into it. That copy's bitmap is the image
                        // saved with the file.
                        LabelDesignArea lda = new LabelDesignArea();
                        lda.SetApplicationData(m_ApplicationData);

                        // The copy takes the visible area's size, so its bitmap is rendered at the
                        // same dimensions.
                        lda.Size = labelDesignArea.Size;
                        // The 1x1 bitmap is only the image argument to ToXmlDocument, and it is
                        // disposed after the save.
                        Bitmap b = new Bitmap(1, 1);
                        lda.LabelDesign = LabelDesign.ReadXmlDocument(m_ApplicationData.LabelDesign.ToXmlDocument(b, String.Empty),
                            m_ApplicationData,
                            false);
                        Bitmap bitmap = lda.RetrieveLabelBitmap();
                        labelDesign.SaveLabelDesign(
                                fileName,
                                bitmap,
                                false,
                                String.Empty);

                        bitmap.Dispose();
                        b.Dispose();
                        lda.Dispose();
                        // After saving, the current design is closed and the new file is loaded,
                        // so the editor then works on the file at its new path.
                        CloseDesign();
                        LoadLabelDesign(fileName);
                    }
                    catch (XmlProcessingException e)
                    {
                        CustomMessageBox.Show(
                            e.Message,
                            m_ApplicationData.LanguageResource.GetString("Load Label design Error"),
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1,
                            m_ApplicationData.MBOption);
                        // A processing failure leaves the design open and sets InternalError.
                        applicationError = ReturnCodes.InternalError;
                        return;
                    }
                    catch (XmlValidationException e)
                    {
                        CustomMessageBox.Show( e.Message,
                            m_ApplicationData.LanguageResource.GetString("XML Validation Error"),
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1,
                            m_ApplicationData.MBOption);
                        applicationError = ReturnCodes.InternalError;
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Save design
        /// </summary>
        public void SaveDesign()
        {
            DialogResult result;
            if (m_ApplicationData.LabelDesign == null) return;
            // TextBoxLostFocus and both SaveChange calls run before the validity check, so pending
            // grid edits are part of the design that is checked and saved. GetScrollBarPosition is
            // also called at this point.
            fieldPropertyGrid.TextBoxLostFocus();
            labelPropertyGrid.SaveChange();
            fieldPropertyGrid.SaveChange();
            labelDesignArea.GetScrollBarPosition();
            if (!m_ApplicationData.LabelDesign.IsValidLabel)
            {
                result = CustomMessageBox.Show(this,
                    m_ApplicationData.LanguageResource.GetString("Label Design is not valid") + "\n\n"
                    + m_ApplicationData.LanguageResource.GetString("Save label design?"),
                    m_ApplicationData.LanguageResource.GetString("Label Design is not valid"),
                    MessageBoxButtons.YesNoCancel,
                    MessageBoxIcon.Warning,
                    MessageBoxDefaultButton.Button1,
                    m_ApplicationData.MBOption);
                // Cancel clears saveExit, so a pending exit is abandoned. Both this return and the
                // No return skip the undo clearing and the designSaved event further down.
                if (result == DialogResult.Cancel)
                {
                    saveExit = false;
                    return;
                }
                else if (result == DialogResult.No)
                {
                    // Choosing No while an exit is pending clears LabelChanged and tempsave and
                    // then calls ExitApplication. In every No case tempsave ends up false and
                    // nothing is saved here.
                    if (saveExit)
                    {
                        LabelChanged = false;
                        tempsave = false;
                        ExitApplication();
                    }
                    tempsave = false;
                    return;
                }
            }

            // A design with no file name yet goes through a file dialog, which suggests LabelName
            // as the file name. A design that has a file name takes the in-place branch.
            if (String.IsNullOrEmpty(m_ApplicationData.LabelDesign.DesignFileName))
            {
                MethodInvoker m = null;

                SaveFileDialog sd = new SaveFileDialog();
                sd.ValidateNames = true;
                sd.InitialDirectory = m_ApplicationData.DataPath + m_ApplicationData.LabelDesignDir;
                sd.Filter = @"LabelDesign files (*." 
                    + m_ApplicationData.DesignFileExtension + @")|*." + m_ApplicationData.DesignFileExtension;
                sd.FileName = m_ApplicationData.LabelDesign.LabelName;
                if (sd.ShowDialog(this.ParentForm) == DialogResult.OK)
                {
                    try
                    {
                        if (m == null)
                        {
                            // The label id is taken from the label grid attribute named
                            // designIDScreenName, when one exists, before saving. This means the
                            // file carries the id shown on screen.
                            m = delegate
                            {
                                //check for label id and updated label design
                                FieldAttributes atr = labelPropertyGrid.SelectedAttributes.GetAttributeByName(designIDScreenName);
                                if (atr != null)
                                {
                                    m_ApplicationData.LabelDesign.LabelId = atr.RetrieveScreenValue();
                                }
                                applicationError = ReturnCodes.Saved;
                                Bitmap bitmap = labelDesignArea.RetrieveLabelBitmap();

                                m_ApplicationData.LabelDesign.SaveLabelDesign(
                                    sd.FileName,
                                    bitmap);

                                bitmap.Dispose();
                                // LabelChanged is cleared only after SaveLabelDesign returns. When
                                // saveExit is set, exit follows straight after.
                                LabelChanged = false;
                                if (saveExit)
                                    ExitApplication();
                            };
                        }
                        m.DynamicInvoke();
                    }
                    catch (System.Reflection.TargetInvocationException tie)
                    {
                        // The three branches below test only the inner exception's simple type
                        // name. Each one shows the inner message and sets InternalError.
                        if (tie.InnerException.GetType().Name.Equals("XmlProcessingException"))
                        {
                            CustomMessageBox.Show(
                                tie.InnerException.Message,
                                m_ApplicationData.LanguageResource.GetString("Save Label design Error"),
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1,
                                m_ApplicationData.MBOption);
                            applicationError = ReturnCodes.InternalError;
                        }
                        else if (tie.InnerException.GetType().Name.Equals("FormatException"))
                        {
                            CustomMessageBox.Show(
                                tie.InnerException.Message,
                                m_ApplicationData.LanguageResource.GetString("Save Label design Error"),
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1,
                                m_ApplicationData.MBOption);
                            applicationError = ReturnCodes.InternalError;
                        }
                        else
                        {
                            CustomMessageBox.Show(
                                    tie.InnerException.Message,
                                    m_ApplicationData.LanguageResource.GetString("Save Label design Error"),
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error,
                                    MessageBoxDefaultButton.Button1,
                                    m_ApplicationData.MBOption);
                            applicationError = ReturnCodes.InternalError;
                        }
                    }
                }
                else
                {
                    // Cancelling the file dialog clears saveExit so a pending exit stops here.
                    // Execution still reaches the undo clearing and designSaved below.
                    saveExit = false;
                }
            }
            else
            {
                MethodInvoker m = null;
                try
                {
                    if (m == null)
                    {
                        // With an existing file and a pending exit, control goes to
                        // ExitApplication before any bitmap is rendered here, and ExitApplication
                        // then decides whether and how to save. Otherwise the design is saved in
                        // place and LabelChanged is cleared.
                        m = delegate
                        {
                            applicationError = ReturnCodes.Saved;
                            if (saveExit)
                            {
                                ExitApplication();
                                return;
                            }

                            Bitmap bitmap = labelDesignArea.RetrieveLabelBitmap();
                               m_ApplicationData.LabelDesign.SaveLabelDesign(bitmap);
                            bitmap.Dispose();
                            LabelChanged = false;
                        };
                    }
                    m.DynamicInvoke();
                }
                catch (System.Reflection.TargetInvocationException tie)
                {
                    // The same three-way handling as the first-save branch, with each case showing
                    // the inner message and recording InternalError.
                    if (tie.InnerException.GetType().Name.Equals("XmlProcessingException"))
                    {
                        CustomMessageBox.Show(
                            tie.InnerException.Message,
                            m_ApplicationData.LanguageResource.GetString("Save Label design Error"),
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1,
                            m_ApplicationData.MBOption);
                        applicationError = ReturnCodes.InternalError;
                    }
                    else if (tie.InnerException.GetType().Name.Equals("FormatException"))
                    {
                        CustomMessageBox.Show(
                            tie.InnerException.Message,
                            m_ApplicationData.LanguageResource.GetString("Save Label design Error"),
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1,
                            m_ApplicationData.MBOption);
                        applicationError = ReturnCodes.InternalError;
                    }
                    else
                    {
                        CustomMessageBox.Show(
                                tie.InnerException.Message,
                                m_ApplicationData.LanguageResource.GetString("Save Label design Error"),
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1,
                                m_ApplicationData.MBOption);
                        applicationError = ReturnCodes.InternalError;
                    }

                }

            }

            // clear undo history after save
            if (HistoryManager.RetrieveManager().HasUndo())
            {
                HistoryManager.RetrieveManager().Clear();
            }

            undoToolStripMenuItem.Enabled = false;
            undoToolStripButton.Enabled = false;

            // Subscribers get DesignFileName as it stands after the save steps above.
            if (designSaved != null)
                designSaved.Invoke(this, new EventArgsFilename(m_ApplicationData.LabelDesign.DesignFileName));
        }

        /// <summary>
        /// Exit application
        /// </summary>
        private void ExitApplication()
        {


            MethodInvoker m = null;

            // Layout is suspended for the whole exit sequence and resumed at the end, including
            // after a caught exception.
            this.SuspendLayout();

            try
            {
                if (m == null)
                {
                    m = delegate
                    {
                        // result starts as No. When nothing has changed, the form is therefore
                        // disposed without any prompt.
                        DialogResult result = DialogResult.No;

                        // The prompt and save logic run only when the shared data marks the label
                        // changed and a design exists. The bitmap is rendered once up front and is
                        // used by whichever save runs.
                        if (m_ApplicationData.LabelChanged && m_ApplicationData.LabelDesign != null)
                        {

                            Bitmap bitmap = labelDesignArea.RetrieveLabelBitmap();
                            labelDesignArea.GetScrollBarPosition();
                            // A question is asked unless this is a save-and-exit with an invalid
                            // design. That case goes to the else branch, which saves without
                            // asking.
                            if (!(saveExit) || m_ApplicationData.LabelDesign.IsValidLabel)
                            {
                                result = QuestionDialog(
                                    m_ApplicationData.LanguageResource.GetString("Save Design"),
                                    m_ApplicationData.LanguageResource.GetString("Save existing label design?"));

                                if (result == DialogResult.Yes)
                                {
                                    //check for label id
                                    FieldAttributes atr = labelPropertyGrid.SelectedAttributes.GetAttributeByName(designIDScreenName);
                                    if (atr != null)
                                    {
                                        m_ApplicationData.LabelDesign.LabelId = atr.RetrieveScreenValue();
                                    }

                                    // With no file name yet, a file dialog opens.
                                    // NewDesignFileName is suggested when set, otherwise
                                    // LabelName.
                                    if (String.IsNullOrEmpty(m_ApplicationData.LabelDesign.DesignFileName))
                                    {
                                        SaveFileDialog sd = new SaveFileDialog();
                                        sd.ValidateNames = true;
                                        sd.InitialDirectory = m_ApplicationData.DataPath + m_ApplicationData.LabelDesignDir;
                                        sd.Filter = @"LabelDesign files (*." 
                                            + m_ApplicationData.DesignFileExtension + @")|*." + m_ApplicationData.DesignFileExtension;

                                        if (String.IsNullOrEmpty(NewDesignFileName))
                                        {
                                            sd.FileName = m_ApplicationData.LabelDesign.LabelName;
                                        }
                                        else
                                        {
                                            sd.FileName = NewDesignFileName;
                                        }

                                        if (sd.ShowDialog(this.ParentForm) == DialogResult.OK)
                                        {
                                            try
                                            {
                                                //check for label id
                                                FieldAttributes myAtr = labelPropertyGrid.SelectedAttributes.GetAttributeByName(designIDScreenName);
                                                if (myAtr != null)
                                                {
                                                    m_ApplicationData.LabelDesign.LabelId = myAtr.RetrieveScreenValue();
                                                }

                                                // NewDesignLabelId, when set, overrides the id just
                                                // read from the grid.
                                                if (!String.IsNullOrEmpty(NewDesignLabelId))
                                                {
                                                    m_ApplicationData.LabelDesign.LabelId = NewDesignLabelId;
                                                }

                                                applicationError = ReturnCodes.Saved;
                                                // The design is saved with the bitmap rendered at
                                                // the start of the block.
                                                m_ApplicationData.LabelDesign.SaveLabelDesign(sd.FileName, bitmap);

                                                LabelChanged = false;
                                            }
                                            catch (XmlProcessingException e)
                                            {
                                                CustomMessageBox.Show(
                                                    e.Message,
                                                    m_ApplicationData.LanguageResource.GetString("Save Label design Error"),
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Error,
                                                    MessageBoxDefaultButton.Button1,
                                                    m_ApplicationData.MBOption);
                                                applicationError = ReturnCodes.InternalError;
                                                // A failed save keeps the form open, as a cancel does.
                                                result = DialogResult.Cancel;
                                            }
                                        }
                                        else
                                        {
                                            // Cancelling the file dialog clears saveExit and
                                            // keeps the form open.
                                            saveExit = false;
                                            // result Cancel keeps the form open at the dispose
                                            // check below.
                                            result = DialogResult.Cancel;
                                        }
                                    }
                                    else
                                    {
                                        // With an existing file the design is saved in place.
                                        // Exceptions from this call are not caught here and reach
                                        // the outer TargetInvocationException handler.
                                        m_ApplicationData.LabelDesign.SaveLabelDesign(bitmap);
                                    }

                                    // After Yes, Saved is recorded. Any other result that leaves
                                    // applicationError at Ok turns it into Canceled. For example,
                                    // a cancelled file dialog sets result to Cancel, so an Ok
                                    // outcome becomes Canceled.
                                    if (result == DialogResult.Yes)
                                        applicationError = ReturnCodes.Saved;
                                    if (applicationError == ReturnCodes.Ok)
                                        applicationError = ReturnCodes.Canceled;
                                }

                                else if (result == DialogResult.No)
                                {
                                    // Declining the save reports Saved when tempsave was set (and
                                    // clears tempsave), otherwise Ok.
                                    if (tempsave)
                                    {
                                        applicationError = ReturnCodes.Saved;
                                        tempsave = false;
                                    }
                                    else
                                    {
                                        applicationError = ReturnCodes.Ok;
                                    }
                                }

                            }
                            else
                            {
                                //check for label id
                                FieldAttributes atr = labelPropertyGrid.SelectedAttributes.GetAttributeByName(designIDScreenName);
                                // On a save-and-exit with an invalid design, the id is taken from
                                // the grid and the design is saved without a prompt. result stays
                                // No, so the form is disposed afterwards.
                                if (atr != null)
                                {
                                    m_ApplicationData.LabelDesign.LabelId = atr.RetrieveScreenValue();
                                }

                                m_ApplicationData.LabelDesign.SaveLabelDesign(bitmap);
                                
                            }
                            // The bitmap is disposed once whichever save branch ran has finished.
                            bitmap.Dispose();
                        }

                        // Only Yes or No closes the form. The handler is detached from the dock
                        // panel's ActiveDocumentChanged event before Dispose, and Cancel leaves
                        // the form open.
                        if (result == DialogResult.Yes || result == DialogResult.No)
                        {
                            if (this.DockPanel != null)
                            {
                                this.DockPanel.ActiveDocumentChanged -= AttachToParentDockPanel;
                            }
                            this.Dispose();
                        }
                    };
                }
                m.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException tie)
            {
                // Any exception thrown inside the delegate is shown with its inner message used as
                // a resource key, and the form stays open.
                CustomMessageBox.Show(
                    m_ApplicationData.LanguageResource.GetString(tie.InnerException.Message),
                    m_ApplicationData.LanguageResource.GetString("File Save Error"),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Asterisk,
                    MessageBoxDefaultButton.Button1,
                    m_ApplicationData.MBOption);
            }

            this.ResumeLayout();
        }



        /// <summary>
        /// Updates the title of this panel
        /// </summary>
        /// <param name="labelDesignName"></param>
        private void UpdateWindowTitle(string labelDesignName)
        {

            Application.ProductVersion.ToString();
            // The window title is the application name looked up in the language resource.
            String windowText = m_ApplicationData.LanguageResource.GetString(m_ApplicationData.ApplicationName);

            this.Text = windowText;

        }

    }
}
