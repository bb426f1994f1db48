/*
 * Builds the label designer form in two ways: creating a new design against a scale file, a
 * printer file and a stationery file, or opening an existing design file. The new-design
 * constructor runs its checks one after another: file existence, scale against printer, stationery
 * lookup, then printer against stationery. A failed check sets LabelError and shows a message
 * instead of throwing, so later checks still run and only the final setup block is skipped. Shared
 * state such as the language resource, message box options, stationery and touch mode lives in
 * m_ApplicationData. File and XML work runs inside delegates called through DynamicInvoke, so
 * errors arrive as TargetInvocationException and are unwrapped from InnerException.
 */
using System;
using DormeTo.Utilities;
using System.IO;
using System.Windows.Forms;
using System.Xml;
using System.Xml.XPath;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Drawing.Imaging;
using System.Globalization;
using System.Text;
using WeifenLuo.WinFormsUI.Docking;
using LabelDesigner.UI;
using System.Security.Permissions;
using System.Reflection;
using DevExpress.XtraEditors;

namespace LabelDesigner
{
    public partial class LabelDesignerForm : DockContent
    {
        /// <summary>
        /// Builds the form for a new design. Callers may pass bare names, because the design,
        /// printer and scale names get their extensions added here. If the user cancels the
        /// stationery dialog, the default settings still run but no label is created.
        /// </summary>
        public LabelDesignerForm(string scaleFile, string printerFile, string stationeryFile, string stationeryName,
                                 string designFileName, string designName, string language, string designId,
                                 bool splashScreen, bool editOnly, bool hideMenu, bool touchMode)
        {
            // Created before DoInitialSettings, which can return early on a language-file error,
            // so the audit log exists either way.
            auditLog = new AuditLog(m_ApplicationData);

            DoInitialSettings(splashScreen, language, m_ApplicationData.MPMode, touchMode);

            // The ordinal check is case-sensitive, so "Bread.AWX" becomes "Bread.AWX.awx". The two
            // .xml checks below behave the same way.
            if (!designFileName.EndsWith(".awx", StringComparison.Ordinal))
            {
                designFileName += ".awx";
            }

            if (!printerFile.EndsWith(".xml", StringComparison.Ordinal))
            {
                printerFile += ".xml";
            }

            if (!scaleFile.EndsWith(".xml", StringComparison.Ordinal))
            {
                scaleFile += ".xml";
            }           
            
            if (String.IsNullOrEmpty(designName))
            {
                // This runs after the extension is added. With designFileName "Labels\Bread.awx",
                // or a bare "Bread", and no name given, the design name becomes "Bread".
                designName = Path.GetFileNameWithoutExtension(designFileName);
            }

            try
            {
                // Only rooted paths are checked, so a relative name such as "Bread.awx" skips the
                // directory test. An exception from Path or Directory, for example from invalid
                // path characters, arrives as TargetInvocationException and is reported by the
                // catch below.
                MethodInvoker designFileInvoker = delegate
                {
                    if (Path.IsPathRooted(designFileName) && !Directory.Exists(Path.GetDirectoryName(designFileName)))
                    {
                        SplashScreen.Close();
                        traceLog.WriteError("Create New Label Initaliser <12345> Path " + designFileName + " not correct");
                        CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString(m_ApplicationData.LanguageResource.GetString("Path") + " " + designFileName + " " + m_ApplicationData.LanguageResource.GetString("not correct")),
                            m_ApplicationData.LanguageResource.GetString("Label Designer"),
                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                        LabelError = true;
                    }
                };
                designFileInvoker.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException exception)
            {
                // Unlike the other failures, this path does not set LabelError, so loading
                // continues after the message.
                SplashScreen.Close();
                traceLog.WriteError("Usage LabelDesigner -new_design <12345> " + exception.InnerException.Message);
                CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString(exception.InnerException.Message),
                    m_ApplicationData.LanguageResource.GetString("Label Designer"),
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
            }

            // The scale and printer files are checked separately so that both can be reported. The
            // compatibility check below still runs on a missing file, and its read error produces
            // a further message.
            if (!File.Exists(scaleFile))
            {
                SplashScreen.Close();
                traceLog.WriteError(m_ApplicationData.LanguageResource.GetString("File") + " " + Path.GetFileName(scaleFile) + " " +
                    m_ApplicationData.LanguageResource.GetString("does not exist") + "\n\nLocation : " + Path.GetDirectoryName(scaleFile));
                CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("File") + " " + Path.GetFileName(scaleFile) + " " +
                    m_ApplicationData.LanguageResource.GetString("does not exist") + "\n\nLocation : " + Path.GetDirectoryName(scaleFile), m_ApplicationData.LanguageResource.GetString("Label Designer"),
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                LabelError = true;
            }
            if (!File.Exists(printerFile))
            {
                SplashScreen.Close();
                traceLog.WriteError(m_ApplicationData.LanguageResource.GetString("File") + " " + Path.GetFileName(printerFile) + " " +
                    m_ApplicationData.LanguageResource.GetString("does not exist") + "\n\nLocation : " + Path.GetDirectoryName(printerFile));
                CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("File") + " " + Path.GetFileName(printerFile) + " " +
                    m_ApplicationData.LanguageResource.GetString("does not exist") + "\n\nLocation : " + Path.GetDirectoryName(printerFile), m_ApplicationData.LanguageResource.GetString("Label Designer"),
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                LabelError = true;
            }

            // On failure Dispose runs Dispose(bool) below, which also sets ExitApplication. The
            // constructor then carries on with the remaining steps.
            bool compatilbility = CheckScalePrinterCompatilbility(scaleFile, printerFile);
            if (!compatilbility)
            {
                SplashScreen.Close();
                Dispose();
                traceLog.WriteError(m_ApplicationData.LanguageResource.GetString("The selected printer file") + " " + Path.GetFileName(printerFile) + " " +
                    m_ApplicationData.LanguageResource.GetString("is not compatible with scale file") + " " + Path.GetFileName(scaleFile));
                CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("The selected printer file") + " " + Path.GetFileName(printerFile) + " " +
                    m_ApplicationData.LanguageResource.GetString("is not compatible with scale file") + " " + Path.GetFileName(scaleFile), m_ApplicationData.LanguageResource.GetString("Label Designer"),
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                LabelError = true;
            }

            // With no stationery file given, the path is built from the application data folders.
            // The .xml suffix is added below only when the stationery still has to be loaded.
            if (String.IsNullOrEmpty(stationeryFile))
            {
                stationeryFile = m_ApplicationData.DataPath + m_ApplicationData.StationeryDir + "\\" + m_ApplicationData.StationeryFileName;
            }

            // An already loaded LabelStationery is reused as is. In that case stationeryFile is
            // not normalized or loaded, though it is still passed to the compatibility check and
            // to CreateNewLabel.
            if (m_ApplicationData.LabelStationery == null)
            {
                if (!stationeryFile.EndsWith(".xml", StringComparison.Ordinal))
                {
                    stationeryFile += ".xml";
                }
                m_ApplicationData.LabelStationery = new LabelStationery(stationeryFile, m_ApplicationData);
            }

            DialogResult dialogResult = DialogResult.OK;
            bool continueLoading = true;

            // An unknown stationery name opens NewLabelForm. On OK, the name the dialog returns
            // replaces stationeryName.
            if (!m_ApplicationData.LabelStationery.GetLabel(stationeryName))
            {
                SplashScreen.Close();

                CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("Label stationery") + " " + stationeryName + " " +
                    m_ApplicationData.LanguageResource.GetString("not defined in stationery file\nSelect another stationery"), m_ApplicationData.LanguageResource.GetString("Label Designer"),
                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);

                NewLabelForm newLabel = new NewLabelForm(designFileName, scaleFile, printerFile, m_ApplicationData);

                dialogResult = newLabel.ShowDialog();

                if (dialogResult == DialogResult.OK)
                {
                    stationeryName = newLabel.RetrieveStationeryName();
                }
                else // reload original stationery from file in order to remove new labels
                {
                    // The reload uses the default stationery path from application data, not the
                    // stationeryFile argument. Setting continueLoading to false skips the
                    // printer-stationery check while LabelError stays unset.
                    m_ApplicationData.LabelStationery = null;
                    m_ApplicationData.LabelStationery = new LabelStationery(m_ApplicationData.DataPath + m_ApplicationData.StationeryDir + "\\"
                                                                                         + m_ApplicationData.StationeryFileName, m_ApplicationData);
                    continueLoading = false;
                }
            }

