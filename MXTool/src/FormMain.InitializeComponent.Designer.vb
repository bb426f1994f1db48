Partial Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.DefLookAndFeel_MXTool = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ImageList_Main = New System.Windows.Forms.ImageList(Me.components)
        Me.PopupControlContainer_Alerts = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.MXFlowLayoutPanel_Alerts = New GalleNix.MXFlowLayoutPanel()
        Me.BarManager_Second = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.PopupControlContainer_Thumbnails = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.ThumbnailPreviewer = New GalleNix.ThumbnailPreview()
        Me.BarManager_Main = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar_MainToolbar = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_Network = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_BandManagement = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_SendChanges = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_CollectTotals = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Send = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar_MainMenu = New DevExpress.XtraBars.Bar()
        Me.BarSubItem_FileMenu = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_New = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Restore = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_RecentProjects = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_Save = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Export = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ConvertData = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Email = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ExportToMXi = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ProjectProperties = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Exit = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_Data = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_DatabaseEditor_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_PE_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_MixAndMatch_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_KDE = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_CreateKDE = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_OpenKDE = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ManageKDE = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_LDE = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_CreateLDE = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_OpenLDE = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ManageLDE = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_General = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_Barcode_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_BinEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ContainerEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_DepartmentEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_DiscountEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_ECR = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_LedgerEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_PaymentTypeEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_EftEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ESL = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_GroupEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_MediaManager_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_MessageEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Nutrient_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_OperatingModeEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_PackRunEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_PluMacro_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ScaleScheduledTasksMenu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_Security = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_SecurityEditor_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_FunctionEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_OperatorEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_TaxRateEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_TimePeriod_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_TraceSchemeEditor_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ScheduledTask_Menu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_Totals = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_ExportTotalsToCSV = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ExportTotalsToExcel = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ArchiveTotals = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_RestoreArchive = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_Excel = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_ExcelImport = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ExcelExport = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_BasicExcel = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_OptionsMenu = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_Preferences = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_FullScreen = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_Utilities = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_JobManager = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Import = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ImportDownload = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_LoadAlertDetails = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_DiagsLogsViewer = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_LoadAssetInformation = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Ping = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupControlContainer_ScaleDetails = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.LayoutControl_Detect = New DevExpress.XtraLayout.LayoutControl()
        Me.SimpleButton_Detect = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEdit_IPAddress = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup_Detect = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Detect = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.LayoutControlGroup_DetectScales = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_IP = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BarSubItem_MergeData = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_MergeScale = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_MergeProject = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ResetChangeFlags = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_PurgeDeletions = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_DeleteAllData = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ImportFailedTotals = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_PeerDataManagement = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_GenAllChangeData = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_KnownPeers = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_DeleteAllChangeData = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_EmailLogs = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_User = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Role = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_HelpMenu = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_MXBHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_About = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_Debug = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar_Project = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_DBE = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_PLUEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_MixAndMatch = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ReportCentre = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Alerts = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_OtherDataEditors = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem_BarcodeEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_MediaManager = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Nutrient = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_PluMacro = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_PrintDataEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_PrinterEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ScheduledTasks = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_ScheduledTaskManager = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_SecurityEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_TaxRateEditor_Other = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_TimePeriod = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_TraceSchemeEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar_Status = New DevExpress.XtraBars.Bar()
        Me.BarStaticItem_Username = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem_ProjectVersion = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem_SchedulerStatus = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem_ScaleCount = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem_Peer = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem_UserRoles = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem_ScheduledTasks = New DevExpress.XtraBars.BarSubItem()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.RepositoryItemMarqueeProgressBar_Saving = New DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar()
        Me.DockPanel_Main = New WeifenLuo.WinFormsUI.Docking.DockPanel()
        Me.SaveFileDialog_Excel = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog_Excel = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog_Archive = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog_Archive = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog_Export = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer_Monitor = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipController_MRU = New DevExpress.Utils.ToolTipController(Me.components)
        CType(Me.PopupControlContainer_Alerts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupControlContainer_Alerts.SuspendLayout()
        CType(Me.BarManager_Second, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupControlContainer_Thumbnails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupControlContainer_Thumbnails.SuspendLayout()
        CType(Me.BarManager_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupControlContainer_ScaleDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupControlContainer_ScaleDetails.SuspendLayout()
        CType(Me.LayoutControl_Detect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Detect.SuspendLayout()
        CType(Me.TextEdit_IPAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Detect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Detect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_DetectScales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_IP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMarqueeProgressBar_Saving, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DefLookAndFeel_MXTool
        '
        Me.DefLookAndFeel_MXTool.LookAndFeel.SkinName = "Office 2010 Blue"
        '
        'ImageList_Main
        '
        Me.ImageList_Main.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList_Main.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList_Main.TransparentColor = System.Drawing.Color.Transparent
        '
        'PopupControlContainer_Alerts
        '
        Me.PopupControlContainer_Alerts.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer_Alerts.Controls.Add(Me.MXFlowLayoutPanel_Alerts)
        Me.PopupControlContainer_Alerts.FireScrollEventOnMouseWheel = True
        Me.PopupControlContainer_Alerts.Location = New System.Drawing.Point(12, 391)
        Me.PopupControlContainer_Alerts.Manager = Me.BarManager_Second
        Me.PopupControlContainer_Alerts.Name = "PopupControlContainer_Alerts"
        Me.PopupControlContainer_Alerts.ShowCloseButton = True
        Me.PopupControlContainer_Alerts.Size = New System.Drawing.Size(384, 198)
        Me.PopupControlContainer_Alerts.TabIndex = 24
        Me.PopupControlContainer_Alerts.Visible = False
        '
        'MXFlowLayoutPanel_Alerts
        '
        Me.MXFlowLayoutPanel_Alerts.AutoScroll = True
        Me.MXFlowLayoutPanel_Alerts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MXFlowLayoutPanel_Alerts.Location = New System.Drawing.Point(0, 0)
        Me.MXFlowLayoutPanel_Alerts.Name = "MXFlowLayoutPanel_Alerts"
        Me.MXFlowLayoutPanel_Alerts.Size = New System.Drawing.Size(384, 198)
        Me.MXFlowLayoutPanel_Alerts.TabIndex = 0
        '
        'BarManager_Second
        '
        Me.BarManager_Second.AllowCustomization = False
        Me.BarManager_Second.AllowMoveBarOnToolbar = False
        Me.BarManager_Second.AllowQuickCustomization = False
        Me.BarManager_Second.AllowShowToolbarsPopup = False
        Me.BarManager_Second.DockControls.Add(Me.BarDockControl1)
        Me.BarManager_Second.DockControls.Add(Me.BarDockControl2)
        Me.BarManager_Second.DockControls.Add(Me.BarDockControl3)
        Me.BarManager_Second.DockControls.Add(Me.BarDockControl4)
        Me.BarManager_Second.Form = Me
        Me.BarManager_Second.MaxItemId = 0
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 69)
        Me.BarDockControl1.Size = New System.Drawing.Size(1035, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 596)
        Me.BarDockControl2.Size = New System.Drawing.Size(1035, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 69)
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 527)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1035, 69)
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 527)
        '
        'PopupControlContainer_Thumbnails
        '
        Me.PopupControlContainer_Thumbnails.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer_Thumbnails.Controls.Add(Me.ThumbnailPreviewer)
        Me.PopupControlContainer_Thumbnails.Location = New System.Drawing.Point(12, 167)
        Me.PopupControlContainer_Thumbnails.Manager = Me.BarManager_Main
        Me.PopupControlContainer_Thumbnails.MinimumSize = New System.Drawing.Size(322, 127)
        Me.PopupControlContainer_Thumbnails.Name = "PopupControlContainer_Thumbnails"
        Me.PopupControlContainer_Thumbnails.Size = New System.Drawing.Size(322, 127)
        Me.PopupControlContainer_Thumbnails.TabIndex = 11
        Me.PopupControlContainer_Thumbnails.Visible = False
        '
        'ThumbnailPreviewer
        '
        Me.ThumbnailPreviewer.Caption = "Caption"
        Me.ThumbnailPreviewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThumbnailPreviewer.Location = New System.Drawing.Point(0, 0)
        Me.ThumbnailPreviewer.Name = "ThumbnailPreviewer"
        Me.ThumbnailPreviewer.Size = New System.Drawing.Size(322, 127)
        Me.ThumbnailPreviewer.TabIndex = 0
        Me.ThumbnailPreviewer.WrapContents = True
        '
        'BarManager_Main
        '
        Me.BarManager_Main.AllowCustomization = False
        Me.BarManager_Main.AllowMoveBarOnToolbar = False
        Me.BarManager_Main.AllowQuickCustomization = False
        Me.BarManager_Main.AllowShowToolbarsPopup = False
        Me.BarManager_Main.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar_MainToolbar, Me.Bar_MainMenu, Me.Bar_Project, Me.Bar_Status})
        Me.BarManager_Main.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Toolbar - Project", New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")), New DevExpress.XtraBars.BarManagerCategory("Toolbar - Main", New System.Guid("3b8cdfa2-1628-4e3a-b21f-066c8fd6e677")), New DevExpress.XtraBars.BarManagerCategory("Menu - File", New System.Guid("54fd1bdc-4564-4141-9bfe-32102739ddca")), New DevExpress.XtraBars.BarManagerCategory("Menu - Options", New System.Guid("8364e085-5b4e-4b94-8faf-e2732ba07ff4")), New DevExpress.XtraBars.BarManagerCategory("Menu - Utilities", New System.Guid("bcbd19b0-388a-4cd8-8c4e-f28c9b561782")), New DevExpress.XtraBars.BarManagerCategory("Menu - Help", New System.Guid("4c00811c-b753-4293-8833-a97993c86653")), New DevExpress.XtraBars.BarManagerCategory("Network", New System.Guid("0f2bae2b-429b-4682-9c34-f9839395c5f7")), New DevExpress.XtraBars.BarManagerCategory("Menu - Project", New System.Guid("53d2623a-e39d-4f2b-bbfb-db8656766c45")), New DevExpress.XtraBars.BarManagerCategory("Menu - Scales", New System.Guid("8ed841b5-98e9-4c64-8346-f46a9bfbbe4a")), New DevExpress.XtraBars.BarManagerCategory("Status Bar", New System.Guid("b96550ad-2220-4922-b7b7-a857fc3307ae")), New DevExpress.XtraBars.BarManagerCategory("Menu - Data", New System.Guid("64ab5ee3-a639-4758-a992-a8882ba5c6de"))})
        Me.BarManager_Main.DockControls.Add(Me.barDockControlTop)
        Me.BarManager_Main.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager_Main.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager_Main.DockControls.Add(Me.barDockControlRight)
        Me.BarManager_Main.Form = Me
        Me.BarManager_Main.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem_Send, Me.BarButtonItem_DBE, Me.BarButtonItem_MediaManager, Me.BarSubItem_FileMenu, Me.BarButtonItem_Exit, Me.BarSubItem_KDE, Me.BarButtonItem_OpenKDE, Me.BarButtonItem_CreateKDE, Me.BarSubItem_LDE, Me.BarButtonItem_CreateLDE, Me.BarButtonItem_OpenLDE, Me.BarSubItem_OptionsMenu, Me.BarButtonItem_Preferences, Me.BarSubItem_HelpMenu, Me.BarButtonItem_About, Me.BarButtonItem_Ping, Me.BarButtonItem_ManageKDE, Me.BarButtonItem_ManageLDE, Me.BarSubItem_Utilities, Me.BarButtonItem_DiagsLogsViewer, Me.BarButtonItem_FullScreen, Me.BarButtonItem_PLUEditor, Me.BarButtonItem_SendChanges, Me.BarButtonItem_MXBHelp, Me.BarSubItem_Data, Me.BarButtonItem_TraceSchemeEditor, Me.BarButtonItem_SecurityEditor_Menu, Me.BarSubItem_Security, Me.BarButtonItem_FunctionEditor, Me.BarButtonItem_OperatorEditor, Me.BarSubItem_General, Me.BarButtonItem_DatabaseEditor_Menu, Me.BarButtonItem_PE_Menu, Me.BarButtonItem_MediaManager_Menu, Me.BarButtonItem_TraceSchemeEditor_Menu, Me.BarButtonItem_PaymentTypeEditor, Me.BarButtonItem_LedgerEditor, Me.BarButtonItem_Network, Me.BarSubItem_ECR, Me.BarButtonItem_Restore, Me.BarButtonItem_Export, Me.BarButtonItem_Email, Me.BarButtonItem_ConvertData, Me.BarButtonItem_ExcelImport, Me.BarSubItem_Excel, Me.BarButtonItem_ExcelExport, Me.BarButtonItem_Barcode_Menu, Me.BarButtonItem_BarcodeEditor, Me.BarStaticItem_ProjectVersion, Me.BarSubItem_Debug, Me.BarButtonItem_CollectTotals, Me.BarButtonItem_BasicExcel, Me.BarButtonItem_MessageEditor, Me.BarSubItem_OtherDataEditors, Me.BarButtonItem_DepartmentEditor, Me.BarButtonItem_GroupEditor, Me.BarButtonItem_DiscountEditor, Me.BarButtonItem_SecurityEditor, Me.BarButtonItem_ScheduledTasks, Me.BarButtonItem_PrinterEditor, Me.BarButtonItem_ResetChangeFlags, Me.BarButtonItem2, Me.BarButtonItem_ArchiveTotals, Me.BarButtonItem_RestoreArchive, Me.BarSubItem_Totals, Me.BarButtonItem_ExportTotalsToExcel, Me.BarButtonItem_ExportTotalsToCSV, Me.BarButtonItem_ReportCentre, Me.BarButtonItem_Alerts, Me.BarStaticItem_ScaleCount, Me.BarButtonItem_MergeScale, Me.BarButtonItem_ScheduledTaskManager, Me.BarButtonItem_LoadAlertDetails, Me.BarButtonItem_DeleteAllData, Me.BarButtonItem_ScaleScheduledTasksMenu, Me.BarButtonItem1, Me.BarButtonItem_EftEditor, Me.BarButtonItem_LoadAssetInformation, Me.BarButtonItem_TimePeriod, Me.BarButtonItem_JobManager, Me.BarStaticItem_Username, Me.BarButtonItem_UserRoles, Me.BarButtonItem_ExportToMXi, Me.BarButtonItem_ProjectProperties, Me.BarButtonItem_TimePeriod_Menu, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarStaticItem_SchedulerStatus, Me.BarButtonItem3, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem_Save, Me.BarButtonItem_New, Me.BarButtonItem_EmailLogs, Me.BarSubItem_ScheduledTasks, Me.BarButtonItem8, Me.BarButtonItem_MixAndMatch_Menu, Me.BarButtonItem_MixAndMatch, Me.BarSubItem_RecentProjects, Me.BarButtonItem_Nutrient_Menu, Me.BarButtonItem_Nutrient, Me.BarSubItem_MergeData, Me.BarButtonItem_MergeProject, Me.BarButtonItem10, Me.BarButtonItem_PurgeDeletions, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarButtonItem_GenAllChangeData, Me.BarStaticItem_Peer, Me.BarButtonItem_KnownPeers, Me.BarButtonItem13, Me.BarButtonItem_DeleteAllChangeData, Me.BarSubItem_PeerDataManagement, Me.BarButtonItem_PluMacro, Me.BarButtonItem_PluMacro_Menu, Me.BarButtonItem_ImportFailedTotals, Me.BarButtonItem_ScheduledTask_Menu, Me.BarButtonItem15, Me.BarButtonItem_BandManagement, Me.BarButtonItem9, Me.BarButtonItem_Import, Me.BarButtonItem_ImportDownload, Me.BarButtonItem14, Me.BarSubItem1, Me.BarButtonItem_User, Me.BarButtonItem_Role, Me.BarButtonItem_PackRunEditor, Me.BarButtonItem_ContainerEditor, Me.BarButtonItem_BinEditor, Me.BarButtonItem_PrintDataEditor, Me.BarButtonItem_TaxRateEditor, Me.BarButtonItem_OperatingModeEditor, Me.BarButtonItem_TaxRateEditor_Other, Me.BarButtonItem_ESL})
        Me.BarManager_Main.MainMenu = Me.Bar_MainMenu
        Me.BarManager_Main.MaxItemId = 380
        Me.BarManager_Main.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemPictureEdit1, Me.RepositoryItemMarqueeProgressBar_Saving})
        Me.BarManager_Main.StatusBar = Me.Bar_Status
        '
        'Bar_MainToolbar
        '
        Me.Bar_MainToolbar.BarName = "Tools"
        Me.Bar_MainToolbar.DockCol = 0
        Me.Bar_MainToolbar.DockRow = 1
        Me.Bar_MainToolbar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar_MainToolbar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Network, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_BandManagement), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SendChanges, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_CollectTotals), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Send)})
        Me.Bar_MainToolbar.OptionsBar.AllowQuickCustomization = False
        Me.Bar_MainToolbar.OptionsBar.DisableClose = True
        Me.Bar_MainToolbar.OptionsBar.DisableCustomization = True
        Me.Bar_MainToolbar.OptionsBar.DrawDragBorder = False
        Me.Bar_MainToolbar.OptionsBar.DrawSizeGrip = True
        Me.Bar_MainToolbar.Text = "Tools"
        '
        'BarButtonItem_Network
        '
        Me.BarButtonItem_Network.Caption = "Network Centre"
        Me.BarButtonItem_Network.CategoryGuid = New System.Guid("3b8cdfa2-1628-4e3a-b21f-066c8fd6e677")
        Me.BarButtonItem_Network.Glyph = My.Resources.Resources.Sitemap
        Me.BarButtonItem_Network.Hint = "Network Centre"
        Me.BarButtonItem_Network.Id = 196
        Me.BarButtonItem_Network.Name = "BarButtonItem_Network"
        '
        'BarButtonItem_BandManagement
        '
        Me.BarButtonItem_BandManagement.Caption = "Band Management"
        Me.BarButtonItem_BandManagement.Glyph = My.Resources.Resources.Band_Grey_32x32
        Me.BarButtonItem_BandManagement.Hint = "Band Management"
        Me.BarButtonItem_BandManagement.Id = 363
        Me.BarButtonItem_BandManagement.Name = "BarButtonItem_BandManagement"
        '
        'BarButtonItem_SendChanges
        '
        Me.BarButtonItem_SendChanges.Caption = "Send Changes"
        Me.BarButtonItem_SendChanges.CategoryGuid = New System.Guid("3b8cdfa2-1628-4e3a-b21f-066c8fd6e677")
        Me.BarButtonItem_SendChanges.Enabled = False
        Me.BarButtonItem_SendChanges.Glyph = My.Resources.Resources.Refresh
        Me.BarButtonItem_SendChanges.Hint = "Send Changes"
        Me.BarButtonItem_SendChanges.Id = 139
        Me.BarButtonItem_SendChanges.Name = "BarButtonItem_SendChanges"
        '
        'BarButtonItem_CollectTotals
        '
        Me.BarButtonItem_CollectTotals.Caption = "Collect Totals"
        Me.BarButtonItem_CollectTotals.CategoryGuid = New System.Guid("3b8cdfa2-1628-4e3a-b21f-066c8fd6e677")
        Me.BarButtonItem_CollectTotals.Enabled = False
        Me.BarButtonItem_CollectTotals.Glyph = My.Resources.Resources.CollectTotals
        Me.BarButtonItem_CollectTotals.Hint = "Collect Totals"
        Me.BarButtonItem_CollectTotals.Id = 239
        Me.BarButtonItem_CollectTotals.Name = "BarButtonItem_CollectTotals"
        '
        'BarButtonItem_Send
        '
        Me.BarButtonItem_Send.Caption = "Restore Scale Data"
        Me.BarButtonItem_Send.CategoryGuid = New System.Guid("3b8cdfa2-1628-4e3a-b21f-066c8fd6e677")
        Me.BarButtonItem_Send.Glyph = My.Resources.Resources.Send
        Me.BarButtonItem_Send.Hint = "Restore Scale Data"
        Me.BarButtonItem_Send.Id = 0
        Me.BarButtonItem_Send.Name = "BarButtonItem_Send"
        '
        'Bar_MainMenu
        '
        Me.Bar_MainMenu.BarName = "Main menu"
        Me.Bar_MainMenu.DockCol = 0
        Me.Bar_MainMenu.DockRow = 0
        Me.Bar_MainMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar_MainMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_FileMenu, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_Data), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_OptionsMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_Utilities), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_HelpMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_Debug, True)})
        Me.Bar_MainMenu.OptionsBar.AllowQuickCustomization = False
        Me.Bar_MainMenu.OptionsBar.DisableClose = True
        Me.Bar_MainMenu.OptionsBar.DisableCustomization = True
        Me.Bar_MainMenu.OptionsBar.DrawDragBorder = False
        Me.Bar_MainMenu.OptionsBar.DrawSizeGrip = True
        Me.Bar_MainMenu.OptionsBar.MultiLine = True
        Me.Bar_MainMenu.OptionsBar.UseWholeRow = True
        Me.Bar_MainMenu.Text = "Main menu"
        '
        'BarSubItem_FileMenu
        '
        Me.BarSubItem_FileMenu.Caption = "&File"
        Me.BarSubItem_FileMenu.CategoryGuid = New System.Guid("54fd1bdc-4564-4141-9bfe-32102739ddca")
        Me.BarSubItem_FileMenu.Id = 9
        Me.BarSubItem_FileMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_New, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Restore), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_RecentProjects), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Save, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Export), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ConvertData, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Email), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ExportToMXi), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ProjectProperties, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Exit, True)})
        Me.BarSubItem_FileMenu.Name = "BarSubItem_FileMenu"
        '
        'BarButtonItem_New
        '
        Me.BarButtonItem_New.Caption = "New..."
        Me.BarButtonItem_New.Glyph = My.Resources.Resources.DocumentNewSmall
        Me.BarButtonItem_New.Id = 329
        Me.BarButtonItem_New.Name = "BarButtonItem_New"
        '
        'BarButtonItem_Restore
        '
        Me.BarButtonItem_Restore.Caption = "Restore"
        Me.BarButtonItem_Restore.CategoryGuid = New System.Guid("54fd1bdc-4564-4141-9bfe-32102739ddca")
        Me.BarButtonItem_Restore.Glyph = My.Resources.Resources.Folder3
        Me.BarButtonItem_Restore.Id = 204
        Me.BarButtonItem_Restore.Name = "BarButtonItem_Restore"
        '
        'BarSubItem_RecentProjects
        '
        Me.BarSubItem_RecentProjects.Caption = "Recent Projects"
        Me.BarSubItem_RecentProjects.Id = 335
        Me.BarSubItem_RecentProjects.Name = "BarSubItem_RecentProjects"
        '
        'BarButtonItem_Save
        '
        Me.BarButtonItem_Save.Caption = "Save"
        Me.BarButtonItem_Save.Glyph = My.Resources.Resources.Disk
        Me.BarButtonItem_Save.Id = 328
        Me.BarButtonItem_Save.Name = "BarButtonItem_Save"
        '
        'BarButtonItem_Export
        '
        Me.BarButtonItem_Export.Caption = "Export"
        Me.BarButtonItem_Export.CategoryGuid = New System.Guid("54fd1bdc-4564-4141-9bfe-32102739ddca")
        Me.BarButtonItem_Export.Glyph = My.Resources.Resources.Disks
        Me.BarButtonItem_Export.Id = 205
        Me.BarButtonItem_Export.Name = "BarButtonItem_Export"
        '
        'BarButtonItem_ConvertData
        '
        Me.BarButtonItem_ConvertData.Caption = "Convert"
        Me.BarButtonItem_ConvertData.CategoryGuid = New System.Guid("54fd1bdc-4564-4141-9bfe-32102739ddca")
        Me.BarButtonItem_ConvertData.Id = 211
        Me.BarButtonItem_ConvertData.Name = "BarButtonItem_ConvertData"
        '
        'BarButtonItem_Email
        '
        Me.BarButtonItem_Email.Caption = "Email"
        Me.BarButtonItem_Email.CategoryGuid = New System.Guid("54fd1bdc-4564-4141-9bfe-32102739ddca")
        Me.BarButtonItem_Email.Glyph = My.Resources.Resources.Email3
        Me.BarButtonItem_Email.Id = 206
        Me.BarButtonItem_Email.Name = "BarButtonItem_Email"
        '
        'BarButtonItem_ExportToMXi
        '
        Me.BarButtonItem_ExportToMXi.Caption = "Export to MXi"
        Me.BarButtonItem_ExportToMXi.Id = 315
        Me.BarButtonItem_ExportToMXi.Name = "BarButtonItem_ExportToMXi"
        '
        'BarButtonItem_ProjectProperties
        '
        Me.BarButtonItem_ProjectProperties.Caption = "Project Properties"
        Me.BarButtonItem_ProjectProperties.Id = 316
        Me.BarButtonItem_ProjectProperties.Name = "BarButtonItem_ProjectProperties"
        '
        'BarButtonItem_Exit
        '
        Me.BarButtonItem_Exit.Caption = "Exit"
        Me.BarButtonItem_Exit.CategoryGuid = New System.Guid("54fd1bdc-4564-4141-9bfe-32102739ddca")
        Me.BarButtonItem_Exit.Id = 13
        Me.BarButtonItem_Exit.Name = "BarButtonItem_Exit"
        '
        'BarSubItem_Data
        '
        Me.BarSubItem_Data.Caption = "Data"
        Me.BarSubItem_Data.CategoryGuid = New System.Guid("53d2623a-e39d-4f2b-bbfb-db8656766c45")
        Me.BarSubItem_Data.Id = 153
        Me.BarSubItem_Data.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DatabaseEditor_Menu, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PE_Menu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_MixAndMatch_Menu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem_KDE, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem_LDE, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_General), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ScheduledTask_Menu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_Totals), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_Excel, True)})
        Me.BarSubItem_Data.Name = "BarSubItem_Data"
        Me.BarSubItem_Data.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem_DatabaseEditor_Menu
        '
        Me.BarButtonItem_DatabaseEditor_Menu.Caption = "Database Editor"
        Me.BarButtonItem_DatabaseEditor_Menu.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_DatabaseEditor_Menu.Glyph = My.Resources.Resources.Database
        Me.BarButtonItem_DatabaseEditor_Menu.Id = 183
        Me.BarButtonItem_DatabaseEditor_Menu.Name = "BarButtonItem_DatabaseEditor_Menu"
        '
        'BarButtonItem_PE_Menu
        '
        Me.BarButtonItem_PE_Menu.Caption = "Product Editor"
        Me.BarButtonItem_PE_Menu.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_PE_Menu.Glyph = My.Resources.Resources.PenSmall
        Me.BarButtonItem_PE_Menu.Id = 184
        Me.BarButtonItem_PE_Menu.Name = "BarButtonItem_PE_Menu"
        '
        'BarButtonItem_MixAndMatch_Menu
        '
        Me.BarButtonItem_MixAndMatch_Menu.Caption = "Offers Centre"
        Me.BarButtonItem_MixAndMatch_Menu.Glyph = My.Resources.Resources.MixAndMatch_16x16
        Me.BarButtonItem_MixAndMatch_Menu.Id = 333
        Me.BarButtonItem_MixAndMatch_Menu.Name = "BarButtonItem_MixAndMatch_Menu"
        '
        'BarSubItem_KDE
        '
        Me.BarSubItem_KDE.Caption = "Keyboard Designer"
        Me.BarSubItem_KDE.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarSubItem_KDE.Glyph = My.Resources.Resources.Keyboard2
        Me.BarSubItem_KDE.Hint = "Keyboard Designer"
        Me.BarSubItem_KDE.Id = 22
        Me.BarSubItem_KDE.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_CreateKDE), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_OpenKDE), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ManageKDE, True)})
        Me.BarSubItem_KDE.Name = "BarSubItem_KDE"
        '
        'BarButtonItem_CreateKDE
        '
        Me.BarButtonItem_CreateKDE.ActAsDropDown = True
        Me.BarButtonItem_CreateKDE.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem_CreateKDE.Caption = "Create New Design..."
        Me.BarButtonItem_CreateKDE.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_CreateKDE.DropDownControl = Me.PopupControlContainer_Thumbnails
        Me.BarButtonItem_CreateKDE.Glyph = My.Resources.Resources.DocumentNewSmall
        Me.BarButtonItem_CreateKDE.Id = 24
        Me.BarButtonItem_CreateKDE.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K))
        Me.BarButtonItem_CreateKDE.Name = "BarButtonItem_CreateKDE"
        '
        'BarButtonItem_OpenKDE
        '
        Me.BarButtonItem_OpenKDE.ActAsDropDown = True
        Me.BarButtonItem_OpenKDE.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem_OpenKDE.Caption = "Open Design..."
        Me.BarButtonItem_OpenKDE.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_OpenKDE.DropDownControl = Me.PopupControlContainer_Thumbnails
        Me.BarButtonItem_OpenKDE.Glyph = My.Resources.Resources.Folder3
        Me.BarButtonItem_OpenKDE.Id = 23
        Me.BarButtonItem_OpenKDE.Name = "BarButtonItem_OpenKDE"
        '
        'BarButtonItem_ManageKDE
        '
        Me.BarButtonItem_ManageKDE.Caption = "Manage Designs"
        Me.BarButtonItem_ManageKDE.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_ManageKDE.Id = 106
        Me.BarButtonItem_ManageKDE.Name = "BarButtonItem_ManageKDE"
        '
        'BarSubItem_LDE
        '
        Me.BarSubItem_LDE.Caption = "Label Designer"
        Me.BarSubItem_LDE.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarSubItem_LDE.Glyph = My.Resources.Resources.Label2
        Me.BarSubItem_LDE.Hint = "Label Designer"
        Me.BarSubItem_LDE.Id = 29
        Me.BarSubItem_LDE.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_CreateLDE), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_OpenLDE), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ManageLDE, True)})
        Me.BarSubItem_LDE.Name = "BarSubItem_LDE"
        '
        'BarButtonItem_CreateLDE
        '
        Me.BarButtonItem_CreateLDE.ActAsDropDown = True
        Me.BarButtonItem_CreateLDE.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem_CreateLDE.Caption = "Create New Design..."
        Me.BarButtonItem_CreateLDE.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_CreateLDE.DropDownControl = Me.PopupControlContainer_Thumbnails
        Me.BarButtonItem_CreateLDE.Glyph = My.Resources.Resources.DocumentNewSmall
        Me.BarButtonItem_CreateLDE.Id = 30
        Me.BarButtonItem_CreateLDE.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L))
        Me.BarButtonItem_CreateLDE.Name = "BarButtonItem_CreateLDE"
        '
        'BarButtonItem_OpenLDE
        '
        Me.BarButtonItem_OpenLDE.ActAsDropDown = True
        Me.BarButtonItem_OpenLDE.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem_OpenLDE.Caption = "Open Design..."
        Me.BarButtonItem_OpenLDE.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_OpenLDE.DropDownControl = Me.PopupControlContainer_Thumbnails
        Me.BarButtonItem_OpenLDE.Glyph = My.Resources.Resources.Folder3
        Me.BarButtonItem_OpenLDE.Id = 31
        Me.BarButtonItem_OpenLDE.Name = "BarButtonItem_OpenLDE"
        '
        'BarButtonItem_ManageLDE
        '
        Me.BarButtonItem_ManageLDE.Caption = "Manage Designs"
        Me.BarButtonItem_ManageLDE.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_ManageLDE.Id = 107
        Me.BarButtonItem_ManageLDE.Name = "BarButtonItem_ManageLDE"
        '
        'BarSubItem_General
        '
        Me.BarSubItem_General.Caption = "General Data"
        Me.BarSubItem_General.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarSubItem_General.Id = 161
        Me.BarSubItem_General.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Barcode_Menu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_BinEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ContainerEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DepartmentEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DiscountEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_ECR), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ESL), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_GroupEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_MediaManager_Menu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_MessageEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Nutrient_Menu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_OperatingModeEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PackRunEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PluMacro_Menu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ScaleScheduledTasksMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem_Security, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_TaxRateEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_TimePeriod_Menu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_TraceSchemeEditor_Menu)})
        Me.BarSubItem_General.Name = "BarSubItem_General"
        '
        'BarButtonItem_Barcode_Menu
        '
        Me.BarButtonItem_Barcode_Menu.Caption = "Barcode Editor"
        Me.BarButtonItem_Barcode_Menu.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_Barcode_Menu.Glyph = My.Resources.Resources.Barcode
        Me.BarButtonItem_Barcode_Menu.Id = 226
        Me.BarButtonItem_Barcode_Menu.Name = "BarButtonItem_Barcode_Menu"
        '
        'BarButtonItem_BinEditor
        '
        Me.BarButtonItem_BinEditor.Caption = "Bin Editor"
        Me.BarButtonItem_BinEditor.Glyph = My.Resources.Resources.bin
        Me.BarButtonItem_BinEditor.Id = 373
        Me.BarButtonItem_BinEditor.Name = "BarButtonItem_BinEditor"
        '
        'BarButtonItem_ContainerEditor
        '
        Me.BarButtonItem_ContainerEditor.Caption = "Container Editor"
        Me.BarButtonItem_ContainerEditor.Glyph = My.Resources.Resources.container
        Me.BarButtonItem_ContainerEditor.Id = 372
        Me.BarButtonItem_ContainerEditor.Name = "BarButtonItem_ContainerEditor"
        '
        'BarButtonItem_DepartmentEditor
        '
        Me.BarButtonItem_DepartmentEditor.Caption = "Department Editor"
        Me.BarButtonItem_DepartmentEditor.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_DepartmentEditor.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_DepartmentEditor.Id = 252
        Me.BarButtonItem_DepartmentEditor.Name = "BarButtonItem_DepartmentEditor"
        '
        'BarButtonItem_DiscountEditor
        '
        Me.BarButtonItem_DiscountEditor.Caption = "Discount Editor"
        Me.BarButtonItem_DiscountEditor.CategoryGuid = New System.Guid("64ab5ee3-a639-4758-a992-a8882ba5c6de")
        Me.BarButtonItem_DiscountEditor.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_DiscountEditor.Id = 254
        Me.BarButtonItem_DiscountEditor.Name = "BarButtonItem_DiscountEditor"
        '
        'BarSubItem_ECR
        '
        Me.BarSubItem_ECR.Caption = "ECR"
        Me.BarSubItem_ECR.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarSubItem_ECR.Glyph = My.Resources.Resources.Hash_16x16
        Me.BarSubItem_ECR.Hint = "ECR"
        Me.BarSubItem_ECR.Id = 198
        Me.BarSubItem_ECR.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_LedgerEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PaymentTypeEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_EftEditor)})
        Me.BarSubItem_ECR.Name = "BarSubItem_ECR"
        '
        'BarButtonItem_LedgerEditor
        '
        Me.BarButtonItem_LedgerEditor.Caption = "Ledger Editor"
        Me.BarButtonItem_LedgerEditor.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_LedgerEditor.Glyph = My.Resources.Resources.Ledger02
        Me.BarButtonItem_LedgerEditor.Id = 194
        Me.BarButtonItem_LedgerEditor.Name = "BarButtonItem_LedgerEditor"
        '
        'BarButtonItem_PaymentTypeEditor
        '
        Me.BarButtonItem_PaymentTypeEditor.Caption = "Payment Type Editor"
        Me.BarButtonItem_PaymentTypeEditor.CategoryGuid = New System.Guid("53d2623a-e39d-4f2b-bbfb-db8656766c45")
        Me.BarButtonItem_PaymentTypeEditor.Glyph = My.Resources.Resources.Currency
        Me.BarButtonItem_PaymentTypeEditor.Id = 193
        Me.BarButtonItem_PaymentTypeEditor.Name = "BarButtonItem_PaymentTypeEditor"
        '
        'BarButtonItem_EftEditor
        '
        Me.BarButtonItem_EftEditor.Caption = "EFT Editor"
        Me.BarButtonItem_EftEditor.Glyph = My.Resources.Resources.EFT
        Me.BarButtonItem_EftEditor.Id = 307
        Me.BarButtonItem_EftEditor.Name = "BarButtonItem_EftEditor"
        '
        'BarButtonItem_ESL
        '
        Me.BarButtonItem_ESL.Caption = "Electronic Shelf Labels"
        Me.BarButtonItem_ESL.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_ESL.Id = 378
        Me.BarButtonItem_ESL.Name = "BarButtonItem_ESL"
        '
        'BarButtonItem_GroupEditor
        '
        Me.BarButtonItem_GroupEditor.Caption = "Group Editor"
        Me.BarButtonItem_GroupEditor.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_GroupEditor.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_GroupEditor.Id = 253
        Me.BarButtonItem_GroupEditor.Name = "BarButtonItem_GroupEditor"
        '
        'BarButtonItem_MediaManager_Menu
        '
        Me.BarButtonItem_MediaManager_Menu.Caption = "Media Manager"
        Me.BarButtonItem_MediaManager_Menu.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_MediaManager_Menu.Glyph = My.Resources.Resources.Media
        Me.BarButtonItem_MediaManager_Menu.Id = 185
        Me.BarButtonItem_MediaManager_Menu.Name = "BarButtonItem_MediaManager_Menu"
        '
        'BarButtonItem_MessageEditor
        '
        Me.BarButtonItem_MessageEditor.Caption = "Message Editor"
        Me.BarButtonItem_MessageEditor.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_MessageEditor.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_MessageEditor.Hint = "Message Editor"
        Me.BarButtonItem_MessageEditor.Id = 250
        Me.BarButtonItem_MessageEditor.Name = "BarButtonItem_MessageEditor"
        '
        'BarButtonItem_Nutrient_Menu
        '
        Me.BarButtonItem_Nutrient_Menu.Caption = "Nutrient Editor"
        Me.BarButtonItem_Nutrient_Menu.Glyph = My.Resources.Resources.Nutrition_16x16
        Me.BarButtonItem_Nutrient_Menu.Id = 338
        Me.BarButtonItem_Nutrient_Menu.Name = "BarButtonItem_Nutrient_Menu"
        '
        'BarButtonItem_OperatingModeEditor
        '
        Me.BarButtonItem_OperatingModeEditor.Caption = "Operating Mode Editor"
        Me.BarButtonItem_OperatingModeEditor.Glyph = My.Resources.Resources.modes
        Me.BarButtonItem_OperatingModeEditor.Id = 376
        Me.BarButtonItem_OperatingModeEditor.Name = "BarButtonItem_OperatingModeEditor"
        '
        'BarButtonItem_PackRunEditor
        '
        Me.BarButtonItem_PackRunEditor.Caption = "Pack Run Editor"
        Me.BarButtonItem_PackRunEditor.Glyph = My.Resources.Resources.packrun
        Me.BarButtonItem_PackRunEditor.Id = 371
        Me.BarButtonItem_PackRunEditor.Name = "BarButtonItem_PackRunEditor"
        '
        'BarButtonItem_PluMacro_Menu
        '
        Me.BarButtonItem_PluMacro_Menu.Caption = "PLU Macro Editor"
        Me.BarButtonItem_PluMacro_Menu.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_PluMacro_Menu.Id = 359
        Me.BarButtonItem_PluMacro_Menu.Name = "BarButtonItem_PluMacro_Menu"
        '
        'BarButtonItem_ScaleScheduledTasksMenu
        '
        Me.BarButtonItem_ScaleScheduledTasksMenu.Caption = "Scale Scheduled Task Editor"
        Me.BarButtonItem_ScaleScheduledTasksMenu.Glyph = My.Resources.Resources.Calendar4
        Me.BarButtonItem_ScaleScheduledTasksMenu.Id = 304
        Me.BarButtonItem_ScaleScheduledTasksMenu.Name = "BarButtonItem_ScaleScheduledTasksMenu"
        '
        'BarSubItem_Security
        '
        Me.BarSubItem_Security.Caption = "Security"
        Me.BarSubItem_Security.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarSubItem_Security.Glyph = My.Resources.Resources.Security
        Me.BarSubItem_Security.Hint = "Security"
        Me.BarSubItem_Security.Id = 158
        Me.BarSubItem_Security.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SecurityEditor_Menu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_FunctionEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_OperatorEditor)})
        Me.BarSubItem_Security.Name = "BarSubItem_Security"
        '
        'BarButtonItem_SecurityEditor_Menu
        '
        Me.BarButtonItem_SecurityEditor_Menu.Caption = "Security Editor"
        Me.BarButtonItem_SecurityEditor_Menu.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_SecurityEditor_Menu.Glyph = My.Resources.Resources.Security
        Me.BarButtonItem_SecurityEditor_Menu.Id = 157
        Me.BarButtonItem_SecurityEditor_Menu.LargeGlyph = My.Resources.Resources.Shield
        Me.BarButtonItem_SecurityEditor_Menu.Name = "BarButtonItem_SecurityEditor_Menu"
        '
        'BarButtonItem_FunctionEditor
        '
        Me.BarButtonItem_FunctionEditor.Caption = "Function Editor"
        Me.BarButtonItem_FunctionEditor.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_FunctionEditor.Glyph = My.Resources.Resources.Star
        Me.BarButtonItem_FunctionEditor.Id = 159
        Me.BarButtonItem_FunctionEditor.Name = "BarButtonItem_FunctionEditor"
        '
        'BarButtonItem_OperatorEditor
        '
        Me.BarButtonItem_OperatorEditor.Caption = "Operator Editor"
        Me.BarButtonItem_OperatorEditor.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_OperatorEditor.Glyph = My.Resources.Resources.Operators
        Me.BarButtonItem_OperatorEditor.Id = 160
        Me.BarButtonItem_OperatorEditor.Name = "BarButtonItem_OperatorEditor"
        '
        'BarButtonItem_TaxRateEditor
        '
        Me.BarButtonItem_TaxRateEditor.Caption = "Tax Rate Editor"
        Me.BarButtonItem_TaxRateEditor.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_TaxRateEditor.Id = 375
        Me.BarButtonItem_TaxRateEditor.Name = "BarButtonItem_TaxRateEditor"
        '
        'BarButtonItem_TimePeriod_Menu
        '
        Me.BarButtonItem_TimePeriod_Menu.Caption = "Time Period Editor"
        Me.BarButtonItem_TimePeriod_Menu.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_TimePeriod_Menu.Id = 317
        Me.BarButtonItem_TimePeriod_Menu.Name = "BarButtonItem_TimePeriod_Menu"
        '
        'BarButtonItem_TraceSchemeEditor_Menu
        '
        Me.BarButtonItem_TraceSchemeEditor_Menu.Caption = "Trace Scheme Editor"
        Me.BarButtonItem_TraceSchemeEditor_Menu.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_TraceSchemeEditor_Menu.Glyph = My.Resources.Resources.Loop2
        Me.BarButtonItem_TraceSchemeEditor_Menu.Id = 186
        Me.BarButtonItem_TraceSchemeEditor_Menu.Name = "BarButtonItem_TraceSchemeEditor_Menu"
        '
        'BarButtonItem_ScheduledTask_Menu
        '
        Me.BarButtonItem_ScheduledTask_Menu.Caption = "Scheduled Task Manager"
        Me.BarButtonItem_ScheduledTask_Menu.Glyph = My.Resources.Resources.Clock_16x16
        Me.BarButtonItem_ScheduledTask_Menu.Id = 361
        Me.BarButtonItem_ScheduledTask_Menu.Name = "BarButtonItem_ScheduledTask_Menu"
        '
        'BarSubItem_Totals
        '
        Me.BarSubItem_Totals.Caption = "Totals"
        Me.BarSubItem_Totals.Glyph = My.Resources.Resources.Money_16x16
        Me.BarSubItem_Totals.Id = 274
        Me.BarSubItem_Totals.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ExportTotalsToCSV), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ExportTotalsToExcel), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ArchiveTotals, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_RestoreArchive)})
        Me.BarSubItem_Totals.Name = "BarSubItem_Totals"
        '
        'BarButtonItem_ExportTotalsToCSV
        '
        Me.BarButtonItem_ExportTotalsToCSV.Caption = "Export to CSV"
        Me.BarButtonItem_ExportTotalsToCSV.Glyph = My.Resources.Resources.CSV_16x16
        Me.BarButtonItem_ExportTotalsToCSV.Id = 276
        Me.BarButtonItem_ExportTotalsToCSV.Name = "BarButtonItem_ExportTotalsToCSV"
        '
        'BarButtonItem_ExportTotalsToExcel
        '
        Me.BarButtonItem_ExportTotalsToExcel.Caption = "Export to Excel"
        Me.BarButtonItem_ExportTotalsToExcel.Glyph = My.Resources.Resources.Excel_16x16
        Me.BarButtonItem_ExportTotalsToExcel.Id = 275
        Me.BarButtonItem_ExportTotalsToExcel.Name = "BarButtonItem_ExportTotalsToExcel"
        '
        'BarButtonItem_ArchiveTotals
        '
        Me.BarButtonItem_ArchiveTotals.Caption = "Archive Totals Data"
        Me.BarButtonItem_ArchiveTotals.Glyph = My.Resources.Resources.Safe3
        Me.BarButtonItem_ArchiveTotals.Id = 271
        Me.BarButtonItem_ArchiveTotals.Name = "BarButtonItem_ArchiveTotals"
        '
        'BarButtonItem_RestoreArchive
        '
        Me.BarButtonItem_RestoreArchive.Caption = "Restore Totals Data Archive"
        Me.BarButtonItem_RestoreArchive.Id = 272
        Me.BarButtonItem_RestoreArchive.Name = "BarButtonItem_RestoreArchive"
        Me.BarButtonItem_RestoreArchive.Tag = "-"
        '
        'BarSubItem_Excel
        '
        Me.BarSubItem_Excel.Caption = "Excel"
        Me.BarSubItem_Excel.CategoryGuid = New System.Guid("64ab5ee3-a639-4758-a992-a8882ba5c6de")
        Me.BarSubItem_Excel.Id = 224
        Me.BarSubItem_Excel.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ExcelImport), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ExcelExport), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_BasicExcel, True)})
        Me.BarSubItem_Excel.Name = "BarSubItem_Excel"
        '
        'BarButtonItem_ExcelImport
        '
        Me.BarButtonItem_ExcelImport.Caption = "Import..."
        Me.BarButtonItem_ExcelImport.CategoryGuid = New System.Guid("64ab5ee3-a639-4758-a992-a8882ba5c6de")
        Me.BarButtonItem_ExcelImport.Glyph = My.Resources.Resources.Import
        Me.BarButtonItem_ExcelImport.Id = 223
        Me.BarButtonItem_ExcelImport.Name = "BarButtonItem_ExcelImport"
        '
        'BarButtonItem_ExcelExport
        '
        Me.BarButtonItem_ExcelExport.Caption = "Export..."
        Me.BarButtonItem_ExcelExport.CategoryGuid = New System.Guid("64ab5ee3-a639-4758-a992-a8882ba5c6de")
        Me.BarButtonItem_ExcelExport.Glyph = My.Resources.Resources.Export
        Me.BarButtonItem_ExcelExport.Id = 225
        Me.BarButtonItem_ExcelExport.Name = "BarButtonItem_ExcelExport"
        '
        'BarButtonItem_BasicExcel
        '
        Me.BarButtonItem_BasicExcel.Caption = "Generate Basic Spreadsheet..."
        Me.BarButtonItem_BasicExcel.CategoryGuid = New System.Guid("64ab5ee3-a639-4758-a992-a8882ba5c6de")
        Me.BarButtonItem_BasicExcel.Id = 243
        Me.BarButtonItem_BasicExcel.Name = "BarButtonItem_BasicExcel"
        '
        'BarSubItem_OptionsMenu
        '
        Me.BarSubItem_OptionsMenu.Caption = "Options"
        Me.BarSubItem_OptionsMenu.CategoryGuid = New System.Guid("8364e085-5b4e-4b94-8faf-e2732ba07ff4")
        Me.BarSubItem_OptionsMenu.Id = 32
        Me.BarSubItem_OptionsMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Preferences), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_FullScreen, True)})
        Me.BarSubItem_OptionsMenu.Name = "BarSubItem_OptionsMenu"
        '
        'BarButtonItem_Preferences
        '
        Me.BarButtonItem_Preferences.Caption = "Preferences..."
        Me.BarButtonItem_Preferences.CategoryGuid = New System.Guid("8364e085-5b4e-4b94-8faf-e2732ba07ff4")
        Me.BarButtonItem_Preferences.Glyph = My.Resources.Resources.Screwdriver
        Me.BarButtonItem_Preferences.Id = 33
        Me.BarButtonItem_Preferences.Name = "BarButtonItem_Preferences"
        '
        'BarButtonItem_FullScreen
        '
        Me.BarButtonItem_FullScreen.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem_FullScreen.Caption = "Full Screen"
        Me.BarButtonItem_FullScreen.CategoryGuid = New System.Guid("8364e085-5b4e-4b94-8faf-e2732ba07ff4")
        Me.BarButtonItem_FullScreen.Glyph = My.Resources.Resources.FullScreen1
        Me.BarButtonItem_FullScreen.Id = 120
        Me.BarButtonItem_FullScreen.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F11)
        Me.BarButtonItem_FullScreen.Name = "BarButtonItem_FullScreen"
        '
        'BarSubItem_Utilities
        '
        Me.BarSubItem_Utilities.Caption = "Utilities"
        Me.BarSubItem_Utilities.CategoryGuid = New System.Guid("bcbd19b0-388a-4cd8-8c4e-f28c9b561782")
        Me.BarSubItem_Utilities.Id = 111
        Me.BarSubItem_Utilities.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_JobManager, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Import, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ImportDownload), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_LoadAlertDetails, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DiagsLogsViewer), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_LoadAssetInformation), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Ping, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_MergeData, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ResetChangeFlags), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PurgeDeletions), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DeleteAllData), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ImportFailedTotals), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_PeerDataManagement, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_EmailLogs, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1, True)})
        Me.BarSubItem_Utilities.Name = "BarSubItem_Utilities"
        '
        'BarButtonItem_JobManager
        '
        Me.BarButtonItem_JobManager.Caption = "Job Manager..."
        Me.BarButtonItem_JobManager.Glyph = My.Resources.Resources.Cube3
        Me.BarButtonItem_JobManager.Id = 310
        Me.BarButtonItem_JobManager.Name = "BarButtonItem_JobManager"
        '
        'BarButtonItem_Import
        '
        Me.BarButtonItem_Import.Caption = "Import"
        Me.BarButtonItem_Import.Id = 365
        Me.BarButtonItem_Import.Name = "BarButtonItem_Import"
        '
        'BarButtonItem_ImportDownload
        '
        Me.BarButtonItem_ImportDownload.Caption = "Import and Download"
        Me.BarButtonItem_ImportDownload.Id = 366
        Me.BarButtonItem_ImportDownload.Name = "BarButtonItem_ImportDownload"
        '
        'BarButtonItem_LoadAlertDetails
        '
        Me.BarButtonItem_LoadAlertDetails.Caption = "Load Alert Details..."
        Me.BarButtonItem_LoadAlertDetails.Id = 297
        Me.BarButtonItem_LoadAlertDetails.Name = "BarButtonItem_LoadAlertDetails"
        '
        'BarButtonItem_DiagsLogsViewer
        '
        Me.BarButtonItem_DiagsLogsViewer.Caption = "Load Diagnostics Logs..."
        Me.BarButtonItem_DiagsLogsViewer.CategoryGuid = New System.Guid("bcbd19b0-388a-4cd8-8c4e-f28c9b561782")
        Me.BarButtonItem_DiagsLogsViewer.Glyph = My.Resources.Resources.NewsInfo
        Me.BarButtonItem_DiagsLogsViewer.Id = 113
        Me.BarButtonItem_DiagsLogsViewer.Name = "BarButtonItem_DiagsLogsViewer"
        '
        'BarButtonItem_LoadAssetInformation
        '
        Me.BarButtonItem_LoadAssetInformation.Caption = "Load Asset Information..."
        Me.BarButtonItem_LoadAssetInformation.Id = 308
        Me.BarButtonItem_LoadAssetInformation.Name = "BarButtonItem_LoadAssetInformation"
        '
        'BarButtonItem_Ping
        '
        Me.BarButtonItem_Ping.ActAsDropDown = True
        Me.BarButtonItem_Ping.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem_Ping.Caption = "Ping"
        Me.BarButtonItem_Ping.CategoryGuid = New System.Guid("0f2bae2b-429b-4682-9c34-f9839395c5f7")
        Me.BarButtonItem_Ping.DropDownControl = Me.PopupControlContainer_ScaleDetails
        Me.BarButtonItem_Ping.Glyph = My.Resources.Resources.Ping
        Me.BarButtonItem_Ping.Hint = "Ping"
        Me.BarButtonItem_Ping.Id = 82
        Me.BarButtonItem_Ping.Name = "BarButtonItem_Ping"
        '
        'PopupControlContainer_ScaleDetails
        '
        Me.PopupControlContainer_ScaleDetails.AutoSize = True
        Me.PopupControlContainer_ScaleDetails.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer_ScaleDetails.Controls.Add(Me.LayoutControl_Detect)
        Me.PopupControlContainer_ScaleDetails.Location = New System.Drawing.Point(12, 73)
        Me.PopupControlContainer_ScaleDetails.Manager = Me.BarManager_Main
        Me.PopupControlContainer_ScaleDetails.Name = "PopupControlContainer_ScaleDetails"
        Me.PopupControlContainer_ScaleDetails.Size = New System.Drawing.Size(322, 88)
        Me.PopupControlContainer_ScaleDetails.TabIndex = 13
        Me.PopupControlContainer_ScaleDetails.Visible = False
        '
        'LayoutControl_Detect
        '
        Me.LayoutControl_Detect.AllowCustomization = False
        Me.LayoutControl_Detect.Controls.Add(Me.SimpleButton_Detect)
        Me.LayoutControl_Detect.Controls.Add(Me.TextEdit_IPAddress)
        Me.LayoutControl_Detect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Detect.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Detect.Name = "LayoutControl_Detect"
        Me.LayoutControl_Detect.OptionsView.AllowHotTrack = True
        Me.LayoutControl_Detect.Root = Me.LayoutControlGroup_Detect
        Me.LayoutControl_Detect.Size = New System.Drawing.Size(322, 88)
        Me.LayoutControl_Detect.TabIndex = 0
        Me.LayoutControl_Detect.Text = "Detect"
        '
        'SimpleButton_Detect
        '
        Me.SimpleButton_Detect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Detect.Location = New System.Drawing.Point(2, 63)
        Me.SimpleButton_Detect.Name = "SimpleButton_Detect"
        Me.SimpleButton_Detect.Size = New System.Drawing.Size(318, 22)
        Me.SimpleButton_Detect.StyleController = Me.LayoutControl_Detect
        Me.SimpleButton_Detect.TabIndex = 2
        Me.SimpleButton_Detect.Text = "Ping"
        '
        'TextEdit_IPAddress
        '
        Me.TextEdit_IPAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit_IPAddress.Location = New System.Drawing.Point(65, 29)
        Me.TextEdit_IPAddress.Name = "TextEdit_IPAddress"
        Me.TextEdit_IPAddress.Properties.Mask.AutoComplete = DevExpress.XtraEditors.Mask.AutoCompleteType.Strong
        Me.TextEdit_IPAddress.Properties.Mask.BeepOnError = True
        Me.TextEdit_IPAddress.Properties.Mask.EditMask = "(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(" & _
            "25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)"
        Me.TextEdit_IPAddress.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TextEdit_IPAddress.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_IPAddress.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_IPAddress.Size = New System.Drawing.Size(247, 20)
        Me.TextEdit_IPAddress.StyleController = Me.LayoutControl_Detect
        Me.TextEdit_IPAddress.TabIndex = 0
        '
        'LayoutControlGroup_Detect
        '
        Me.LayoutControlGroup_Detect.CustomizationFormText = "Detect"
        Me.LayoutControlGroup_Detect.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Detect.GroupBordersVisible = False
        Me.LayoutControlGroup_Detect.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Detect, Me.SimpleSeparator1, Me.LayoutControlGroup_DetectScales})
        Me.LayoutControlGroup_Detect.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Detect.Name = "LayoutControlGroup_Detect"
        Me.LayoutControlGroup_Detect.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Detect.Size = New System.Drawing.Size(322, 88)
        Me.LayoutControlGroup_Detect.Text = "Detect"
        Me.LayoutControlGroup_Detect.TextVisible = False
        '
        'LayoutControlItem_Detect
        '
        Me.LayoutControlItem_Detect.Control = Me.SimpleButton_Detect
        Me.LayoutControlItem_Detect.CustomizationFormText = "Detect"
        Me.LayoutControlItem_Detect.Location = New System.Drawing.Point(0, 61)
        Me.LayoutControlItem_Detect.Name = "LayoutControlItem_Detect"
        Me.LayoutControlItem_Detect.Size = New System.Drawing.Size(322, 27)
        Me.LayoutControlItem_Detect.Text = "Detect"
        Me.LayoutControlItem_Detect.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Detect.TextVisible = False
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.CustomizationFormText = "SimpleSeparator1"
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 59)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(322, 2)
        '
        'LayoutControlGroup_DetectScales
        '
        Me.LayoutControlGroup_DetectScales.CustomizationFormText = "Enter details of the scale to detect"
        Me.LayoutControlGroup_DetectScales.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_IP})
        Me.LayoutControlGroup_DetectScales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_DetectScales.Name = "LayoutControlGroup_DetectScales"
        Me.LayoutControlGroup_DetectScales.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_DetectScales.Size = New System.Drawing.Size(322, 59)
        Me.LayoutControlGroup_DetectScales.Text = "Enter the IP Address to ping"
        '
        'LayoutControlItem_IP
        '
        Me.LayoutControlItem_IP.Control = Me.TextEdit_IPAddress
        Me.LayoutControlItem_IP.CustomizationFormText = "IP Address"
        Me.LayoutControlItem_IP.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_IP.Name = "LayoutControlItem_IP"
        Me.LayoutControlItem_IP.Size = New System.Drawing.Size(306, 24)
        Me.LayoutControlItem_IP.Text = "IP Address"
        Me.LayoutControlItem_IP.TextSize = New System.Drawing.Size(52, 13)
        '
        'BarSubItem_MergeData
        '
        Me.BarSubItem_MergeData.Caption = "Merge Data"
        Me.BarSubItem_MergeData.Glyph = My.Resources.Resources.Join_16x16
        Me.BarSubItem_MergeData.Id = 343
        Me.BarSubItem_MergeData.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_MergeScale), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_MergeProject)})
        Me.BarSubItem_MergeData.Name = "BarSubItem_MergeData"
        '
        'BarButtonItem_MergeScale
        '
        Me.BarButtonItem_MergeScale.Caption = "Merge from Scale"
        Me.BarButtonItem_MergeScale.Glyph = My.Resources.Resources.Receive2
        Me.BarButtonItem_MergeScale.Id = 291
        Me.BarButtonItem_MergeScale.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U))
        Me.BarButtonItem_MergeScale.Name = "BarButtonItem_MergeScale"
        '
        'BarButtonItem_MergeProject
        '
        Me.BarButtonItem_MergeProject.Caption = "Merge from Project"
        Me.BarButtonItem_MergeProject.Glyph = My.Resources.Resources.Join_16x16
        Me.BarButtonItem_MergeProject.Id = 344
        Me.BarButtonItem_MergeProject.Name = "BarButtonItem_MergeProject"
        '
        'BarButtonItem_ResetChangeFlags
        '
        Me.BarButtonItem_ResetChangeFlags.Caption = "Reset Change Flags"
        Me.BarButtonItem_ResetChangeFlags.Id = 267
        Me.BarButtonItem_ResetChangeFlags.Name = "BarButtonItem_ResetChangeFlags"
        Me.BarButtonItem_ResetChangeFlags.Tag = ""
        '
        'BarButtonItem_PurgeDeletions
        '
        Me.BarButtonItem_PurgeDeletions.Caption = "Purge Deletions"
        Me.BarButtonItem_PurgeDeletions.Id = 346
        Me.BarButtonItem_PurgeDeletions.Name = "BarButtonItem_PurgeDeletions"
        '
        'BarButtonItem_DeleteAllData
        '
        Me.BarButtonItem_DeleteAllData.Caption = "Delete ALL data"
        Me.BarButtonItem_DeleteAllData.Glyph = My.Resources.Resources.Exclamation_16x16
        Me.BarButtonItem_DeleteAllData.Id = 298
        Me.BarButtonItem_DeleteAllData.Name = "BarButtonItem_DeleteAllData"
        '
        'BarButtonItem_ImportFailedTotals
        '
        Me.BarButtonItem_ImportFailedTotals.Caption = "Import Failed Totals"
        Me.BarButtonItem_ImportFailedTotals.Id = 360
        Me.BarButtonItem_ImportFailedTotals.Name = "BarButtonItem_ImportFailedTotals"
        '
        'BarSubItem_PeerDataManagement
        '
        Me.BarSubItem_PeerDataManagement.Caption = "Peer Data Managemment"
        Me.BarSubItem_PeerDataManagement.Glyph = My.Resources.Resources.Peers_16x16
        Me.BarSubItem_PeerDataManagement.Id = 357
        Me.BarSubItem_PeerDataManagement.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_GenAllChangeData), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_KnownPeers), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DeleteAllChangeData)})
        Me.BarSubItem_PeerDataManagement.Name = "BarSubItem_PeerDataManagement"
        '
        'BarButtonItem_GenAllChangeData
        '
        Me.BarButtonItem_GenAllChangeData.Caption = "Generate All Change Data For All Peers"
        Me.BarButtonItem_GenAllChangeData.Glyph = My.Resources.Resources.Peers_16x16
        Me.BarButtonItem_GenAllChangeData.Id = 351
        Me.BarButtonItem_GenAllChangeData.Name = "BarButtonItem_GenAllChangeData"
        '
        'BarButtonItem_KnownPeers
        '
        Me.BarButtonItem_KnownPeers.Caption = "View Known Peers"
        Me.BarButtonItem_KnownPeers.Id = 353
        Me.BarButtonItem_KnownPeers.Name = "BarButtonItem_KnownPeers"
        '
        'BarButtonItem_DeleteAllChangeData
        '
        Me.BarButtonItem_DeleteAllChangeData.Caption = "Delete All Change Data"
        Me.BarButtonItem_DeleteAllChangeData.Glyph = My.Resources.Resources.ClearData_16x16
        Me.BarButtonItem_DeleteAllChangeData.Id = 355
        Me.BarButtonItem_DeleteAllChangeData.Name = "BarButtonItem_DeleteAllChangeData"
        '
        'BarButtonItem_EmailLogs
        '
        Me.BarButtonItem_EmailLogs.Caption = "Email Applications Logs"
        Me.BarButtonItem_EmailLogs.Id = 330
        Me.BarButtonItem_EmailLogs.Name = "BarButtonItem_EmailLogs"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "User && Role Management"
        Me.BarSubItem1.Glyph = My.Resources.Resources.User2_16x16
        Me.BarSubItem1.Id = 368
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_User), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Role)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem_User
        '
        Me.BarButtonItem_User.Caption = "User Editor"
        Me.BarButtonItem_User.Glyph = My.Resources.Resources.user
        Me.BarButtonItem_User.Id = 369
        Me.BarButtonItem_User.Name = "BarButtonItem_User"
        '
        'BarButtonItem_Role
        '
        Me.BarButtonItem_Role.Caption = "Role Editor"
        Me.BarButtonItem_Role.Glyph = My.Resources.Resources.role
        Me.BarButtonItem_Role.Id = 370
        Me.BarButtonItem_Role.Name = "BarButtonItem_Role"
        '
        'BarSubItem_HelpMenu
        '
        Me.BarSubItem_HelpMenu.Caption = "Help"
        Me.BarSubItem_HelpMenu.CategoryGuid = New System.Guid("4c00811c-b753-4293-8833-a97993c86653")
        Me.BarSubItem_HelpMenu.Id = 47
        Me.BarSubItem_HelpMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_MXBHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_About, True)})
        Me.BarSubItem_HelpMenu.Name = "BarSubItem_HelpMenu"
        '
        'BarButtonItem_MXBHelp
        '
        Me.BarButtonItem_MXBHelp.Caption = "MXBusiness"
        Me.BarButtonItem_MXBHelp.CategoryGuid = New System.Guid("4c00811c-b753-4293-8833-a97993c86653")
        Me.BarButtonItem_MXBHelp.Glyph = My.Resources.Resources.MXBUSIconPNG
        Me.BarButtonItem_MXBHelp.Id = 151
        Me.BarButtonItem_MXBHelp.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F1)
        Me.BarButtonItem_MXBHelp.Name = "BarButtonItem_MXBHelp"
        Me.BarButtonItem_MXBHelp.Tag = "MXBusiness"
        '
        'BarButtonItem_About
        '
        Me.BarButtonItem_About.Caption = "About"
        Me.BarButtonItem_About.CategoryGuid = New System.Guid("4c00811c-b753-4293-8833-a97993c86653")
        Me.BarButtonItem_About.Glyph = My.Resources.Resources.MXBUSIconPNG
        Me.BarButtonItem_About.Id = 49
        Me.BarButtonItem_About.Name = "BarButtonItem_About"
        '
        'BarSubItem_Debug
        '
        Me.BarSubItem_Debug.Caption = "Debug"
        Me.BarSubItem_Debug.Id = 237
        Me.BarSubItem_Debug.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14)})
        Me.BarSubItem_Debug.Name = "BarSubItem_Debug"
        Me.BarSubItem_Debug.Tag = "-"
        Me.BarSubItem_Debug.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Process Changed Flags"
        Me.BarButtonItem2.Id = 268
        Me.BarButtonItem2.Name = "BarButtonItem2"
        Me.BarButtonItem2.Tag = "-"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Get changed count"
        Me.BarButtonItem1.Id = 306
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.Tag = "-"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Throw unhandled exception (Main Thread)"
        Me.BarButtonItem7.Id = 326
        Me.BarButtonItem7.Name = "BarButtonItem7"
        Me.BarButtonItem7.Tag = "-"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "Throw unhandleed exception (Background Thread)"
        Me.BarButtonItem15.Id = 362
        Me.BarButtonItem15.Name = "BarButtonItem15"
        Me.BarButtonItem15.Tag = "-"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "Purge All Totals"
        Me.BarButtonItem11.Id = 347
        Me.BarButtonItem11.Name = "BarButtonItem11"
        Me.BarButtonItem11.Tag = "-"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Delete all IMDb Data"
        Me.BarButtonItem6.Id = 325
        Me.BarButtonItem6.Name = "BarButtonItem6"
        Me.BarButtonItem6.Tag = "-"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Mark all IMDb Data for deletion"
        Me.BarButtonItem8.Id = 330
        Me.BarButtonItem8.Name = "BarButtonItem8"
        Me.BarButtonItem8.Tag = "-"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "Create Records in all tables"
        Me.BarButtonItem12.Id = 348
        Me.BarButtonItem12.Name = "BarButtonItem12"
        Me.BarButtonItem12.Tag = "-"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "Import change data"
        Me.BarButtonItem13.Id = 354
        Me.BarButtonItem13.Name = "BarButtonItem13"
        Me.BarButtonItem13.Tag = "-"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Reset MXBusiness to Initial settings"
        Me.BarButtonItem3.Glyph = My.Resources.Resources.Exclamation_16x16
        Me.BarButtonItem3.Id = 324
        Me.BarButtonItem3.Name = "BarButtonItem3"
        Me.BarButtonItem3.Tag = "-"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Install Scheduler Service"
        Me.BarButtonItem4.Id = 319
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.BarButtonItem4.Tag = "-"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Remove Scheduler Service"
        Me.BarButtonItem5.Id = 320
        Me.BarButtonItem5.Name = "BarButtonItem5"
        Me.BarButtonItem5.Tag = "-"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Cause database errors"
        Me.BarButtonItem10.Id = 345
        Me.BarButtonItem10.Name = "BarButtonItem10"
        Me.BarButtonItem10.Tag = "-"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Save Database"
        Me.BarButtonItem9.Id = 364
        Me.BarButtonItem9.Name = "BarButtonItem9"
        Me.BarButtonItem9.Tag = "-"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "Save Data to SQL Database"
        Me.BarButtonItem14.Id = 367
        Me.BarButtonItem14.Name = "BarButtonItem14"
        Me.BarButtonItem14.Tag = "-"
        '
        'Bar_Project
        '
        Me.Bar_Project.BarName = "Project"
        Me.Bar_Project.DockCol = 1
        Me.Bar_Project.DockRow = 1
        Me.Bar_Project.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar_Project.FloatLocation = New System.Drawing.Point(496, 196)
        Me.Bar_Project.FloatSize = New System.Drawing.Size(198, 23)
        Me.Bar_Project.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DBE), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PLUEditor, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_MixAndMatch), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem_KDE, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem_LDE, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ReportCentre), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Alerts), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_OtherDataEditors)})
        Me.Bar_Project.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Project.OptionsBar.DisableClose = True
        Me.Bar_Project.OptionsBar.DisableCustomization = True
        Me.Bar_Project.OptionsBar.DrawDragBorder = False
        Me.Bar_Project.Text = "Project"
        Me.Bar_Project.Visible = False
        '
        'BarButtonItem_DBE
        '
        Me.BarButtonItem_DBE.Caption = "Database Editor"
        Me.BarButtonItem_DBE.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_DBE.Glyph = My.Resources.Resources.Database2
        Me.BarButtonItem_DBE.Hint = "Database Editor"
        Me.BarButtonItem_DBE.Id = 2
        Me.BarButtonItem_DBE.Name = "BarButtonItem_DBE"
        '
        'BarButtonItem_PLUEditor
        '
        Me.BarButtonItem_PLUEditor.Caption = "Product Editor"
        Me.BarButtonItem_PLUEditor.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_PLUEditor.Glyph = My.Resources.Resources.Pen
        Me.BarButtonItem_PLUEditor.Hint = "Product Editor"
        Me.BarButtonItem_PLUEditor.Id = 130
        Me.BarButtonItem_PLUEditor.Name = "BarButtonItem_PLUEditor"
        '
        'BarButtonItem_MixAndMatch
        '
        Me.BarButtonItem_MixAndMatch.Caption = "Offers Centre"
        Me.BarButtonItem_MixAndMatch.Glyph = My.Resources.Resources.MixAndMatch
        Me.BarButtonItem_MixAndMatch.Id = 334
        Me.BarButtonItem_MixAndMatch.Name = "BarButtonItem_MixAndMatch"
        '
        'BarButtonItem_ReportCentre
        '
        Me.BarButtonItem_ReportCentre.Caption = "Report Centre"
        Me.BarButtonItem_ReportCentre.Glyph = My.Resources.Resources.Report_32x32
        Me.BarButtonItem_ReportCentre.Id = 278
        Me.BarButtonItem_ReportCentre.Name = "BarButtonItem_ReportCentre"
        '
        'BarButtonItem_Alerts
        '
        Me.BarButtonItem_Alerts.ActAsDropDown = True
        Me.BarButtonItem_Alerts.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem_Alerts.Caption = "Scheduled Task Alerts"
        Me.BarButtonItem_Alerts.DropDownControl = Me.PopupControlContainer_Alerts
        Me.BarButtonItem_Alerts.Enabled = False
        Me.BarButtonItem_Alerts.Glyph = My.Resources.Resources.CircleStar1_32x32
        Me.BarButtonItem_Alerts.Hint = "Scheduled Task Alerts"
        Me.BarButtonItem_Alerts.Id = 284
        Me.BarButtonItem_Alerts.Name = "BarButtonItem_Alerts"
        '
        'BarSubItem_OtherDataEditors
        '
        Me.BarSubItem_OtherDataEditors.Caption = "Other Data Editors"
        Me.BarSubItem_OtherDataEditors.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarSubItem_OtherDataEditors.Glyph = My.Resources.Resources.Messages
        Me.BarSubItem_OtherDataEditors.Hint = "Other Data Editors"
        Me.BarSubItem_OtherDataEditors.Id = 251
        Me.BarSubItem_OtherDataEditors.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_BarcodeEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_BinEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ContainerEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DepartmentEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DiscountEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem_ECR), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ESL), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_GroupEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_MediaManager), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_MessageEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Nutrient), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_OperatingModeEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PackRunEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PluMacro), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PrintDataEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_PrinterEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ScheduledTasks), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_ScheduledTaskManager), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SecurityEditor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_TaxRateEditor_Other), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_TimePeriod), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_TraceSchemeEditor)})
        Me.BarSubItem_OtherDataEditors.Name = "BarSubItem_OtherDataEditors"
        Me.BarSubItem_OtherDataEditors.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem_BarcodeEditor
        '
        Me.BarButtonItem_BarcodeEditor.Caption = "Barcode Editor"
        Me.BarButtonItem_BarcodeEditor.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_BarcodeEditor.Glyph = My.Resources.Resources.Barcode
        Me.BarButtonItem_BarcodeEditor.Hint = "Barcode Editor"
        Me.BarButtonItem_BarcodeEditor.Id = 227
        Me.BarButtonItem_BarcodeEditor.Name = "BarButtonItem_BarcodeEditor"
        '
        'BarButtonItem_MediaManager
        '
        Me.BarButtonItem_MediaManager.Caption = "Media Manager"
        Me.BarButtonItem_MediaManager.CategoryGuid = New System.Guid("f51534cd-1c38-45ac-810f-4f7861ca0bca")
        Me.BarButtonItem_MediaManager.Glyph = My.Resources.Resources.Media
        Me.BarButtonItem_MediaManager.Hint = "Media Manager"
        Me.BarButtonItem_MediaManager.Id = 6
        Me.BarButtonItem_MediaManager.Name = "BarButtonItem_MediaManager"
        '
        'BarButtonItem_Nutrient
        '
        Me.BarButtonItem_Nutrient.Caption = "Nutrient Editor"
        Me.BarButtonItem_Nutrient.Glyph = My.Resources.Resources.Nutrition_16x16
        Me.BarButtonItem_Nutrient.Id = 339
        Me.BarButtonItem_Nutrient.Name = "BarButtonItem_Nutrient"
        '
        'BarButtonItem_PluMacro
        '
        Me.BarButtonItem_PluMacro.Caption = "PLU Macro Editor"
        Me.BarButtonItem_PluMacro.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_PluMacro.Id = 358
        Me.BarButtonItem_PluMacro.Name = "BarButtonItem_PluMacro"
        '
        'BarButtonItem_PrintDataEditor
        '
        Me.BarButtonItem_PrintDataEditor.Caption = "Print Data Editor"
        Me.BarButtonItem_PrintDataEditor.Glyph = My.Resources.Resources.Printer3
        Me.BarButtonItem_PrintDataEditor.Id = 374
        Me.BarButtonItem_PrintDataEditor.Name = "BarButtonItem_PrintDataEditor"
        '
        'BarButtonItem_PrinterEditor
        '
        Me.BarButtonItem_PrinterEditor.Caption = "Printer Editor"
        Me.BarButtonItem_PrinterEditor.Glyph = My.Resources.Resources.Printer3
        Me.BarButtonItem_PrinterEditor.Id = 266
        Me.BarButtonItem_PrinterEditor.Name = "BarButtonItem_PrinterEditor"
        Me.BarButtonItem_PrinterEditor.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem_ScheduledTasks
        '
        Me.BarButtonItem_ScheduledTasks.Caption = "Scale Scheduled Task Editor"
        Me.BarButtonItem_ScheduledTasks.Glyph = My.Resources.Resources.Calendar4
        Me.BarButtonItem_ScheduledTasks.Id = 265
        Me.BarButtonItem_ScheduledTasks.Name = "BarButtonItem_ScheduledTasks"
        '
        'BarButtonItem_ScheduledTaskManager
        '
        Me.BarButtonItem_ScheduledTaskManager.Caption = "Scheduled Task Manager"
        Me.BarButtonItem_ScheduledTaskManager.Glyph = My.Resources.Resources.Clock_16x16
        Me.BarButtonItem_ScheduledTaskManager.Hint = "Scheduled Task Manager"
        Me.BarButtonItem_ScheduledTaskManager.Id = 293
        Me.BarButtonItem_ScheduledTaskManager.Name = "BarButtonItem_ScheduledTaskManager"
        '
        'BarButtonItem_SecurityEditor
        '
        Me.BarButtonItem_SecurityEditor.Caption = "Security Editor"
        Me.BarButtonItem_SecurityEditor.Glyph = My.Resources.Resources.Security
        Me.BarButtonItem_SecurityEditor.Hint = "Security Editor"
        Me.BarButtonItem_SecurityEditor.Id = 263
        Me.BarButtonItem_SecurityEditor.Name = "BarButtonItem_SecurityEditor"
        '
        'BarButtonItem_TaxRateEditor_Other
        '
        Me.BarButtonItem_TaxRateEditor_Other.Caption = "Tax Rate Editor"
        Me.BarButtonItem_TaxRateEditor_Other.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_TaxRateEditor_Other.Id = 377
        Me.BarButtonItem_TaxRateEditor_Other.Name = "BarButtonItem_TaxRateEditor_Other"
        '
        'BarButtonItem_TimePeriod
        '
        Me.BarButtonItem_TimePeriod.Caption = "Time Period Editor"
        Me.BarButtonItem_TimePeriod.Glyph = My.Resources.Resources.Message_16x16
        Me.BarButtonItem_TimePeriod.Id = 309
        Me.BarButtonItem_TimePeriod.Name = "BarButtonItem_TimePeriod"
        '
        'BarButtonItem_TraceSchemeEditor
        '
        Me.BarButtonItem_TraceSchemeEditor.Caption = "Trace Scheme Editor"
        Me.BarButtonItem_TraceSchemeEditor.CategoryGuid = New System.Guid("53d2623a-e39d-4f2b-bbfb-db8656766c45")
        Me.BarButtonItem_TraceSchemeEditor.Glyph = My.Resources.Resources.Loop2
        Me.BarButtonItem_TraceSchemeEditor.Hint = "Trace Scheme Editor"
        Me.BarButtonItem_TraceSchemeEditor.Id = 155
        Me.BarButtonItem_TraceSchemeEditor.Name = "BarButtonItem_TraceSchemeEditor"
        '
        'Bar_Status
        '
        Me.Bar_Status.BarName = "Status Bar"
        Me.Bar_Status.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar_Status.DockCol = 0
        Me.Bar_Status.DockRow = 0
        Me.Bar_Status.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar_Status.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem_Username), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem_ProjectVersion), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem_SchedulerStatus), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem_ScaleCount), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem_Peer)})
        Me.Bar_Status.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Status.OptionsBar.DisableCustomization = True
        Me.Bar_Status.OptionsBar.DrawDragBorder = False
        Me.Bar_Status.OptionsBar.UseWholeRow = True
        Me.Bar_Status.Text = "Status Bar"
        '
        'BarStaticItem_Username
        '
        Me.BarStaticItem_Username.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem_Username.Caption = "Username"
        Me.BarStaticItem_Username.CategoryGuid = New System.Guid("b96550ad-2220-4922-b7b7-a857fc3307ae")
        Me.BarStaticItem_Username.Glyph = My.Resources.Resources.User2_16x16
        Me.BarStaticItem_Username.Id = 313
        Me.BarStaticItem_Username.Name = "BarStaticItem_Username"
        Me.BarStaticItem_Username.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.BarStaticItem_Username.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem_ProjectVersion
        '
        Me.BarStaticItem_ProjectVersion.Caption = "Project Version (None)"
        Me.BarStaticItem_ProjectVersion.CategoryGuid = New System.Guid("b96550ad-2220-4922-b7b7-a857fc3307ae")
        Me.BarStaticItem_ProjectVersion.Glyph = My.Resources.Resources.Cube3
        Me.BarStaticItem_ProjectVersion.Id = 228
        Me.BarStaticItem_ProjectVersion.Name = "BarStaticItem_ProjectVersion"
        Me.BarStaticItem_ProjectVersion.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.BarStaticItem_ProjectVersion.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem_SchedulerStatus
        '
        Me.BarStaticItem_SchedulerStatus.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarStaticItem_SchedulerStatus.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem_SchedulerStatus.Glyph = My.Resources.Resources.Clock_16x16
        Me.BarStaticItem_SchedulerStatus.Id = 323
        Me.BarStaticItem_SchedulerStatus.Name = "BarStaticItem_SchedulerStatus"
        Me.BarStaticItem_SchedulerStatus.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.BarStaticItem_SchedulerStatus.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem_ScaleCount
        '
        Me.BarStaticItem_ScaleCount.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarStaticItem_ScaleCount.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem_ScaleCount.Glyph = My.Resources.Resources.License_16x16
        Me.BarStaticItem_ScaleCount.Id = 290
        Me.BarStaticItem_ScaleCount.Name = "BarStaticItem_ScaleCount"
        Me.BarStaticItem_ScaleCount.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.BarStaticItem_ScaleCount.Tag = "-"
        Me.BarStaticItem_ScaleCount.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem_Peer
        '
        Me.BarStaticItem_Peer.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem_Peer.Glyph = My.Resources.Resources.Peers_16x16
        Me.BarStaticItem_Peer.Id = 352
        Me.BarStaticItem_Peer.Name = "BarStaticItem_Peer"
        Me.BarStaticItem_Peer.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.BarStaticItem_Peer.Tag = "-"
        Me.BarStaticItem_Peer.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1035, 69)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 596)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1035, 29)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 69)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 527)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1035, 69)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 527)
        '
        'BarButtonItem_UserRoles
        '
        Me.BarButtonItem_UserRoles.Caption = "User Role Management"
        Me.BarButtonItem_UserRoles.Glyph = My.Resources.Resources.User2_16x16
        Me.BarButtonItem_UserRoles.Id = 314
        Me.BarButtonItem_UserRoles.Name = "BarButtonItem_UserRoles"
        '
        'BarSubItem_ScheduledTasks
        '
        Me.BarSubItem_ScheduledTasks.Caption = "Execute Scheduled Tasks"
        Me.BarSubItem_ScheduledTasks.Glyph = My.Resources.Resources.Clock_16x16
        Me.BarSubItem_ScheduledTasks.Id = 332
        Me.BarSubItem_ScheduledTasks.Name = "BarSubItem_ScheduledTasks"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        Me.RepositoryItemPictureEdit1.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        '
        'RepositoryItemMarqueeProgressBar_Saving
        '
        Me.RepositoryItemMarqueeProgressBar_Saving.AllowFocused = False
        Me.RepositoryItemMarqueeProgressBar_Saving.MarqueeAnimationSpeed = 200
        Me.RepositoryItemMarqueeProgressBar_Saving.Name = "RepositoryItemMarqueeProgressBar_Saving"
        Me.RepositoryItemMarqueeProgressBar_Saving.ProgressAnimationMode = DevExpress.Utils.Drawing.ProgressAnimationMode.PingPong
        '
        'DockPanel_Main
        '
        Me.DockPanel_Main.ActiveAutoHideContent = Nothing
        Me.DockPanel_Main.AllowEndUserDocking = False
        Me.DockPanel_Main.AllowEndUserNestedDocking = False
        Me.DockPanel_Main.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DockPanel_Main.DocumentStyle = WeifenLuo.WinFormsUI.Docking.DocumentStyle.DockingWindow
        Me.DockPanel_Main.Location = New System.Drawing.Point(12, 300)
        Me.DockPanel_Main.Name = "DockPanel_Main"
        Me.DockPanel_Main.Size = New System.Drawing.Size(322, 85)
        Me.DockPanel_Main.TabIndex = 5
        '
        'SaveFileDialog_Excel
        '
        Me.SaveFileDialog_Excel.DefaultExt = "xml"
        Me.SaveFileDialog_Excel.Filter = "Excel XML Spreadsheets|*.xml"
        Me.SaveFileDialog_Excel.Title = "Export To Excel"
        '
        'OpenFileDialog_Excel
        '
        Me.OpenFileDialog_Excel.DefaultExt = "xml"
        Me.OpenFileDialog_Excel.Filter = "Excel XML Spreadsheets|*.xml"
        Me.OpenFileDialog_Excel.Title = "Import From Excel"
        '
        'SaveFileDialog_Archive
        '
        Me.SaveFileDialog_Archive.DefaultExt = "xml"
        Me.SaveFileDialog_Archive.Filter = "Data Archive|*.mta"
        Me.SaveFileDialog_Archive.Title = "Archive"
        '
        'OpenFileDialog_Archive
        '
        Me.OpenFileDialog_Archive.DefaultExt = "mta"
        Me.OpenFileDialog_Archive.Filter = "Data Archive|*.mta"
        Me.OpenFileDialog_Archive.Title = "Restore Archive"
        '
        'Timer_Monitor
        '
        Me.Timer_Monitor.Interval = 60000
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1035, 625)
        Me.Controls.Add(Me.PopupControlContainer_Alerts)
        Me.Controls.Add(Me.DockPanel_Main)
        Me.Controls.Add(Me.PopupControlContainer_Thumbnails)
        Me.Controls.Add(Me.PopupControlContainer_ScaleDetails)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "FormMain"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MXBusiness"
        CType(Me.PopupControlContainer_Alerts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupControlContainer_Alerts.ResumeLayout(False)
        CType(Me.BarManager_Second, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupControlContainer_Thumbnails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupControlContainer_Thumbnails.ResumeLayout(False)
        CType(Me.BarManager_Main, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupControlContainer_ScaleDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupControlContainer_ScaleDetails.ResumeLayout(False)
        CType(Me.LayoutControl_Detect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Detect.ResumeLayout(False)
        CType(Me.TextEdit_IPAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Detect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Detect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_DetectScales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_IP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMarqueeProgressBar_Saving, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
