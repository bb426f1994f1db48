/*
 * Builds the main label-design window as a dockable document. The constructor stores the touch, MP
 * and measurement settings in the form's ApplicationData, then SetDefaultSettings does the rest of
 * the setup: it creates the field and attribute tab containers, builds the controls, wires their
 * events back to this form, docks the panes, loads language text and stationery, and records
 * screen DPI. Ctrl shortcuts from the menu are gathered into a key table, so keystrokes caught
 * inside the tab containers are routed through CallBack to the matching menu item. Once the form
 * sits in a dock panel, it follows the panel's active document: it drops its menu shortcuts and
 * may hide floating panes when another document is active, and restores both when it becomes
 * active again.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Text;
using System.Reflection;
using System.Windows.Forms;
using System.Runtime.InteropServices;

using WeifenLuo.WinFormsUI.Docking;

using LabelDesigner.Properties;
using LabelDesigner.UI;

namespace LabelDesigner
{
    [ComVisible(false)]
    public partial class LabelDesignerForm : DockContent
    {
        private TraceLog traceLog = new TraceLog("LabelDesignerForm");
        private const int SW_HIDE = 0;
        private const int SW_SHOW = 1;
        /// <summary>
        /// 0xB is the Win32 WM_SETREDRAW message number, the message that turns a window's
        /// repainting off and on.
        /// </summary>
        private const int WM_SETREDRAW = 0xB;

        /// <summary>
        /// The same text is the first key SetDefaultSettings adds to MappingValues, where it maps
        /// to "labelId".
        /// </summary>
        private string designIDScreenName = "Label Format ID";

        private System.Windows.Forms.ToolBarButton printPreviewTBButton;
        private System.Windows.Forms.ToolBarButton rulerTBButton;
        private System.Windows.Forms.StatusBar statusBar1;
        private System.Windows.Forms.StatusBarPanel CursorPositionStatusBarPanel;
        private System.Windows.Forms.StatusBarPanel ZoomLevelStatusBarPanel;
        private System.Windows.Forms.StatusBarPanel LabelStatusBarPanel;
        private System.Windows.Forms.StatusBarPanel ScaleStatusBarPanel;
        private System.Windows.Forms.StatusBarPanel PrinterStatusBarPanel;

        private string saveAsFilename = "";
        private string designID = "";

        private PropertyPane fieldPropertyGrid;
        private PropertyPane labelPropertyGrid;
        private System.Windows.Forms.StatusBarPanel FieldNameStatusBarPanel;

        private LabelDesignArea labelDesignArea;

        private AuditLog auditLog;
        private bool copied;

        private bool showRule = true;

        private bool snapTo;
        private bool saveExit;
        private bool disableTouch;
        private bool noStandalone;
        private bool editOnly;

        /// <summary>
        /// Zoom in percent, where 100 is actual size; SetDefaultSettings resets it to 100 along
        /// with ApplicationData.Zoom and the design area's Zoom.
        /// </summary>
        private float zoom = 100f;

        private System.Windows.Forms.ToolBarButton removeTracingImageToolBarButton;
        private System.Windows.Forms.ToolBarButton tracingImageToolBarButton;
        /// <summary>
        /// Set to a 1000 ms interval with FocusTimeTick attached in SetDefaultSettings, but not
        /// started there.
        /// </summary>
        private System.Windows.Forms.Timer focusTimer = new System.Windows.Forms.Timer();

        private LabelRotation labrotation = new LabelRotation();

        /// <summary>
        /// Set to InternalError when SetupForm fails on the language file; construction carries on
        /// afterwards, so the form still opens.
        /// </summary>
        private LabelDesignerForm.ReturnCodes applicationError;

        private System.Windows.Forms.TabControl fieldsTabControl;
        private LabelDesigner.UI.FieldList fieldList;

        private bool FullScreen;


        private int formWidth;
        private int formHeight;
        private int formTop;
        private int formLeft;

        /// <summary>
        /// Static, so every form instance shares it and the value passed to the most recently
        /// constructed form wins.
        /// </summary>
        private static bool _maximize;

        private bool menuHidden;
        /// <summary>
        /// Backing delegate for DesignSaved; the event accessors change it only through
        /// Interlocked.CompareExchange.
        /// </summary>
        private EventHandler designSaved;
        private string openFileName = "";
        private string newDesignFileName = "";
        private string newDesignName = "";
        private string newDesignLabelId = "";
        private System.Windows.Forms.ToolBarButton tempTB = new System.Windows.Forms.ToolBarButton();
        private bool tempkeyvalue = true;
        private bool tempsave = false;
        private System.Windows.Forms.ToolStripItem tb;

        private LabelDesigner.UI.LabelFieldList labelFieldList;
        private System.Windows.Forms.StatusBarPanel LabelSizeStatusBarPanel;
        private System.Windows.Forms.TabControl attributesTabControl;
        private DockPanel mainDockPanel;

        /// <summary>
        /// Static, so a single list is shared by every form instance.
        /// </summary>
        public static List<string> m_AdditionalFonts;
        /// <summary>
        /// Both containers are created in SetDefaultSettings; the form then caches their tab
        /// controls, field lists and property grids in its own fields.
        /// </summary>
        private LabelDesigner.UI.FieldsTabContainer ftc;
        private LabelDesigner.UI.AttributesTabContainer atc;

        /// <summary>
        /// Makes sure ActiveDocumentChanged is subscribed only once, even though DockStateChanged
        /// can fire many times.
        /// </summary>
        private bool handlerAttached;
        private System.Threading.Thread thToolTip;
        private bool tmrRunning;

        /// <summary>
        /// Delegate event handler to sent the event to Delegator
        /// </summary>
        public event EventHandler DesignSaved
        {
            // This is a lock-free subscribe. Combine with the delegate that was read, then publish
            // only if designSaved has not changed in the meantime. If another thread swapped designSaved,
            // CompareExchange returns the newer value and the loop retries against it, so no
            // concurrent subscription is lost.
            add
            {
                EventHandler handler = designSaved;
                EventHandler assumed;

                do
                {
                    assumed = handler;
                    EventHandler newHandler = (EventHandler)System.Delegate.Combine(assumed, value);
                    // CompareExchange returns what designSaved held before the call, so a result
                    // equal to assumed means this thread's swap took effect.
                    handler = System.Threading.Interlocked.CompareExchange<EventHandler>(ref designSaved, newHandler, assumed);
                } while (handler != assumed);
            }
            // Same compare-and-swap loop as add, using Delegate.Remove; removing a handler that
            // was never added gives back the same list, the swap succeeds at once, and the loop
            // ends after one pass.
            remove
            {
                EventHandler handler = designSaved;
                EventHandler assumed;

                do
                {
                    assumed = handler;
                    EventHandler newHandler = (EventHandler)System.Delegate.Remove(assumed, value);
                    handler = System.Threading.Interlocked.CompareExchange<EventHandler>(ref designSaved, newHandler, assumed);
                } while (handler != assumed);
            }
        }

        /// <summary>
        /// Shared state for this form: the audit log, both tab containers and the stationery all
        /// receive this same instance.
        /// </summary>
        private ApplicationData m_ApplicationData = new ApplicationData();
        /// <summary>
        /// Maps a full key combination, modifiers included (e.g. Keys.Control | Keys.S), to its
        /// menu item. RegisterShortcutKeys fills it once at startup and CallBack reads it. Entries
        /// stay when ActiveFormChanged later sets ShortcutKeys to None, so CallBack can still click
        /// those items.
        /// </summary>
        private Dictionary<Keys, ToolStripMenuItem> m_keyHandlers = new Dictionary<Keys, ToolStripMenuItem>();

        /// <summary>
        /// The order matters: ApplicationData fields are set before DoInitialSettings reads them
        /// back, and SetEditOnly runs last, after SetDefaultSettings has created the controls. A
        /// single mpMode flag sets both TouchMode and MPMode.
        /// </summary>
        public LabelDesignerForm(bool splashScreen, bool editOnly, bool mpMode,
            string measurementType, bool maximize)
        {
            auditLog = new AuditLog(m_ApplicationData);
            m_ApplicationData.TouchMode = mpMode;
            m_ApplicationData.MPMode = mpMode;
            m_ApplicationData.MeasurementType = measurementType;
            _maximize = maximize;

            DoInitialSettings(splashScreen, m_ApplicationData.LanguageName,
                m_ApplicationData.MPMode, m_ApplicationData.TouchMode);
            SetDefaultSettings();
            SetEditOnly(editOnly);
        }

        /// <summary>
        /// With empty names the stationery falls back to the default path under DataPath, and the
        /// other three names become just ".xml", ".xml" and ".awx".
        /// </summary>
        private void SetDefaultSettings()
        {
            SetDefaultSettings("", "", "", "");
        }

        /// <summary>
        /// Registered with both tab containers. It acts only when the Control bit is set and the
        /// exact combination is in the table. For example, Ctrl+S clicks the menu item registered
        /// for Ctrl+S after Activate brings this form to the front; keys without Control are
        /// ignored.
        /// </summary>
        private void CallBack(Keys keys)
        {
            if ((keys & Keys.Control) == Keys.Control && m_keyHandlers.ContainsKey(keys) && m_keyHandlers[keys] != null)
            {
                Activate();
                m_keyHandlers[keys].PerformClick();
            }
        }

        /// <summary>
        /// Recursive, depth-first walk: non-menu entries such as separators are skipped, and a
        /// parent registers before its children. With duplicate shortcuts the first item found
        /// wins, because the ContainsKey check keeps Dictionary.Add from throwing.
        /// </summary>
        private void RegisterShortcutKeys(ToolStripItemCollection items)
        {
            foreach (ToolStripItem item in items)
            {
                ToolStripMenuItem menuItem = item as ToolStripMenuItem;
                if (menuItem == null)
                    continue;

                if (menuItem.ShortcutKeys != Keys.None && !m_keyHandlers.ContainsKey(menuItem.ShortcutKeys))
                    m_keyHandlers.Add(menuItem.ShortcutKeys, menuItem);

                if (menuItem.DropDownItems.Count > 0)
                    RegisterShortcutKeys(menuItem.DropDownItems);
            }
        }

        /// <summary>
        /// Must run after construction starts and before SetEditOnly. RegisterShortcutKeys comes
        /// after InitializeComponent, which builds the menu it walks. Language errors from
        /// SetupForm are caught here and reported, not rethrown, so the rest of the setup still
        /// runs.
        /// </summary>
        private void SetDefaultSettings(
            string scaleFileName,
            string printerFileName,
            string stationeryFileName,
            string designFileName)
        {

            // A GridSize of zero or less is ignored, and ApplicationData keeps its own grid width.
            if (Settings.Default.GridSize > 0)
                m_ApplicationData.GridWidth = Settings.Default.GridSize;
            m_ApplicationData.SnapToGrid = Settings.Default.SnapToGrid;

            ftc = new LabelDesigner.UI.FieldsTabContainer(m_ApplicationData);
            atc = new LabelDesigner.UI.AttributesTabContainer(m_ApplicationData);
            // Keystrokes the containers receive come back through CallBack, letting menu shortcuts
            // work while a pane has focus.
            atc.RegisterCallback(CallBack);
            ftc.RegisterCallback(CallBack);

            focusTimer.Interval = 1000;
            focusTimer.Tick += new System.EventHandler(FocusTimeTick);

            InitializeComponent();
            RegisterShortcutKeys(mainMenuStrip.Items);

            SetupLabelDesignArea();

            TTipText = new CustomToolTip();
            TTipText.TipText = "";
            TTipText.PopupOnDemand = true;
            TTipText.ForeColor = System.Drawing.SystemColors.ControlText;
            TTipText.BackColor = System.Drawing.SystemColors.Info;
            TTipText.TipFont = new System.Drawing.Font("Microsoft Sans Serif", 8);


            // The tab controls, lists and grids belong to the containers; the form keeps
            // references to them and subscribes to their events.
            fieldsTabControl = ftc.TabControl;
            fieldsTabControl.SelectedIndexChanged += fieldsTabControl_SelectedIndexChanged;
            attributesTabControl = atc.TabControl;
            attributesTabControl.SelectedIndexChanged += attributesTabControl_SelectedIndexChanged;

            fieldList = ftc.FieldList;
            labelFieldList = ftc.LabelFieldList;
            labelFieldList.ListBoxSelectionChanged += ListBox_SelectionChanged;
            labelFieldList.ListBoxKeyDown += labelFieldList_KeyDown;

            fieldPropertyGrid = atc.FieldPropertyGrid;
            fieldPropertyGrid.AttributeChanged += fieldPropertyGrid_AttributeChanged;

            labelPropertyGrid = atc.LabelPropertyGrid;
            labelPropertyGrid.AttributeChanged += labelPropertyGrid_AttributeChanged;

            // TouchModeSettings runs first; touch mode then gets 24x24 toolbar icons, and normal
            // mode gets 16x16.
            TouchModeSettings();
            if (m_ApplicationData.TouchMode)
            {
                Size toolBarSize = new Size(24, 24);
                PopulateToolstrip(toolBarSize);
            }
            else
            {
                Size toolBarSize = new Size(16, 16);
                PopulateToolstrip(toolBarSize);
            }

            // The design area is docked as the document before the side panes. The field container
            // docks left, and the attribute container is then split into the field container's
            // pane along the bottom at proportion 0.75.
            labelDesignArea.Show(mainDockPanel, DockState.Document);
            mainDockPanel.DockLeftPortion = 300f;

            ftc.Show(mainDockPanel, DockState.DockLeft);
            atc.Show(ftc.Pane, DockAlignment.Bottom, 0.75);

            labelPropertyGrid.SelectedField = null;

            // init the zoom
            zoom = 100f;

            // The check is ordinal, so it is case-sensitive: "Std" becomes "Std.xml", while
            // "Std.XML" becomes "Std.XML.xml". An empty name builds the default path DataPath +
            // StationeryDir + "\" + StationeryFileName.
            if (!string.IsNullOrEmpty(stationeryFileName))
            {
                if (!stationeryFileName.EndsWith(".xml", StringComparison.Ordinal))
                    stationeryFileName += ".xml";
            }
            else
            {
                stationeryFileName = m_ApplicationData.DataPath + m_ApplicationData.StationeryDir + @"\" +
                                     m_ApplicationData.StationeryFileName;
            }
            // Both handlers below set a fixed title, log a warning, show an alert and set
            // applicationError, without stopping the setup.
            try
            {
                UpdateWindowTitle("");

                SetupForm();
            }
            catch (XmlProcessingException m)
            {
                Text = "Label Designer";
                traceLog.WriteWarning("Language file error " + m.Message);
                AlertDialog("Application Error", "Language file " + m_ApplicationData.LanguageFileName +
                "\n contains the following error:\n" + m.Message);
                applicationError = LabelDesignerForm.ReturnCodes.InternalError;
            }
            catch (DuplicateKeyException e)
            {
                // Messages over 255 characters are cut at the first comma found at or after index
                // 255. If there is no such comma, the whole message is kept, and the "See log"
                // note is added either way. For example, with 300 characters and the first comma
                // after index 255 sitting at 262, the first 262 characters are kept. Commas then
                // become line breaks, one key per line.
                String keysList = e.Message;
                if (keysList.Length > 255)
                {
                    int cutIndex = keysList.IndexOf(",", 255, StringComparison.Ordinal);
                    if (cutIndex >= 0)
                        keysList = keysList.Substring(0, cutIndex);
                    keysList = keysList + "\n\n" + m_ApplicationData.LanguageResource.GetString("See log for more details");
                }
                keysList = keysList.Replace(",", "\n");

                Text = "Label Designer";
                traceLog.WriteWarning("Language file error " + e.Message.Replace(",", "\n"));
                SplashScreen.Close();
                AlertDialog("Warning", "Language file " + m_ApplicationData.LanguageFileName +
                " contains the following duplicate keys:\n" + keysList);
                applicationError = LabelDesignerForm.ReturnCodes.InternalError;
            }

            // setup stationery file
            m_ApplicationData.LabelStationery = new LabelStationery(stationeryFileName, m_ApplicationData);

            // Runs even after a language error, so menus and tooltips are translated with whatever
            // resource loaded.
            CheckMenuLangauge(mainMenuStrip.Items);
            CheckToolTipLangauge();

            labelPropertyGrid.HeaderName = m_ApplicationData.LanguageResource.GetString("Label Attribute") + " : ";
            fieldPropertyGrid.HeaderName = m_ApplicationData.LanguageResource.GetString("Field Attribute") + " : ";

            // get and store dpi
            // and set default zoom
            Graphics g = this.CreateGraphics();
            // DPI is read from this form's Graphics; the Graphics is disposed right after the zoom
            // values are set.
            m_ApplicationData.DpiX = g.DpiX;
            m_ApplicationData.DpiY = g.DpiY;
            m_ApplicationData.Zoom = 100f;
            labelDesignArea.Zoom = 100f;
            g.Dispose();

            //Create new design stationary section export mapping values
            if (m_ApplicationData.MappingValues.Count < 1)
            {
                // Filled only while the map is empty, so existing mappings are kept. Keys are the
                // on-screen names and values the export names; two keys share "orientationFixed".
                m_ApplicationData.MappingValues.Add("Label Format ID", "labelId");
                m_ApplicationData.MappingValues.Add("Orientation", "orientationFixed");
                m_ApplicationData.MappingValues.Add("Fixed Orientations", "orientationFixed");
                m_ApplicationData.MappingValues.Add("Variable Orientation", "orientationVar");
                m_ApplicationData.MappingValues.Add("X1 Coordinate", "positionX1");
                m_ApplicationData.MappingValues.Add("Y1 Coordinate", "positionY1");
                m_ApplicationData.MappingValues.Add("X2 Coordinate", "positionX2");
                m_ApplicationData.MappingValues.Add("Y2 Coordinate", "positionY2");
                m_ApplicationData.MappingValues.Add("Section ID", "sectionID");
            }

            // start with label panel minimized
            labelPropertyGrid.Minimized = true;


            // close splash screen
            SplashScreen.Close();


            // Same ordinal, case-sensitive suffix rule as for the stationery name; an empty name
            // becomes just the extension.
            if (!scaleFileName.EndsWith(".xml", StringComparison.Ordinal))
                scaleFileName += ".xml";
            if (!printerFileName.EndsWith(".xml", StringComparison.Ordinal))
                printerFileName += ".xml";
            if (!designFileName.EndsWith(".awx", StringComparison.Ordinal))
                designFileName += ".awx";

            UpdateStatusBar();

            // Subscribed last, so the dock-panel hookup in FormLabelDesigner_DockStateChanged only
            // happens once setup is complete.
            DockStateChanged += new EventHandler(this.FormLabelDesigner_DockStateChanged);
        }


        /// <summary>
        /// Runs each time the dock state changes. The first time the form has a DockPanel, it
        /// subscribes AttachToParentDockPanel to ActiveDocumentChanged, and handlerAttached blocks
        /// later subscriptions. DynamicInvoke wraps any exception from the lambda in
        /// TargetInvocationException, which is ignored.
        /// </summary>
        private void FormLabelDesigner_DockStateChanged(object sender, EventArgs e)
        {
            MethodInvoker invoker = null;

            try
            {
                if (invoker == null)
                {
                    invoker = () =>
                    {
                        if (DockPanel != null && (!handlerAttached))
                        {
                            handlerAttached = true;
                            DockPanel.ActiveDocumentChanged += AttachToParentDockPanel;
                        }
                    };
                }
                invoker.DynamicInvoke(new object[] { });
            }
            catch (System.Reflection.TargetInvocationException)
            {
            }
        }


        /// <summary>
        /// Passes the panel's active document on to ActiveFormChanged; an ObjectDisposedException
        /// during the switch, such as when the form or panel is being torn down, is ignored.
        /// </summary>
        private void AttachToParentDockPanel(object sender, EventArgs e)
        {
            try
            {
                if (DockPanel != null)
                {
                    ActiveFormChanged(DockPanel.ActiveDocument);
                }
            }
            catch (ObjectDisposedException) { }
        }
        /// <summary>
        /// A null active document changes nothing. When another document becomes active, the eleven
        /// menu shortcuts are cleared so this form's Ctrl keys don't fire for it. The floating side
        /// panes are hidden unless one of them is activated and visible or has the mouse over it;
        /// docked panes are left alone.
        /// </summary>
        void ActiveFormChanged(IDockContent activeDoc)
        {
            if (activeDoc == null)
                return;

            if (!activeDoc.Equals(this))
            {
                newLabelToolStripMenuItem.ShortcutKeys = Keys.None;
                openToolStripMenuItem.ShortcutKeys = Keys.None;
                saveToolStripMenuItem.ShortcutKeys = Keys.None;
                undoToolStripMenuItem.ShortcutKeys = Keys.None;
                cutToolStripMenuItem.ShortcutKeys = Keys.None;
                copyToolStripMenuItem.ShortcutKeys = Keys.None;
                pasteToolStripMenuItem.ShortcutKeys = Keys.None;
                selectAllToolStripMenuItem.ShortcutKeys = Keys.None;
                sendToBackToolStripMenuItem.ShortcutKeys = Keys.None;
                bringToFrontToolStripMenuItem.ShortcutKeys = Keys.None;
                helpToolStripMenuItem.ShortcutKeys = Keys.None;

                bool back = (atc.IsActivated && atc.Visible) || (ftc.IsActivated && ftc.Visible)
                    || MouseInForm(atc) || MouseInForm(ftc);
                if (back)
                    return;

                if (atc.DockState == DockState.Float)
                    atc.Hide();
                if (ftc.DockState == DockState.Float)
                    ftc.Hide();
            }
            else
            {
                // These assignments restore the combinations cleared above; Ctrl+D sends to back
                // and Ctrl+U brings to front.
                newLabelToolStripMenuItem.ShortcutKeys = Keys.N | Keys.Control;
                openToolStripMenuItem.ShortcutKeys = Keys.O | Keys.Control;
                saveToolStripMenuItem.ShortcutKeys = Keys.S | Keys.Control;
                undoToolStripMenuItem.ShortcutKeys = Keys.Z | Keys.Control;
                cutToolStripMenuItem.ShortcutKeys = Keys.X | Keys.Control;
                copyToolStripMenuItem.ShortcutKeys = Keys.C | Keys.Control;
                pasteToolStripMenuItem.ShortcutKeys = Keys.V | Keys.Control;
                selectAllToolStripMenuItem.ShortcutKeys = Keys.A | Keys.Control;
                sendToBackToolStripMenuItem.ShortcutKeys = Keys.D | Keys.Control;
                bringToFrontToolStripMenuItem.ShortcutKeys = Keys.U | Keys.Control;
                helpToolStripMenuItem.ShortcutKeys = Keys.F1 | Keys.Control;


                // Only panes in the Hidden state are shown again, which includes floating panes
                // hidden by the branch above.
                if (atc.DockState == DockState.Hidden)
                    atc.Show();
                if (ftc.DockState == DockState.Hidden)
                    ftc.Show();

                if (m_ApplicationData.TouchMode)
                    LabelDesigner.ScrollBarSetting.Settings.TouchModeSetting();
                else
                    LabelDesigner.ScrollBarSetting.Settings.NormalModeSetting();

            }
        }

        /// <summary>
        /// Checks whether the mouse is over the pane, counting the title bar of a floating window.
        /// </summary>
        private static bool MouseInForm(DockContent frm)
        {
            // A pane with no window yet is not on screen. Under Mono, RectangleToScreen would create
            // its window before its dock pane has one, as a top-level window that stays unmapped.
            if (frm == null || !frm.IsHandleCreated)
                return false;

            Rectangle bounds = frm.RectangleToScreen(frm.Bounds);
            // The rectangle grows upward by the caption height. For example, (100, 200, 300×400)
            // with a 20-pixel caption becomes (100, 180, 300×420).
            bounds.Offset(0, -SystemInformation.CaptionHeight);
            bounds.Height += SystemInformation.CaptionHeight;

            return bounds.Contains(Control.MousePosition);
        }

        private System.Windows.Forms.ToolBarButton firstToolBarButton;
        private System.Windows.Forms.ToolBarButton lastToolBarButton;
        private CustomToolTip TTipText;
        /// <summary>
        /// Walked by RegisterShortcutKeys to fill the key table and by CheckMenuLangauge to
        /// translate menu text.
        /// </summary>
        private MenuStrip mainMenuStrip;
        private ToolStripMenuItem fileToolStripMenuItem;
        /// <summary>
        /// newLabel, open, save, undo, cut, copy, paste, selectAll, sendToBack, bringToFront and
        /// help are the eleven items whose ShortcutKeys ActiveFormChanged clears and restores.
        /// </summary>
        private ToolStripMenuItem newLabelToolStripMenuItem;
        private ToolStripMenuItem newStationeryToolStripMenuItem;
        private ToolStripMenuItem editStationeryToolStripMenuItem;
        private ToolStripMenuItem openToolStripMenuItem;
        private ToolStripMenuItem editToolStripMenuItem;
        private ToolStripMenuItem viewToolStripMenuItem;
        /// <summary>
        /// This is the item given Ctrl+F1 in ActiveFormChanged; helpToolStripMenuItem1 is a
        /// separate field.
        /// </summary>
        private ToolStripMenuItem helpToolStripMenuItem;
        private ToolStripMenuItem closeToolStripMenuItem;
        private ToolStripSeparator closeToolStripSeparator;
        private ToolStripMenuItem saveExitToolStripMenuItem;
        private ToolStripMenuItem saveToolStripMenuItem;
        private ToolStripMenuItem saveAsToolStripMenuItem;
        private ToolStripSeparator saveToolStripSeparator;
        private ToolStripMenuItem printToolStripMenuItem;
        private ToolStripSeparator printToolStripSeparator;
        private ToolStripMenuItem convertDesignToolStripMenuItem;
        private ToolStripMenuItem exitToolStripMenuItem;
        private ToolStripMenuItem undoToolStripMenuItem;
        private ToolStripSeparator undoToolStripSeparator;
        private ToolStripMenuItem cutToolStripMenuItem;
        private ToolStripMenuItem copyToolStripMenuItem;
        private ToolStripMenuItem pasteToolStripMenuItem;
        private ToolStripMenuItem deleteToolStripMenuItem;
        private ToolStripSeparator deleteToolStripSeparator;
        private ToolStripMenuItem selectAllToolStripMenuItem;
        private ToolStripSeparator selectAllToolStripSeparator;
        private ToolStripMenuItem sendToBackToolStripMenuItem;
        private ToolStripMenuItem bringToFrontToolStripMenuItem;
        private ToolStripSeparator brintToFrontToolStripSeparator;
        private ToolStripMenuItem resizeToolStripMenuItem;
        private ToolStripMenuItem widthToolStripMenuItem;
        private ToolStripMenuItem heightToolStripMenuItem;
        private ToolStripMenuItem bothToolStripMenuItem;
        private ToolStripMenuItem alignmentToolStripMenuItem;
        private ToolStripMenuItem alignLeftToolStripMenuItem;
        private ToolStripMenuItem alignRightToolStripMenuItem;
        private ToolStripMenuItem alignTopToolStripMenuItem;
        private ToolStripMenuItem alignBottomToolStripMenuItem;
        private ToolStripMenuItem moveToolStripMenuItem;
        private ToolStripMenuItem leftToolStripMenuItem1;
        private ToolStripMenuItem rightToolStripMenuItem1;
        private ToolStripMenuItem upToolStripMenuItem;
        private ToolStripMenuItem downToolStripMenuItem;
        private ToolStripSeparator moveToolStripSeparator;
        private ToolStripMenuItem horizontalSpacingToolStripMenuItem;
        private ToolStripMenuItem equalHorizontalSpacingToolStripMenuItem;
        private ToolStripMenuItem increaseHorizontalSpacingToolStripMenuItem;
        private ToolStripMenuItem decreaseHorizontalSpacingToolStripMenuItem;
        private ToolStripMenuItem removeHorizontalSpacingToolStripMenuItem;
        private ToolStripMenuItem verticalSpacingToolStripMenuItem;
        private ToolStripMenuItem equalVerticalSpacingToolStripMenuItem;
        private ToolStripMenuItem increaseVerticalSpacingToolStripMenuItem1;
        private ToolStripMenuItem decreaseVerticalSpacingToolStripMenuItem1;
        private ToolStripMenuItem removeVerticalSpacingToolStripMenuItem1;
        private ToolStripMenuItem zoomActualToolStripMenuItem;
        private ToolStripMenuItem zoomInToolStripMenuItem;
        private ToolStripMenuItem zoomOutToolStripMenuItem;
        private ToolStripMenuItem fitPageToolStripMenuItem;
        private ToolStripMenuItem fitWidthToolStripMenuItem;
        private ToolStripMenuItem fitHeightToolStripMenuItem;
        private ToolStripMenuItem zoomToToolStripMenuItem;
        private ToolStripMenuItem _10PercentToolStripMenuItem;
        private ToolStripMenuItem _25PercentToolStripMenuItem;
        private ToolStripMenuItem _50PercentToolStripMenuItem;
        private ToolStripMenuItem _75PercentToolStripMenuItem;
        private ToolStripMenuItem _100PercentToolStripMenuItem;
        private ToolStripMenuItem _150PercentToolStripMenuItem;
        private ToolStripMenuItem _200PercentToolStripMenuItem;
        private ToolStripMenuItem _500PercentToolStripMenuItem;
        private ToolStripSeparator zoomToToolStripSeparator;
        private ToolStripMenuItem touchModeToolStripMenuItem;
        private ToolStripMenuItem snapToGridToolStripMenuItem;
        private ToolStripMenuItem gridSetupToolStripMenuItem;
        private ToolStripMenuItem helpToolStripMenuItem1;
        private ToolStripSeparator helpToolStripSeparator;
        private ToolStripMenuItem aboutToolStripMenuItem;
        private ToolStripContainer mainToolStripContainer;
        private ToolStrip fileToolStrip;
        private ToolStripButton exitToolStripButton;
        private ToolStripButton newLabelToolStripButton;
        private ToolStripButton newStationeryToolStripButton;
        private ToolStripButton editStationeryToolStripButton;
        private ToolStripButton openToolStripButton;
        private ToolStripButton closeToolStripButton;
        private ToolStripButton saveExitToolStripButton;
        private ToolStripButton saveToolStripButton;
        private ToolStripButton saveAsToolStripButton;
        private ToolStripButton printToolStripButton;
        private ToolStrip editToolStrip;
        private ToolStrip viewToolStrip;
        private ToolStrip formatToolStrip;
        private ToolStripButton undoToolStripButton;
        private ToolStripButton cutToolStripButton;
        private ToolStripButton copyToolStripButton;
        private ToolStripButton pasteToolStripButton;
        private ToolStripButton selectAllToolStripButton;
        private ToolStripButton resizeToolStripButton;
        private ToolStripButton sameWidthToolStripButton;
        private ToolStripButton sameHeightToolStripButton;
        private ToolStripButton nudgeLeftToolStripButton;
        private ToolStripButton nudgeRightToolStripButton;
        private ToolStripButton nudgeUpToolStripButton;
        private ToolStripButton nudgeDownToolStripButton;
        private ToolStripButton zoomOutToolStripButton;
        private ToolStripButton zoomInToolStripButton;
        private ToolStripButton zoomActualToolStripButton;
        /// <summary>
        /// Drop-down on the view toolbar; its items below mirror the fixed zoom levels and fit
        /// options of the zoomTo menu.
        /// </summary>
        private ToolStripDropDownButton zoomToToolStripButton;
        private ToolStripMenuItem _10PercentToolStripButton;
        private ToolStripMenuItem _25PercentToolStripButton;
        private ToolStripMenuItem _50PercentToolStripButton;
        private ToolStripMenuItem _75PercentToolStripButton;
        private ToolStripMenuItem _100PercentToolStripButton;
        private ToolStripMenuItem _150PercentToolStripButton;
        private ToolStripMenuItem _200PercentToolStripButton;
        private ToolStripMenuItem _500PercentToolStripButton;
        private ToolStripMenuItem fitPageToolStripButton;
        private ToolStripMenuItem fitWidthToolStripButton;
        private ToolStripMenuItem fitHeightToolStripButton;
        private ToolStripButton touchModeToolStripButton;
        private ToolStripButton snapToGridToolStripButton;
        private ToolStripButton gridSetupToolStripButton;
        private ToolStripButton alignLeftToolStripButton;
        private ToolStripButton alignRightToolStripButton;
        private ToolStripButton alignTopToolStripButton;
        private ToolStripButton alignBottomToolStripButton;
        private ToolStripButton horizontalMiddleToolStripButton;
        private ToolStripButton verticalMiddleToolStripButton;
        private ToolStripButton equalHorizontalSpacingToolStripButton;
        private ToolStripButton increaseHorizontalSpacingToolStripButton;
        private ToolStripButton decreaseHorizontalSpacingToolStripButton;
        private ToolStripButton removeHorizontalSpacingToolStripButton;
        private ToolStripButton equalVerticalSpacingToolStripButton;
        private ToolStripButton increaseVerticalSpacingToolStripButton;
        private ToolStripButton decreaseVerticalSpacingToolStripButton;
        private ToolStripButton removeVerticalSpacingToolStripButton;
    }
}