            if (continueLoading)
            {
                // Uses the stationeryName that the dialog may have replaced above.
                compatilbility = CheckPrinterStationeryCompatibility(printerFile, stationeryFile, stationeryName);
                if (!compatilbility)
                {
                    SplashScreen.Close();
                    Dispose();
                    traceLog.WriteError(m_ApplicationData.LanguageResource.GetString("The selected stationery") + " " + stationeryName + " " +
                        m_ApplicationData.LanguageResource.GetString("is not compatible with printer file") + " " + Path.GetFileName(printerFile));
                    CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("The selected stationery") + " " + stationeryName + " " +
                        m_ApplicationData.LanguageResource.GetString("is not compatible with printer file") + " " + Path.GetFileName(printerFile),
                        m_ApplicationData.LanguageResource.GetString("Label Designer"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                    LabelError = true;
                }
            }

            // set final default settings
            if (!LabelError)
            {
                // The design file name is passed empty here because the design is created by
                // CreateNewLabel below rather than loaded.
                SetDefaultSettings(scaleFile, printerFile, stationeryFile, "");
                saveAsToolStripMenuItem.Visible = false;
                saveAsToolStripButton.Visible = false;

                this.editOnly = editOnly;

                MenuHidden = hideMenu;
                ShowHideMenu(hideMenu);

                if (!string.IsNullOrEmpty(designFileName))
                {
                    if (!LabelError)
                    {
                        // NewDesignFileName, NewDesignName and NewDesignLabelId hold values only
                        // while CreateNewLabel runs. They are cleared afterwards, so they are
                        // empty once construction ends.
                        NewDesignFileName = designFileName;
                        NewDesignName = designName;
                        NewDesignLabelId = designId;
                        if (dialogResult == DialogResult.OK)
                        {
                            CreateNewLabel(designFileName, scaleFile, printerFile, stationeryFile, stationeryName, NewDesignName, designId);
                        }

                        NewDesignFileName = "";
                        NewDesignName = "";
                        NewDesignLabelId = "";
                    }
                }
            }
        }

        /// <summary>
        /// Builds the form to open an existing design. There are no file or compatibility checks on
        /// this path. Scale and printer files are passed empty to SetDefaultSettings, and the
        /// design file goes to both SetDefaultSettings and LoadLabelDesign.
        /// </summary>
        public LabelDesignerForm(string designFileName, string stationeryFileName, string language,
                                 bool splashScreen, bool editOnly, bool hideMenu, bool touchMode, List<string> additionalFonts)
        {
            auditLog = new AuditLog(m_ApplicationData);

            // TouchMode is set here and again inside DoInitialSettings to the same value.
            m_ApplicationData.TouchMode = touchMode;
            m_AdditionalFonts = additionalFonts;

            DoInitialSettings(splashScreen, language, m_ApplicationData.MPMode, touchMode);
            
            SetDefaultSettings("", "", stationeryFileName, designFileName);

            saveAsToolStripMenuItem.Visible = false;
            saveAsToolStripButton.Visible = false;
           
            SetEditOnly(editOnly);

            MenuHidden = hideMenu;
            ShowHideMenu(hideMenu);

            if (!string.IsNullOrEmpty(designFileName))
            {
                try
                {
                    // A failure in LoadLabelDesign reaches the caller as the
                    // TargetInvocationException itself, with the real error in InnerException,
                    // because the catch rethrows it.
                    MethodInvoker designFileInvoker = delegate
                    {
                        LoadLabelDesign(designFileName);
                    };
                    designFileInvoker.DynamicInvoke();                   
                }
                catch (System.Reflection.TargetInvocationException exception)
                {
                    throw(exception);
                }
            }
        }

        /// <summary>
        /// An error while loading the language file returns early. In that case TouchControls, the
        /// splash screen and the touch or normal scroll-bar settings are not set up.
        /// </summary>
        public void DoInitialSettings(bool splashScreen, string language, bool mpMode, bool touchMode)
        {
            // Right-to-left forms get right-aligned, right-to-left reading message boxes. Every
            // CustomMessageBox call in this class passes MBOption.
            if (this.RightToLeft == RightToLeft.Yes)
            {
                m_ApplicationData.MBOption = MessageBoxOptions.RightAlign | MessageBoxOptions.RtlReading;
            }

            try
            {
                // LanguageName is set before the resource is built from DataPath, LanguageDir and
                // LanguageFileName.
                MethodInvoker loadLanguageFile = delegate
                {
                    m_ApplicationData.LanguageName = language;
                    m_ApplicationData.LanguageResource = new LanguageResource(m_ApplicationData.DataPath + m_ApplicationData.LanguageDir + "\\" + m_ApplicationData.LanguageFileName, m_ApplicationData);
                };
                loadLanguageFile.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException exception)
            {
                // The type is matched by its simple name only, so a type with that name from any
                // namespace takes this branch.
                if (exception.InnerException.GetType().Name.Equals("XmlProcessingException"))
                {
                    traceLog.WriteWarning("Language file error " + exception.InnerException.Message);
                    CustomMessageBox.Show("Language file " + m_ApplicationData.LanguageFileName + "\n contains the following error:\n" + exception.InnerException.Message, "Language file error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                    return;
                }

                if (exception.InnerException.GetType().Name.Equals("DuplicateKeyException"))
                {
                    string exceptionMessage = exception.InnerException.Message;
                    // Long duplicate-key lists are cut at the first comma at or after position
                    // 255 (kept whole when there is none), and a pointer to the log is added. The
                    // log keeps the full list.
                    if (exceptionMessage.Length > 255)
                    {
                        // For a 300-character message with commas at positions 240 and 270, the
                        // search starts at 255 and the cut is made at 270. A 300-character message
                        // with no comma after 255 stays whole but still gets the log note.
                        int cutIndex = exceptionMessage.IndexOf(",", 255, StringComparison.Ordinal);
                        exceptionMessage = exceptionMessage.Substring(0, cutIndex >= 0 ? cutIndex : exceptionMessage.Length);
                        exceptionMessage = exceptionMessage + "\n\n" + m_ApplicationData.LanguageResource.GetString("See log for more details");
                    }
                    // Commas become line breaks so that each duplicate key shows on its own line.
                    // The log gets the untruncated list in the same form.
                    exceptionMessage = exceptionMessage.Replace(",", "\n");
                    traceLog.WriteWarning("Language file error " + exception.InnerException.Message.Replace(",", "\n"));
                    CustomMessageBox.Show("Language file " + m_ApplicationData.LanguageFileName + " contains the following duplicate keys:\n" + exceptionMessage, "Language file error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                    return;
                }
                // Any other language-file error shows a generic message and logs the full inner
                // exception with its stack trace.
                CustomMessageBox.Show(null, "See log.txt for more information", "LabelDesigner XML Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                traceLog.WriteError(exception.InnerException.ToString() + " " + exception.InnerException.StackTrace);  
                return;                   
            }

            m_ApplicationData.TouchControls = new TouchControls(m_ApplicationData);
            
            if (splashScreen)
            {
                // The splash form is held only in this local variable. Refresh paints it at once,
                // before the rest of construction runs.
                SplashScreen splash = new SplashScreen();
                splash.Visible = true;
                splash.BringToFront();
                splash.Refresh();
            }

            m_ApplicationData.TouchMode = touchMode;
            // Dispose resets ScrollBarSetting to normal mode whichever mode is chosen here.
            if (m_ApplicationData.TouchMode)
            {
                ScrollBarSetting.Settings.TouchModeSetting();
            }
            else
            {
                ScrollBarSetting.Settings.NormalModeSetting();
            }
        }

        /// <summary>
        /// Creates the design surface and wires its events to this form's handlers.
        /// GetDockItemFromString returns the stored labelDesignArea for
        /// "LabelDesigner.LabelDesignArea", so it returns null until this has run.
        /// </summary>
        private void SetupLabelDesignArea()
        {
            labelDesignArea = new LabelDesignArea();
            labelDesignArea.SetApplicationData(m_ApplicationData);
            labelDesignArea.Dock = DockStyle.Fill;
            // Starts with no design, zoom 1.0, feed direction 0, rulers on and snap off.
            // DockAreas.Document with end-user docking off keeps the surface in the document area.
            labelDesignArea.FeedDirection = 0.0f;
            labelDesignArea.LabelDesign = null;
            labelDesignArea.Location = new System.Drawing.Point(0, 0);
            labelDesignArea.Name = "labelDesignArea";
            labelDesignArea.RulersVisible = true;
            labelDesignArea.Size = new System.Drawing.Size(798, 422);
            labelDesignArea.SnapToGrid = false;
            labelDesignArea.TabIndex = 22;
            labelDesignArea.TabStop = false;
            labelDesignArea.Zoom = 1.0f;
            labelDesignArea.DockAreas = DockAreas.Document;
            labelDesignArea.AllowEndUserDocking = false;
            labelDesignArea.FieldDragDrop += new EventHandler(labelDesignArea_FieldDragDrop);
            labelDesignArea.PointerMoved += new EventHandler<MouseEventArgs>(labelDesignArea_PointerMoved);
            labelDesignArea.MouseEnter += new EventHandler(labelDesignArea_MouseEnter);
            labelDesignArea.PointerDown += new EventHandler(labelDesignArea_PointerDown);
            labelDesignArea.MouseLeave += new EventHandler(labelDesignArea_MouseLeave);
            labelDesignArea.FieldChanged += new EventHandler<FieldSelectedEventArgs>(labelDesignArea_FieldChanged);
        }

        /// <summary>
        /// Check that the printer in the desiner is the printer name the scale is set up to print to
        /// </summary>
        private bool CheckScalePrinterCompatilbility(string ScaleFile, string PrinterFile)
        {
            // The first document loaded is ScaleFile; its root scale_name attribute is compared
            // with the scale attribute of a root PRINTER element in PrinterFile. For scale_name
            // "S1", a printer file rooted at PRINTER with scale "S1" gives true. An empty or
            // absent attribute gives false.
            ReturnInvoker<bool> isCompatible = delegate
            {

                XmlDocument printerDoc = new XmlDocument();
                using (XmlTextReader printerReader = new XmlTextReader(ScaleFile))
                {
                    // A null XmlResolver stops the reader from resolving external resources, such
                    // as DTDs, that the file refers to.
                    printerReader.XmlResolver = null;
                    printerDoc.Load(printerReader);
                }
                XmlElement root = printerDoc.DocumentElement;
                string printerModel = root.GetAttribute("scale_name");

                if (printerModel != null)
                {
                    XPathDocument doc;
                    using (XmlTextReader printerFileReader = new XmlTextReader(PrinterFile))
                    {
                        printerFileReader.XmlResolver = null;
                        doc = new XPathDocument(printerFileReader);
                    }
                    XPathNavigator nav = doc.CreateNavigator();
                    if (String.IsNullOrEmpty(printerModel))
                        return false;

                    // The model is placed between single quotes in the XPath, so a scale_name
                    // containing a quote makes Compile throw. That reaches the catch below, and
                    // the check returns false.
                    XPathExpression counterResult = nav.Compile("/PRINTER[@scale='" + printerModel + "']");
                    XPathNodeIterator it = nav.Select(counterResult);

                    if (it.Count > 0)
                        return true;
                    else
                        return false;
                }
                else
                {
                    return false;
                }

            };
            // Any read or parse error, such as a missing file, is logged, shown and treated as
            // incompatible.
            try
            {
                return (bool)isCompatible.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException exception)
            {
                traceLog.WriteError(exception.InnerException.ToString() + " " + exception.InnerException.StackTrace);
                CustomMessageBox.Show(null, exception.InnerException.Message, m_ApplicationData.LanguageResource.GetString("LabelDesigner XML Error"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                return false;
            }
        }

        /// <summary>
        /// Check to see if the stationery the user has chosen is to big to fit through the printer format
        /// </summary>
        /// <returns>true if compatible</returns>
        private bool CheckPrinterStationeryCompatibility(string PrinterFile, string StationeryFile, string StationeryName)
        {
            // Compatible when the printer's CW value is at least the stationery's ROLL_WIDTH, both
            // divided by 100. CW 10000 and ROLL_WIDTH 8000 give 100 and 80, so true. A missing CW
            // with any positive roll width gives false, and both missing gives 0 >= 0, so true.
            ReturnInvoker<bool> isCompatible = delegate
            {
                float tempCW = 0f;
                float tempRW = 0f;

                //get chain wdith from printer file. If it isn't there, it will be left as 0
                XmlDocument printerDoc = new XmlDocument();
                using (XmlTextReader printerReader = new XmlTextReader(PrinterFile))
                {
                    printerReader.XmlResolver = null;
                    printerDoc.Load(printerReader);
                }
                XmlNode cw = printerDoc.SelectSingleNode("PRINTER/CW");
                if (cw != null)
                {
                    // Invariant culture reads "80.5" as 80.5 whatever the machine's culture is;
                    // after the division it is 0.805.
                    tempCW = float.Parse(cw.InnerText, CultureInfo.InvariantCulture) / 100;
                }
                else
                {
                    tempCW = 0;
                }

                //get roll width from stationery file. If it isn't there, it will be left as 0
                XmlDocument stationeryDoc = new XmlDocument();
                using (XmlTextReader stationeryReader = new XmlTextReader(StationeryFile))
                {
                    stationeryReader.XmlResolver = null;
                    stationeryDoc.Load(stationeryReader);
                }
                // The stationery is found by its name attribute under LABELS, and an unknown name
                // leaves the roll width at 0.
                XmlNode rw = stationeryDoc.SelectSingleNode("LABELS/STATIONERY[@name='" + StationeryName + "']/ROLL_WIDTH");
                if (rw != null)
                {
                    tempRW = float.Parse(rw.InnerText, CultureInfo.InvariantCulture) / 100;
                }
                else
                {
                    tempRW = 0;
                }

                // Both documents are cleared only after the two values have been read.
                printerDoc.RemoveAll();
                stationeryDoc.RemoveAll();

                if (tempCW >= tempRW)
                    return true;
                else
                    return false;
            };
            // Errors from reading either file arrive wrapped in TargetInvocationException. They
            // are shown, and the stationery is counted as incompatible.
            try
            {
                return (bool)isCompatible.DynamicInvoke();
            }
            catch (XmlProcessingException en)
            {
                throw new XmlProcessingException(en.Message);
            }
            catch (System.Reflection.TargetInvocationException exception)
            {
                CustomMessageBox.Show(null, exception.InnerException.Message, m_ApplicationData.LanguageResource.GetString("Load Stationery Error"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                return false;
            }
        }

        /// <summary>
        /// The constructors call this after storing the same flag in MenuHidden.
        /// </summary>
        public void ShowHideMenu(bool hideMenu)
        {
            if (hideMenu)
            {
                MainMenuStrip.Visible = false;
            }
            else
            {
                MainMenuStrip.Visible = true;
            }
        }

        /// <summary>
        /// Maps a persisted pane type name to the existing pane instance, matching the docking
        /// library's content deserialization callback. Unknown names, or a pane not yet created,
        /// give null.
        /// </summary>
        private IDockContent GetDockItemFromString(string persistString)
        {
            switch (persistString)
            {
                case "LabelDesigner.LabelDesignArea":
                    {
                        return labelDesignArea;
                    }
                case "LabelDesigner.UI.FieldsTabContainer":
                    {
                        return ftc;
                    }
                case "LabelDesigner.UI.AttributesTabContainer":
                    {
                        return atc;
                    }
            }
            return null;
        }

        /// <summary>
        /// Also reached from the new-design constructor when a compatibility check fails.
        /// Everything before the disposing test runs on both the Dispose and the finalizer paths.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            StopToolTipTimer();

            // ExitApplication is set and scroll bars return to normal mode every time the form is
            // disposed.
            m_ApplicationData.ExitApplication = true;
            ScrollBarSetting.Settings.NormalModeSetting();

            // When the form is not docked in a DockPanel, the Windows taskbar window, class
            // Shell_TrayWnd, is shown or hidden according to taskbarStatus.
            if (DockPanel == null)
            {
                IntPtr handle = NativeMethods.FindWindow("Shell_TrayWnd", "");
                if (taskbarStatus)
                {
                    NativeMethods.ShowWindow(handle, SW_SHOW);
                }
                else
                {
                    NativeMethods.ShowWindow(handle, SW_HIDE);
                }
            }

            // Only the explicit Dispose path releases the tooltip text object, and only when one
            // was created.
            if (disposing)
            {
                if (TTipText != null)
                {
                    TTipText.Dispose();
                }
            }

            base.Dispose(disposing);
        }
    }
}
