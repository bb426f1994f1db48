Partial Class DialogDataTransferWizard
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(STR_DATA_TYPE_DATABASE, 0, 0)
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(STR_DATA_TYPE_CONFIGURATION, 1, 1)
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(STR_DATA_TYPE_MEDIA, 2, 2)
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Keyboards", 3, 3)
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Labels", 4, 4)
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Optional", 5, 5)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogDataTransferWizard))
        Me.WizardControl_Transfer = New DevExpress.XtraWizard.WizardControl()
        Me.WelcomeWizardPage_Transfer = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.LayoutControl_Scales = New DevExpress.XtraLayout.LayoutControl()
        Me.MxTreeView_NetworkScales = New GalleNix.MXTreeView()
        Me.StandaloneBarDockControl_Scales = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.LayoutControlGroup_Scales = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_SelectNetworks = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Toolbar1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_ScaleTree = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem_WelcomeText = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.WizardPage1_SelectData = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_SelectData = New DevExpress.XtraLayout.LayoutControl()
        Me.CheckEdit_AdvancedSelect = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckedListBoxControl_OptionalData = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.CheckedListBoxControl_DataTypes = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LayoutControlGroup_SelectData = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_OptionalData = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_OptionalData = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup_Data = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_SelectData = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Advanced = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CompletionWizardPage_Transfer = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.LayoutControl_Completed = New DevExpress.XtraLayout.LayoutControl()
        Me.LabelControl_WizardCompletionState = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton_ViewDetail = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup_Completed = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_StatusMessage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_ViewDetail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage2_Database = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_Database = New DevExpress.XtraLayout.LayoutControl()
        Me.StandaloneBarDockControl_Database = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.CheckedListBoxControl_Database = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LayoutControlGroup_Database = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_DatabaseTables = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Toolbar2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Database = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage3_Media = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_Media = New DevExpress.XtraLayout.LayoutControl()
        Me.StandaloneBarDockControl_Media = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.CheckedListBoxControl_Media = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LayoutControlGroup_Media = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_MediaTables = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_ChkMedia = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Toolbar3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage4_Configuration = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_Config = New DevExpress.XtraLayout.LayoutControl()
        Me.StandaloneBarDockControl_Configuration = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.CheckedListBoxControl_Configuration = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LayoutControlGroup_Config = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_Configuration = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_ChkConfig = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Toolbar4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage5_Keyboard = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_Keyboard = New DevExpress.XtraLayout.LayoutControl()
        Me.StandaloneBarDockControl_Keyboards = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.MXFlowLayoutPanel_Keyboards = New GalleNix.MXFlowLayoutPanel()
        Me.LayoutControlGroup_Keyboards = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_KeyboardDesigns = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_FlowKeys = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Toolbar5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage6_Label = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_Labels = New DevExpress.XtraLayout.LayoutControl()
        Me.StandaloneBarDockControl_Labels = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.MXFlowLayoutPanel_Labels = New GalleNix.MXFlowLayoutPanel()
        Me.LayoutControlGroup_Labels = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_LabelDesigns = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_FlowLabels = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Toolbar6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage7_Review = New DevExpress.XtraWizard.WizardPage()
        Me.TreeView_Review = New System.Windows.Forms.TreeView()
        Me.ImageList_Main = New System.Windows.Forms.ImageList(Me.components)
        Me.WizardPage8_GenerateJob = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_PostingProgress = New DevExpress.XtraLayout.LayoutControl()
        Me.ProgressBarControl_PostingProgress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.BarManager_Comms = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar_Scales = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_Scales_SelectNone = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Scales_SelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar_Database = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_None_Database = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_SelectAll_Database = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar_Media = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_SelectNone_Media = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_SelectAll_Media = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar_Configuration = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_SelectNone_Configuration = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_SelectAll_Configuration = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar_Keyboards = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_SelectNone_Keyboards = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_SelectAll_Keyboards = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar_Labels = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_SelectNone_Label = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_SelectAll_Label = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.GridControl_JobPosting = New DevExpress.XtraGrid.GridControl()
        Me.GridView_JobPosting = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colNetworkDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGenerationState = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit_PostingState = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.LayoutControlGroup_GenerateJob = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_GenerationProgress = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_GridPosting = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_ProgressPosting = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage9_ProcessJob = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_Processing = New DevExpress.XtraLayout.LayoutControl()
        Me.TextEdit_JobType = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_NoBatches = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_JobID = New DevExpress.XtraEditors.TextEdit()
        Me.ProgressBarControl_ProcessingProgress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.DateEdit_PostedTime = New DevExpress.XtraEditors.DateEdit()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_ProcessingProgress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup10 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_JobID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_NoBatches = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_JobType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_PostedTime = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.BackgroundWorker_GenerateJob = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker_ProcessJob = New System.ComponentModel.BackgroundWorker()
        Me.Timer_CommsTimeCalculation = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_AutoClose = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Monitor = New System.Windows.Forms.Timer(Me.components)
        Me.Label_Autoclosing = New DevExpress.XtraEditors.LabelControl()
        CType(Me.WizardControl_Transfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl_Transfer.SuspendLayout()
        Me.WelcomeWizardPage_Transfer.SuspendLayout()
        CType(Me.LayoutControl_Scales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Scales.SuspendLayout()
        CType(Me.LayoutControlGroup_Scales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_SelectNetworks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Toolbar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ScaleTree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem_WelcomeText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage1_SelectData.SuspendLayout()
        CType(Me.LayoutControl_SelectData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_SelectData.SuspendLayout()
        CType(Me.CheckEdit_AdvancedSelect.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl_OptionalData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl_DataTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_SelectData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_OptionalData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_OptionalData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Data, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_SelectData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Advanced, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CompletionWizardPage_Transfer.SuspendLayout()
        CType(Me.LayoutControl_Completed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Completed.SuspendLayout()
        CType(Me.LayoutControlGroup_Completed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_StatusMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage2_Database.SuspendLayout()
        CType(Me.LayoutControl_Database, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Database.SuspendLayout()
        CType(Me.CheckedListBoxControl_Database, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Database, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_DatabaseTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Toolbar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Database, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage3_Media.SuspendLayout()
        CType(Me.LayoutControl_Media, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Media.SuspendLayout()
        CType(Me.CheckedListBoxControl_Media, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Media, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_MediaTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ChkMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Toolbar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage4_Configuration.SuspendLayout()
        CType(Me.LayoutControl_Config, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Config.SuspendLayout()
        CType(Me.CheckedListBoxControl_Configuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Config, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Configuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ChkConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Toolbar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage5_Keyboard.SuspendLayout()
        CType(Me.LayoutControl_Keyboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Keyboard.SuspendLayout()
        CType(Me.LayoutControlGroup_Keyboards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_KeyboardDesigns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_FlowKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Toolbar5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage6_Label.SuspendLayout()
        CType(Me.LayoutControl_Labels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Labels.SuspendLayout()
        CType(Me.LayoutControlGroup_Labels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_LabelDesigns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_FlowLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Toolbar6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage7_Review.SuspendLayout()
        Me.WizardPage8_GenerateJob.SuspendLayout()
        CType(Me.LayoutControl_PostingProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_PostingProgress.SuspendLayout()
        CType(Me.ProgressBarControl_PostingProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager_Comms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl_JobPosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_JobPosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit_PostingState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_GenerateJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_GenerationProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_GridPosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ProgressPosting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage9_ProcessJob.SuspendLayout()
        CType(Me.LayoutControl_Processing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Processing.SuspendLayout()
        CType(Me.TextEdit_JobType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_NoBatches.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_JobID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarControl_ProcessingProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit_PostedTime.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit_PostedTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ProcessingProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_JobID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_NoBatches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_JobType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_PostedTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WizardControl_Transfer
        '
        Me.WizardControl_Transfer.Controls.Add(Me.WelcomeWizardPage_Transfer)
        Me.WizardControl_Transfer.Controls.Add(Me.WizardPage1_SelectData)
        Me.WizardControl_Transfer.Controls.Add(Me.CompletionWizardPage_Transfer)
        Me.WizardControl_Transfer.Controls.Add(Me.WizardPage2_Database)
        Me.WizardControl_Transfer.Controls.Add(Me.WizardPage3_Media)
        Me.WizardControl_Transfer.Controls.Add(Me.WizardPage4_Configuration)
        Me.WizardControl_Transfer.Controls.Add(Me.WizardPage5_Keyboard)
        Me.WizardControl_Transfer.Controls.Add(Me.WizardPage6_Label)
        Me.WizardControl_Transfer.Controls.Add(Me.WizardPage7_Review)
        Me.WizardControl_Transfer.Controls.Add(Me.WizardPage8_GenerateJob)
        Me.WizardControl_Transfer.Controls.Add(Me.WizardPage9_ProcessJob)
        Me.WizardControl_Transfer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl_Transfer.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl_Transfer.Name = "WizardControl_Transfer"
        Me.WizardControl_Transfer.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WelcomeWizardPage_Transfer, Me.WizardPage1_SelectData, Me.WizardPage2_Database, Me.WizardPage3_Media, Me.WizardPage4_Configuration, Me.WizardPage5_Keyboard, Me.WizardPage6_Label, Me.WizardPage7_Review, Me.WizardPage8_GenerateJob, Me.WizardPage9_ProcessJob, Me.CompletionWizardPage_Transfer})
        Me.WizardControl_Transfer.Size = New System.Drawing.Size(784, 561)
        Me.WizardControl_Transfer.Text = "Back"
        Me.WizardControl_Transfer.UseCancelButton = False
        Me.WizardControl_Transfer.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WelcomeWizardPage_Transfer
        '
        Me.WelcomeWizardPage_Transfer.AllowNext = False
        Me.WelcomeWizardPage_Transfer.Controls.Add(Me.LayoutControl_Scales)
        Me.WelcomeWizardPage_Transfer.Name = "WelcomeWizardPage_Transfer"
        Me.WelcomeWizardPage_Transfer.Size = New System.Drawing.Size(724, 399)
        Me.WelcomeWizardPage_Transfer.Text = "Welcome to the Data Transfer Wizard"
        '
        'LayoutControl_Scales
        '
        Me.LayoutControl_Scales.AllowCustomization = False
        Me.LayoutControl_Scales.Controls.Add(Me.MxTreeView_NetworkScales)
        Me.LayoutControl_Scales.Controls.Add(Me.StandaloneBarDockControl_Scales)
        Me.LayoutControl_Scales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Scales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Scales.Name = "LayoutControl_Scales"
        Me.LayoutControl_Scales.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(832, 216, 250, 350)
        Me.LayoutControl_Scales.Root = Me.LayoutControlGroup_Scales
        Me.LayoutControl_Scales.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_Scales.TabIndex = 1
        Me.LayoutControl_Scales.Text = "LayoutControl1"
        '
        'MxTreeView_NetworkScales
        '
        Me.MxTreeView_NetworkScales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MxTreeView_NetworkScales.CheckBoxes = True
        Me.MxTreeView_NetworkScales.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawAll
        Me.MxTreeView_NetworkScales.FullRowSelect = True
        Me.MxTreeView_NetworkScales.HideSelection = False
        Me.MxTreeView_NetworkScales.Indent = 28
        Me.MxTreeView_NetworkScales.ItemHeight = 25
        Me.MxTreeView_NetworkScales.Location = New System.Drawing.Point(14, 90)
        Me.MxTreeView_NetworkScales.Name = "MxTreeView_NetworkScales"
        Me.MxTreeView_NetworkScales.ShowLines = False
        Me.MxTreeView_NetworkScales.Size = New System.Drawing.Size(696, 295)
        Me.MxTreeView_NetworkScales.TabIndex = 7
        '
        'StandaloneBarDockControl_Scales
        '
        Me.StandaloneBarDockControl_Scales.CausesValidation = False
        Me.StandaloneBarDockControl_Scales.Location = New System.Drawing.Point(14, 49)
        Me.StandaloneBarDockControl_Scales.Name = "StandaloneBarDockControl_Scales"
        Me.StandaloneBarDockControl_Scales.Size = New System.Drawing.Size(696, 37)
        Me.StandaloneBarDockControl_Scales.Text = "StandaloneBarDockControl1"
        '
        'LayoutControlGroup_Scales
        '
        Me.LayoutControlGroup_Scales.CustomizationFormText = "LayoutControlGroup_Scales"
        Me.LayoutControlGroup_Scales.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Scales.GroupBordersVisible = False
        Me.LayoutControlGroup_Scales.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_SelectNetworks, Me.SimpleLabelItem_WelcomeText})
        Me.LayoutControlGroup_Scales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Scales.Name = "Root"
        Me.LayoutControlGroup_Scales.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Scales.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_Scales.TextVisible = False
        '
        'LayoutControlGroup_SelectNetworks
        '
        Me.LayoutControlGroup_SelectNetworks.CustomizationFormText = "Select Networks"
        Me.LayoutControlGroup_SelectNetworks.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Toolbar1, Me.LayoutControlItem_ScaleTree})
        Me.LayoutControlGroup_SelectNetworks.Location = New System.Drawing.Point(0, 17)
        Me.LayoutControlGroup_SelectNetworks.Name = "LayoutControlGroup_SelectNetworks"
        Me.LayoutControlGroup_SelectNetworks.Size = New System.Drawing.Size(724, 382)
        Me.LayoutControlGroup_SelectNetworks.Text = "Select Networks"
        '
        'LayoutControlItem_Toolbar1
        '
        Me.LayoutControlItem_Toolbar1.Control = Me.StandaloneBarDockControl_Scales
        Me.LayoutControlItem_Toolbar1.CustomizationFormText = "Toolbar"
        Me.LayoutControlItem_Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Toolbar1.Name = "LayoutControlItem_Toolbar1"
        Me.LayoutControlItem_Toolbar1.Size = New System.Drawing.Size(700, 41)
        Me.LayoutControlItem_Toolbar1.Text = "Select Networks"
        Me.LayoutControlItem_Toolbar1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Toolbar1.TextVisible = False
        '
        'LayoutControlItem_ScaleTree
        '
        Me.LayoutControlItem_ScaleTree.Control = Me.MxTreeView_NetworkScales
        Me.LayoutControlItem_ScaleTree.Location = New System.Drawing.Point(0, 41)
        Me.LayoutControlItem_ScaleTree.Name = "LayoutControlItem_ScaleTree"
        Me.LayoutControlItem_ScaleTree.Size = New System.Drawing.Size(700, 299)
        Me.LayoutControlItem_ScaleTree.Text = "Select Networks"
        Me.LayoutControlItem_ScaleTree.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_ScaleTree.TextVisible = False
        '
        'SimpleLabelItem_WelcomeText
        '
        Me.SimpleLabelItem_WelcomeText.AllowHotTrack = False
        Me.SimpleLabelItem_WelcomeText.CustomizationFormText = "This wizard will guide you through the steps to transfer the data in the selecte" &
    "d project to/from the required scale(s)"
        Me.SimpleLabelItem_WelcomeText.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem_WelcomeText.Name = "SimpleLabelItem_WelcomeText"
        Me.SimpleLabelItem_WelcomeText.Size = New System.Drawing.Size(724, 17)
        Me.SimpleLabelItem_WelcomeText.Text = "This wizard will guide you through the steps to transfer the data in the selected" &
    " project to/from the required scale(s)"
        Me.SimpleLabelItem_WelcomeText.TextSize = New System.Drawing.Size(559, 13)
        '
        'WizardPage1_SelectData
        '
        Me.WizardPage1_SelectData.Controls.Add(Me.LayoutControl_SelectData)
        Me.WizardPage1_SelectData.Name = "WizardPage1_SelectData"
        Me.WizardPage1_SelectData.Size = New System.Drawing.Size(724, 399)
        Me.WizardPage1_SelectData.Text = "Select Data"
        '
        'LayoutControl_SelectData
        '
        Me.LayoutControl_SelectData.AllowCustomization = False
        Me.LayoutControl_SelectData.Controls.Add(Me.CheckEdit_AdvancedSelect)
        Me.LayoutControl_SelectData.Controls.Add(Me.CheckedListBoxControl_OptionalData)
        Me.LayoutControl_SelectData.Controls.Add(Me.CheckedListBoxControl_DataTypes)
        Me.LayoutControl_SelectData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_SelectData.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_SelectData.Name = "LayoutControl_SelectData"
        Me.LayoutControl_SelectData.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(846, 182, 250, 350)
        Me.LayoutControl_SelectData.Root = Me.LayoutControlGroup_SelectData
        Me.LayoutControl_SelectData.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_SelectData.TabIndex = 2
        Me.LayoutControl_SelectData.Text = "LayoutControl1"
        '
        'CheckEdit_AdvancedSelect
        '
        Me.CheckEdit_AdvancedSelect.Location = New System.Drawing.Point(2, 369)
        Me.CheckEdit_AdvancedSelect.Name = "CheckEdit_AdvancedSelect"
        Me.CheckEdit_AdvancedSelect.Properties.Caption = "Advanced Data Selection"
        Me.CheckEdit_AdvancedSelect.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit_AdvancedSelect.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.CheckEdit_AdvancedSelect.Properties.PictureChecked = My.Resources.Resources.Tick_24x24
        Me.CheckEdit_AdvancedSelect.Properties.PictureUnchecked = My.Resources.Resources.Cross_Disabled_24x24
        Me.CheckEdit_AdvancedSelect.Size = New System.Drawing.Size(720, 28)
        Me.CheckEdit_AdvancedSelect.StyleController = Me.LayoutControl_SelectData
        Me.CheckEdit_AdvancedSelect.TabIndex = 6
        '
        'CheckedListBoxControl_OptionalData
        '
        Me.CheckedListBoxControl_OptionalData.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.CheckedListBoxControl_OptionalData.Appearance.Options.UseFont = True
        Me.CheckedListBoxControl_OptionalData.CheckOnClick = True
        Me.CheckedListBoxControl_OptionalData.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.CheckedListBoxControl_OptionalData.HotTrackItems = True
        Me.CheckedListBoxControl_OptionalData.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnHotTrackEx
        Me.CheckedListBoxControl_OptionalData.ItemHeight = 18
        Me.CheckedListBoxControl_OptionalData.Location = New System.Drawing.Point(377, 32)
        Me.CheckedListBoxControl_OptionalData.Name = "CheckedListBoxControl_OptionalData"
        Me.CheckedListBoxControl_OptionalData.Size = New System.Drawing.Size(333, 321)
        Me.CheckedListBoxControl_OptionalData.StyleController = Me.LayoutControl_SelectData
        Me.CheckedListBoxControl_OptionalData.TabIndex = 1
        '
        'CheckedListBoxControl_DataTypes
        '
        Me.CheckedListBoxControl_DataTypes.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.CheckedListBoxControl_DataTypes.Appearance.Options.UseFont = True
        Me.CheckedListBoxControl_DataTypes.CheckOnClick = True
        Me.CheckedListBoxControl_DataTypes.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.CheckedListBoxControl_DataTypes.HotTrackItems = True
        Me.CheckedListBoxControl_DataTypes.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnHotTrackEx
        Me.CheckedListBoxControl_DataTypes.ItemHeight = 18
        Me.CheckedListBoxControl_DataTypes.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(STR_DATA_TYPE_EVERYTHING, STR_DATA_TYPE_EVERYTHING), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(STR_DATA_TYPE_DATABASE, STR_DATA_TYPE_DATABASE, System.Windows.Forms.CheckState.Unchecked, False), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(STR_DATA_TYPE_CONFIGURATION, STR_DATA_TYPE_CONFIGURATION, System.Windows.Forms.CheckState.Unchecked, False), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(STR_DATA_TYPE_KEYBOARD_DESIGNS, STR_DATA_TYPE_KEYBOARD_DESIGNS, System.Windows.Forms.CheckState.Unchecked, False), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(STR_DATA_TYPE_LABEL_DESIGNS, STR_DATA_TYPE_LABEL_DESIGNS, System.Windows.Forms.CheckState.Unchecked, False), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(STR_DATA_TYPE_MEDIA, STR_DATA_TYPE_MEDIA, System.Windows.Forms.CheckState.Unchecked, False)})
        Me.CheckedListBoxControl_DataTypes.Location = New System.Drawing.Point(14, 32)
        Me.CheckedListBoxControl_DataTypes.Name = "CheckedListBoxControl_DataTypes"
        Me.CheckedListBoxControl_DataTypes.Size = New System.Drawing.Size(335, 321)
        Me.CheckedListBoxControl_DataTypes.StyleController = Me.LayoutControl_SelectData
        Me.CheckedListBoxControl_DataTypes.TabIndex = 0
        '
        'LayoutControlGroup_SelectData
        '
        Me.LayoutControlGroup_SelectData.CustomizationFormText = "Select Data"
        Me.LayoutControlGroup_SelectData.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_SelectData.GroupBordersVisible = False
        Me.LayoutControlGroup_SelectData.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_OptionalData, Me.LayoutControlGroup_Data, Me.LayoutControlItem_Advanced})
        Me.LayoutControlGroup_SelectData.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_SelectData.Name = "Root"
        Me.LayoutControlGroup_SelectData.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_SelectData.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_SelectData.Text = "Select Data"
        Me.LayoutControlGroup_SelectData.TextVisible = False
        '
        'LayoutControlGroup_OptionalData
        '
        Me.LayoutControlGroup_OptionalData.CustomizationFormText = "Optional Data"
        Me.LayoutControlGroup_OptionalData.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_OptionalData})
        Me.LayoutControlGroup_OptionalData.Location = New System.Drawing.Point(363, 0)
        Me.LayoutControlGroup_OptionalData.Name = "LayoutControlGroup_OptionalData"
        Me.LayoutControlGroup_OptionalData.Size = New System.Drawing.Size(361, 367)
        Me.LayoutControlGroup_OptionalData.Text = "Optional Data"
        '
        'LayoutControlItem_OptionalData
        '
        Me.LayoutControlItem_OptionalData.Control = Me.CheckedListBoxControl_OptionalData
        Me.LayoutControlItem_OptionalData.CustomizationFormText = "Optional Data"
        Me.LayoutControlItem_OptionalData.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_OptionalData.Name = "LayoutControlItem_OptionalData"
        Me.LayoutControlItem_OptionalData.Size = New System.Drawing.Size(337, 325)
        Me.LayoutControlItem_OptionalData.Text = "Optional Data"
        Me.LayoutControlItem_OptionalData.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_OptionalData.TextVisible = False
        '
        'LayoutControlGroup_Data
        '
        Me.LayoutControlGroup_Data.CustomizationFormText = "Main Data"
        Me.LayoutControlGroup_Data.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_SelectData})
        Me.LayoutControlGroup_Data.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Data.Name = "LayoutControlGroup_Data"
        Me.LayoutControlGroup_Data.Size = New System.Drawing.Size(363, 367)
        Me.LayoutControlGroup_Data.Text = "Main Data"
        '
        'LayoutControlItem_SelectData
        '
        Me.LayoutControlItem_SelectData.Control = Me.CheckedListBoxControl_DataTypes
        Me.LayoutControlItem_SelectData.CustomizationFormText = "Select Data"
        Me.LayoutControlItem_SelectData.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_SelectData.Name = "LayoutControlItem_SelectData"
        Me.LayoutControlItem_SelectData.Size = New System.Drawing.Size(339, 325)
        Me.LayoutControlItem_SelectData.Text = "Select Data"
        Me.LayoutControlItem_SelectData.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_SelectData.TextVisible = False
        '
        'LayoutControlItem_Advanced
        '
        Me.LayoutControlItem_Advanced.Control = Me.CheckEdit_AdvancedSelect
        Me.LayoutControlItem_Advanced.CustomizationFormText = "Advanced Data Selection"
        Me.LayoutControlItem_Advanced.Location = New System.Drawing.Point(0, 367)
        Me.LayoutControlItem_Advanced.Name = "LayoutControlItem_Advanced"
        Me.LayoutControlItem_Advanced.Size = New System.Drawing.Size(724, 32)
        Me.LayoutControlItem_Advanced.Text = "Advanced Data Selection"
        Me.LayoutControlItem_Advanced.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Advanced.TextVisible = False
        '
        'CompletionWizardPage_Transfer
        '
        Me.CompletionWizardPage_Transfer.AllowBack = False
        Me.CompletionWizardPage_Transfer.Controls.Add(Me.LayoutControl_Completed)
        Me.CompletionWizardPage_Transfer.Name = "CompletionWizardPage_Transfer"
        Me.CompletionWizardPage_Transfer.Size = New System.Drawing.Size(724, 399)
        Me.CompletionWizardPage_Transfer.Text = "Data Transfer Wizard Complete"
        '
        'LayoutControl_Completed
        '
        Me.LayoutControl_Completed.AllowCustomization = False
        Me.LayoutControl_Completed.Controls.Add(Me.LabelControl_WizardCompletionState)
        Me.LayoutControl_Completed.Controls.Add(Me.SimpleButton_ViewDetail)
        Me.LayoutControl_Completed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Completed.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Completed.Name = "LayoutControl_Completed"
        Me.LayoutControl_Completed.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(860, 257, 250, 350)
        Me.LayoutControl_Completed.Root = Me.LayoutControlGroup_Completed
        Me.LayoutControl_Completed.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_Completed.TabIndex = 11
        Me.LayoutControl_Completed.Text = "LayoutControl1"
        '
        'LabelControl_WizardCompletionState
        '
        Me.LabelControl_WizardCompletionState.Appearance.Font = New System.Drawing.Font("Tahoma", 32.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl_WizardCompletionState.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl_WizardCompletionState.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl_WizardCompletionState.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_WizardCompletionState.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_WizardCompletionState.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl_WizardCompletionState.Name = "LabelControl_WizardCompletionState"
        Me.LabelControl_WizardCompletionState.Size = New System.Drawing.Size(720, 330)
        Me.LabelControl_WizardCompletionState.StyleController = Me.LayoutControl_Completed
        Me.LabelControl_WizardCompletionState.TabIndex = 9
        Me.LabelControl_WizardCompletionState.Text = "State Message"
        '
        'SimpleButton_ViewDetail
        '
        Me.SimpleButton_ViewDetail.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton_ViewDetail.Appearance.Options.UseFont = True
        Me.SimpleButton_ViewDetail.Location = New System.Drawing.Point(2, 336)
        Me.SimpleButton_ViewDetail.Name = "SimpleButton_ViewDetail"
        Me.SimpleButton_ViewDetail.Size = New System.Drawing.Size(720, 61)
        Me.SimpleButton_ViewDetail.StyleController = Me.LayoutControl_Completed
        Me.SimpleButton_ViewDetail.TabIndex = 10
        Me.SimpleButton_ViewDetail.Text = "Job Detail"
        '
        'LayoutControlGroup_Completed
        '
        Me.LayoutControlGroup_Completed.CustomizationFormText = "Completed"
        Me.LayoutControlGroup_Completed.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Completed.GroupBordersVisible = False
        Me.LayoutControlGroup_Completed.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_StatusMessage, Me.LayoutControlItem_ViewDetail})
        Me.LayoutControlGroup_Completed.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Completed.Name = "LayoutControlGroup_Completed"
        Me.LayoutControlGroup_Completed.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Completed.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_Completed.Text = "Completed"
        Me.LayoutControlGroup_Completed.TextVisible = False
        '
        'LayoutControlItem_StatusMessage
        '
        Me.LayoutControlItem_StatusMessage.Control = Me.LabelControl_WizardCompletionState
        Me.LayoutControlItem_StatusMessage.CustomizationFormText = "LayoutControlItem_StatusMessage"
        Me.LayoutControlItem_StatusMessage.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_StatusMessage.MinSize = New System.Drawing.Size(48, 56)
        Me.LayoutControlItem_StatusMessage.Name = "LayoutControlItem_StatusMessage"
        Me.LayoutControlItem_StatusMessage.Size = New System.Drawing.Size(724, 334)
        Me.LayoutControlItem_StatusMessage.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem_StatusMessage.Text = "Status Message"
        Me.LayoutControlItem_StatusMessage.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_StatusMessage.TextVisible = False
        '
        'LayoutControlItem_ViewDetail
        '
        Me.LayoutControlItem_ViewDetail.Control = Me.SimpleButton_ViewDetail
        Me.LayoutControlItem_ViewDetail.CustomizationFormText = "LayoutControlItem_ViewDetail"
        Me.LayoutControlItem_ViewDetail.Location = New System.Drawing.Point(0, 334)
        Me.LayoutControlItem_ViewDetail.MaxSize = New System.Drawing.Size(0, 65)
        Me.LayoutControlItem_ViewDetail.MinSize = New System.Drawing.Size(62, 65)
        Me.LayoutControlItem_ViewDetail.Name = "LayoutControlItem_ViewDetail"
        Me.LayoutControlItem_ViewDetail.Size = New System.Drawing.Size(724, 65)
        Me.LayoutControlItem_ViewDetail.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem_ViewDetail.Text = "Job Detail"
        Me.LayoutControlItem_ViewDetail.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_ViewDetail.TextVisible = False
        '
        'WizardPage2_Database
        '
        Me.WizardPage2_Database.Controls.Add(Me.LayoutControl_Database)
        Me.WizardPage2_Database.Name = "WizardPage2_Database"
        Me.WizardPage2_Database.Size = New System.Drawing.Size(724, 399)
        Me.WizardPage2_Database.Text = STR_DATA_TYPE_DATABASE
        '
        'LayoutControl_Database
        '
        Me.LayoutControl_Database.AllowCustomization = False
        Me.LayoutControl_Database.Controls.Add(Me.StandaloneBarDockControl_Database)
        Me.LayoutControl_Database.Controls.Add(Me.CheckedListBoxControl_Database)
        Me.LayoutControl_Database.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Database.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Database.Name = "LayoutControl_Database"
        Me.LayoutControl_Database.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1040, 306, 250, 350)
        Me.LayoutControl_Database.Root = Me.LayoutControlGroup_Database
        Me.LayoutControl_Database.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_Database.TabIndex = 6
        Me.LayoutControl_Database.Text = "LayoutControl1"
        '
        'StandaloneBarDockControl_Database
        '
        Me.StandaloneBarDockControl_Database.CausesValidation = False
        Me.StandaloneBarDockControl_Database.Location = New System.Drawing.Point(14, 32)
        Me.StandaloneBarDockControl_Database.Name = "StandaloneBarDockControl_Database"
        Me.StandaloneBarDockControl_Database.Size = New System.Drawing.Size(696, 39)
        Me.StandaloneBarDockControl_Database.Text = "StandaloneBarDockControl1"
        '
        'CheckedListBoxControl_Database
        '
        Me.CheckedListBoxControl_Database.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckedListBoxControl_Database.CheckOnClick = True
        Me.CheckedListBoxControl_Database.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.CheckedListBoxControl_Database.HotTrackItems = True
        Me.CheckedListBoxControl_Database.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnHotTrackEx
        Me.CheckedListBoxControl_Database.Location = New System.Drawing.Point(14, 75)
        Me.CheckedListBoxControl_Database.Name = "CheckedListBoxControl_Database"
        Me.CheckedListBoxControl_Database.Size = New System.Drawing.Size(696, 310)
        Me.CheckedListBoxControl_Database.StyleController = Me.LayoutControl_Database
        Me.CheckedListBoxControl_Database.TabIndex = 5
        '
        'LayoutControlGroup_Database
        '
        Me.LayoutControlGroup_Database.CustomizationFormText = "Root"
        Me.LayoutControlGroup_Database.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Database.GroupBordersVisible = False
        Me.LayoutControlGroup_Database.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_DatabaseTables})
        Me.LayoutControlGroup_Database.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Database.Name = "Root"
        Me.LayoutControlGroup_Database.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Database.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_Database.TextVisible = False
        '
        'LayoutControlGroup_DatabaseTables
        '
        Me.LayoutControlGroup_DatabaseTables.CustomizationFormText = "Below is a list of tables in the database that contain data. Select the tables t" &
    "hat you require."
        Me.LayoutControlGroup_DatabaseTables.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Toolbar2, Me.LayoutControlItem_Database})
        Me.LayoutControlGroup_DatabaseTables.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_DatabaseTables.Name = "LayoutControlGroup_DatabaseTables"
        Me.LayoutControlGroup_DatabaseTables.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_DatabaseTables.Text = "Below is a list of tables in the database that contain data. Select the tables th" &
    "at you require."
        '
        'LayoutControlItem_Toolbar2
        '
        Me.LayoutControlItem_Toolbar2.Control = Me.StandaloneBarDockControl_Database
        Me.LayoutControlItem_Toolbar2.CustomizationFormText = "Toolbar"
        Me.LayoutControlItem_Toolbar2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Toolbar2.Name = "LayoutControlItem_Toolbar2"
        Me.LayoutControlItem_Toolbar2.Size = New System.Drawing.Size(700, 43)
        Me.LayoutControlItem_Toolbar2.Text = "Toolbar"
        Me.LayoutControlItem_Toolbar2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Toolbar2.TextVisible = False
        '
        'LayoutControlItem_Database
        '
        Me.LayoutControlItem_Database.Control = Me.CheckedListBoxControl_Database
        Me.LayoutControlItem_Database.CustomizationFormText = "Below is a list of tables in the database that contain data. Select the tables t" &
    "hat you require."
        Me.LayoutControlItem_Database.Location = New System.Drawing.Point(0, 43)
        Me.LayoutControlItem_Database.Name = "LayoutControlItem_Database"
        Me.LayoutControlItem_Database.Size = New System.Drawing.Size(700, 314)
        Me.LayoutControlItem_Database.Text = STR_DATA_TYPE_DATABASE
        Me.LayoutControlItem_Database.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Database.TextVisible = False
        '
        'WizardPage3_Media
        '
        Me.WizardPage3_Media.Controls.Add(Me.LayoutControl_Media)
        Me.WizardPage3_Media.Name = "WizardPage3_Media"
        Me.WizardPage3_Media.Size = New System.Drawing.Size(724, 399)
        Me.WizardPage3_Media.Text = STR_DATA_TYPE_MEDIA
        '
        'LayoutControl_Media
        '
        Me.LayoutControl_Media.AllowCustomization = False
        Me.LayoutControl_Media.Controls.Add(Me.StandaloneBarDockControl_Media)
        Me.LayoutControl_Media.Controls.Add(Me.CheckedListBoxControl_Media)
        Me.LayoutControl_Media.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Media.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Media.Name = "LayoutControl_Media"
        Me.LayoutControl_Media.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1018, 297, 250, 350)
        Me.LayoutControl_Media.OptionsView.AllowHotTrack = True
        Me.LayoutControl_Media.Root = Me.LayoutControlGroup_Media
        Me.LayoutControl_Media.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_Media.TabIndex = 9
        Me.LayoutControl_Media.Text = STR_DATA_TYPE_MEDIA
        '
        'StandaloneBarDockControl_Media
        '
        Me.StandaloneBarDockControl_Media.CausesValidation = False
        Me.StandaloneBarDockControl_Media.Location = New System.Drawing.Point(14, 32)
        Me.StandaloneBarDockControl_Media.Name = "StandaloneBarDockControl_Media"
        Me.StandaloneBarDockControl_Media.Size = New System.Drawing.Size(696, 39)
        Me.StandaloneBarDockControl_Media.Text = "StandaloneBarDockControl2"
        '
        'CheckedListBoxControl_Media
        '
        Me.CheckedListBoxControl_Media.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckedListBoxControl_Media.CheckOnClick = True
        Me.CheckedListBoxControl_Media.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.CheckedListBoxControl_Media.HotTrackItems = True
        Me.CheckedListBoxControl_Media.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnHotTrackEx
        Me.CheckedListBoxControl_Media.Location = New System.Drawing.Point(14, 75)
        Me.CheckedListBoxControl_Media.Name = "CheckedListBoxControl_Media"
        Me.CheckedListBoxControl_Media.Size = New System.Drawing.Size(696, 310)
        Me.CheckedListBoxControl_Media.StyleController = Me.LayoutControl_Media
        Me.CheckedListBoxControl_Media.TabIndex = 4
        '
        'LayoutControlGroup_Media
        '
        Me.LayoutControlGroup_Media.CustomizationFormText = STR_DATA_TYPE_MEDIA
        Me.LayoutControlGroup_Media.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Media.GroupBordersVisible = False
        Me.LayoutControlGroup_Media.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_MediaTables})
        Me.LayoutControlGroup_Media.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Media.Name = "LayoutControlGroup_Media"
        Me.LayoutControlGroup_Media.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Media.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_Media.Text = STR_DATA_TYPE_MEDIA
        Me.LayoutControlGroup_Media.TextVisible = False
        '
        'LayoutControlGroup_MediaTables
        '
        Me.LayoutControlGroup_MediaTables.CustomizationFormText = "Below is a list of media tables in the database that contain data. Select the ta" &
    "bles that you require"
        Me.LayoutControlGroup_MediaTables.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_ChkMedia, Me.LayoutControlItem_Toolbar3})
        Me.LayoutControlGroup_MediaTables.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_MediaTables.Name = "LayoutControlGroup_MediaTables"
        Me.LayoutControlGroup_MediaTables.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_MediaTables.Text = "Below is a list of media tables in the database that contain data. Select the ta" &
    "bles that you require"
        '
        'LayoutControlItem_ChkMedia
        '
        Me.LayoutControlItem_ChkMedia.Control = Me.CheckedListBoxControl_Media
        Me.LayoutControlItem_ChkMedia.CustomizationFormText = STR_DATA_TYPE_MEDIA
        Me.LayoutControlItem_ChkMedia.Location = New System.Drawing.Point(0, 43)
        Me.LayoutControlItem_ChkMedia.Name = "LayoutControlItem_ChkMedia"
        Me.LayoutControlItem_ChkMedia.Size = New System.Drawing.Size(700, 314)
        Me.LayoutControlItem_ChkMedia.Text = STR_DATA_TYPE_MEDIA
        Me.LayoutControlItem_ChkMedia.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_ChkMedia.TextVisible = False
        '
        'LayoutControlItem_Toolbar3
        '
        Me.LayoutControlItem_Toolbar3.Control = Me.StandaloneBarDockControl_Media
        Me.LayoutControlItem_Toolbar3.CustomizationFormText = "Toolbar"
        Me.LayoutControlItem_Toolbar3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Toolbar3.Name = "LayoutControlItem_Toolbar3"
        Me.LayoutControlItem_Toolbar3.Size = New System.Drawing.Size(700, 43)
        Me.LayoutControlItem_Toolbar3.Text = "Toolbar"
        Me.LayoutControlItem_Toolbar3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Toolbar3.TextVisible = False
        '
        'WizardPage4_Configuration
        '
        Me.WizardPage4_Configuration.Controls.Add(Me.LayoutControl_Config)
        Me.WizardPage4_Configuration.Name = "WizardPage4_Configuration"
        Me.WizardPage4_Configuration.Size = New System.Drawing.Size(724, 399)
        Me.WizardPage4_Configuration.Text = STR_DATA_TYPE_CONFIGURATION
        '
        'LayoutControl_Config
        '
        Me.LayoutControl_Config.AllowCustomization = False
        Me.LayoutControl_Config.Controls.Add(Me.StandaloneBarDockControl_Configuration)
        Me.LayoutControl_Config.Controls.Add(Me.CheckedListBoxControl_Configuration)
        Me.LayoutControl_Config.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Config.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Config.Name = "LayoutControl_Config"
        Me.LayoutControl_Config.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1012, 236, 250, 350)
        Me.LayoutControl_Config.OptionsView.AllowHotTrack = True
        Me.LayoutControl_Config.Root = Me.LayoutControlGroup_Config
        Me.LayoutControl_Config.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_Config.TabIndex = 8
        Me.LayoutControl_Config.Text = STR_DATA_TYPE_CONFIGURATION
        '
        'StandaloneBarDockControl_Configuration
        '
        Me.StandaloneBarDockControl_Configuration.CausesValidation = False
        Me.StandaloneBarDockControl_Configuration.Location = New System.Drawing.Point(14, 32)
        Me.StandaloneBarDockControl_Configuration.Name = "StandaloneBarDockControl_Configuration"
        Me.StandaloneBarDockControl_Configuration.Size = New System.Drawing.Size(696, 39)
        Me.StandaloneBarDockControl_Configuration.Text = "StandaloneBarDockControl1"
        '
        'CheckedListBoxControl_Configuration
        '
        Me.CheckedListBoxControl_Configuration.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckedListBoxControl_Configuration.CheckOnClick = True
        Me.CheckedListBoxControl_Configuration.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.CheckedListBoxControl_Configuration.HotTrackItems = True
        Me.CheckedListBoxControl_Configuration.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnHotTrackEx
        Me.CheckedListBoxControl_Configuration.Location = New System.Drawing.Point(14, 75)
        Me.CheckedListBoxControl_Configuration.Name = "CheckedListBoxControl_Configuration"
        Me.CheckedListBoxControl_Configuration.Size = New System.Drawing.Size(696, 310)
        Me.CheckedListBoxControl_Configuration.StyleController = Me.LayoutControl_Config
        Me.CheckedListBoxControl_Configuration.TabIndex = 4
        '
        'LayoutControlGroup_Config
        '
        Me.LayoutControlGroup_Config.CustomizationFormText = STR_DATA_TYPE_CONFIGURATION
        Me.LayoutControlGroup_Config.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Config.GroupBordersVisible = False
        Me.LayoutControlGroup_Config.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_Configuration})
        Me.LayoutControlGroup_Config.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Config.Name = "Root"
        Me.LayoutControlGroup_Config.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Config.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_Config.Text = STR_DATA_TYPE_CONFIGURATION
        Me.LayoutControlGroup_Config.TextVisible = False
        '
        'LayoutControlGroup_Configuration
        '
        Me.LayoutControlGroup_Configuration.CustomizationFormText = "Below is a list of configuration tables in the database that contain data. Sele" &
    "ct the tables that you require"
        Me.LayoutControlGroup_Configuration.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_ChkConfig, Me.LayoutControlItem_Toolbar4})
        Me.LayoutControlGroup_Configuration.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Configuration.Name = "LayoutControlGroup_Configuration"
        Me.LayoutControlGroup_Configuration.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_Configuration.Text = "Below is a list of configuration tables in the database that contain data. Sele" &
    "ct the tables that you require"
        '
        'LayoutControlItem_ChkConfig
        '
        Me.LayoutControlItem_ChkConfig.Control = Me.CheckedListBoxControl_Configuration
        Me.LayoutControlItem_ChkConfig.CustomizationFormText = STR_DATA_TYPE_CONFIGURATION
        Me.LayoutControlItem_ChkConfig.Location = New System.Drawing.Point(0, 43)
        Me.LayoutControlItem_ChkConfig.Name = "LayoutControlItem_ChkConfig"
        Me.LayoutControlItem_ChkConfig.Size = New System.Drawing.Size(700, 314)
        Me.LayoutControlItem_ChkConfig.Text = STR_DATA_TYPE_CONFIGURATION
        Me.LayoutControlItem_ChkConfig.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_ChkConfig.TextVisible = False
        '
        'LayoutControlItem_Toolbar4
        '
        Me.LayoutControlItem_Toolbar4.Control = Me.StandaloneBarDockControl_Configuration
        Me.LayoutControlItem_Toolbar4.CustomizationFormText = "Toolbar"
        Me.LayoutControlItem_Toolbar4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Toolbar4.Name = "LayoutControlItem_Toolbar4"
        Me.LayoutControlItem_Toolbar4.Size = New System.Drawing.Size(700, 43)
        Me.LayoutControlItem_Toolbar4.Text = "Toolbar"
        Me.LayoutControlItem_Toolbar4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Toolbar4.TextVisible = False
        '
        'WizardPage5_Keyboard
        '
        Me.WizardPage5_Keyboard.Controls.Add(Me.LayoutControl_Keyboard)
        Me.WizardPage5_Keyboard.Name = "WizardPage5_Keyboard"
        Me.WizardPage5_Keyboard.Size = New System.Drawing.Size(724, 399)
        Me.WizardPage5_Keyboard.Text = STR_DATA_TYPE_KEYBOARD_DESIGNS
        '
        'LayoutControl_Keyboard
        '
        Me.LayoutControl_Keyboard.AllowCustomization = False
        Me.LayoutControl_Keyboard.Controls.Add(Me.StandaloneBarDockControl_Keyboards)
        Me.LayoutControl_Keyboard.Controls.Add(Me.MXFlowLayoutPanel_Keyboards)
        Me.LayoutControl_Keyboard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Keyboard.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Keyboard.Name = "LayoutControl_Keyboard"
        Me.LayoutControl_Keyboard.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(718, 278, 250, 350)
        Me.LayoutControl_Keyboard.OptionsView.AllowHotTrack = True
        Me.LayoutControl_Keyboard.Root = Me.LayoutControlGroup_Keyboards
        Me.LayoutControl_Keyboard.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_Keyboard.TabIndex = 9
        Me.LayoutControl_Keyboard.Text = STR_DATA_TYPE_KEYBOARD_DESIGNS
        '
        'StandaloneBarDockControl_Keyboards
        '
        Me.StandaloneBarDockControl_Keyboards.CausesValidation = False
        Me.StandaloneBarDockControl_Keyboards.Location = New System.Drawing.Point(14, 32)
        Me.StandaloneBarDockControl_Keyboards.Name = "StandaloneBarDockControl_Keyboards"
        Me.StandaloneBarDockControl_Keyboards.Size = New System.Drawing.Size(696, 39)
        Me.StandaloneBarDockControl_Keyboards.Text = "StandaloneBarDockControl1"
        '
        'MXFlowLayoutPanel_Keyboards
        '
        Me.MXFlowLayoutPanel_Keyboards.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MXFlowLayoutPanel_Keyboards.AutoScroll = True
        Me.MXFlowLayoutPanel_Keyboards.BackColor = System.Drawing.Color.White
        Me.MXFlowLayoutPanel_Keyboards.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MXFlowLayoutPanel_Keyboards.Location = New System.Drawing.Point(14, 75)
        Me.MXFlowLayoutPanel_Keyboards.Name = "MXFlowLayoutPanel_Keyboards"
        Me.MXFlowLayoutPanel_Keyboards.Size = New System.Drawing.Size(696, 310)
        Me.MXFlowLayoutPanel_Keyboards.TabIndex = 4
        '
        'LayoutControlGroup_Keyboards
        '
        Me.LayoutControlGroup_Keyboards.CustomizationFormText = STR_DATA_TYPE_KEYBOARD_DESIGNS
        Me.LayoutControlGroup_Keyboards.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Keyboards.GroupBordersVisible = False
        Me.LayoutControlGroup_Keyboards.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_KeyboardDesigns})
        Me.LayoutControlGroup_Keyboards.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Keyboards.Name = "LayoutControlGroup_Keyboards"
        Me.LayoutControlGroup_Keyboards.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Keyboards.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_Keyboards.Text = STR_DATA_TYPE_KEYBOARD_DESIGNS
        Me.LayoutControlGroup_Keyboards.TextVisible = False
        '
        'LayoutControlGroup_KeyboardDesigns
        '
        Me.LayoutControlGroup_KeyboardDesigns.CustomizationFormText = "Below are the keyboard designs in the selected project. Select the ones you requ" &
    "ire"
        Me.LayoutControlGroup_KeyboardDesigns.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_FlowKeys, Me.LayoutControlItem_Toolbar5})
        Me.LayoutControlGroup_KeyboardDesigns.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_KeyboardDesigns.Name = "LayoutControlGroup_KeyboardDesigns"
        Me.LayoutControlGroup_KeyboardDesigns.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_KeyboardDesigns.Text = "Below are the keyboard designs in the selected project. Select the ones you requ" &
    "ire"
        '
        'LayoutControlItem_FlowKeys
        '
        Me.LayoutControlItem_FlowKeys.Control = Me.MXFlowLayoutPanel_Keyboards
        Me.LayoutControlItem_FlowKeys.CustomizationFormText = STR_DATA_TYPE_KEYBOARD_DESIGNS
        Me.LayoutControlItem_FlowKeys.Location = New System.Drawing.Point(0, 43)
        Me.LayoutControlItem_FlowKeys.Name = "LayoutControlItem_FlowKeys"
        Me.LayoutControlItem_FlowKeys.Size = New System.Drawing.Size(700, 314)
        Me.LayoutControlItem_FlowKeys.Text = STR_DATA_TYPE_KEYBOARD_DESIGNS
        Me.LayoutControlItem_FlowKeys.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_FlowKeys.TextVisible = False
        '
        'LayoutControlItem_Toolbar5
        '
        Me.LayoutControlItem_Toolbar5.Control = Me.StandaloneBarDockControl_Keyboards
        Me.LayoutControlItem_Toolbar5.CustomizationFormText = "Toolbar"
        Me.LayoutControlItem_Toolbar5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Toolbar5.Name = "LayoutControlItem_Toolbar5"
        Me.LayoutControlItem_Toolbar5.Size = New System.Drawing.Size(700, 43)
        Me.LayoutControlItem_Toolbar5.Text = "Toolbar"
        Me.LayoutControlItem_Toolbar5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Toolbar5.TextVisible = False
        '
        'WizardPage6_Label
        '
        Me.WizardPage6_Label.Controls.Add(Me.LayoutControl_Labels)
        Me.WizardPage6_Label.Name = "WizardPage6_Label"
        Me.WizardPage6_Label.Size = New System.Drawing.Size(724, 399)
        Me.WizardPage6_Label.Text = STR_DATA_TYPE_LABEL_DESIGNS
        '
        'LayoutControl_Labels
        '
        Me.LayoutControl_Labels.AllowCustomization = False
        Me.LayoutControl_Labels.Controls.Add(Me.StandaloneBarDockControl_Labels)
        Me.LayoutControl_Labels.Controls.Add(Me.MXFlowLayoutPanel_Labels)
        Me.LayoutControl_Labels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Labels.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Labels.Name = "LayoutControl_Labels"
        Me.LayoutControl_Labels.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1062, 238, 250, 350)
        Me.LayoutControl_Labels.OptionsView.AllowHotTrack = True
        Me.LayoutControl_Labels.Root = Me.LayoutControlGroup_Labels
        Me.LayoutControl_Labels.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_Labels.TabIndex = 10
        Me.LayoutControl_Labels.Text = STR_DATA_TYPE_LABEL_DESIGNS
        '
        'StandaloneBarDockControl_Labels
        '
        Me.StandaloneBarDockControl_Labels.CausesValidation = False
        Me.StandaloneBarDockControl_Labels.Location = New System.Drawing.Point(14, 32)
        Me.StandaloneBarDockControl_Labels.Name = "StandaloneBarDockControl_Labels"
        Me.StandaloneBarDockControl_Labels.Size = New System.Drawing.Size(696, 39)
        Me.StandaloneBarDockControl_Labels.Text = "StandaloneBarDockControl1"
        '
        'MXFlowLayoutPanel_Labels
        '
        Me.MXFlowLayoutPanel_Labels.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MXFlowLayoutPanel_Labels.AutoScroll = True
        Me.MXFlowLayoutPanel_Labels.BackColor = System.Drawing.Color.White
        Me.MXFlowLayoutPanel_Labels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MXFlowLayoutPanel_Labels.Location = New System.Drawing.Point(14, 75)
        Me.MXFlowLayoutPanel_Labels.Name = "MXFlowLayoutPanel_Labels"
        Me.MXFlowLayoutPanel_Labels.Size = New System.Drawing.Size(696, 310)
        Me.MXFlowLayoutPanel_Labels.TabIndex = 4
        '
        'LayoutControlGroup_Labels
        '
        Me.LayoutControlGroup_Labels.CustomizationFormText = STR_DATA_TYPE_LABEL_DESIGNS
        Me.LayoutControlGroup_Labels.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Labels.GroupBordersVisible = False
        Me.LayoutControlGroup_Labels.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_LabelDesigns})
        Me.LayoutControlGroup_Labels.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Labels.Name = "LayoutControlGroup_Labels"
        Me.LayoutControlGroup_Labels.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Labels.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_Labels.Text = STR_DATA_TYPE_LABEL_DESIGNS
        Me.LayoutControlGroup_Labels.TextVisible = False
        '
        'LayoutControlGroup_LabelDesigns
        '
        Me.LayoutControlGroup_LabelDesigns.CustomizationFormText = "Below are the label designs in the selected project. Select the ones that you re" &
    "quire"
        Me.LayoutControlGroup_LabelDesigns.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_FlowLabels, Me.LayoutControlItem_Toolbar6})
        Me.LayoutControlGroup_LabelDesigns.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_LabelDesigns.Name = "LayoutControlGroup_LabelDesigns"
        Me.LayoutControlGroup_LabelDesigns.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_LabelDesigns.Text = "Below are the label designs in the selected project. Select the ones that you re" &
    "quire"
        '
        'LayoutControlItem_FlowLabels
        '
        Me.LayoutControlItem_FlowLabels.Control = Me.MXFlowLayoutPanel_Labels
        Me.LayoutControlItem_FlowLabels.CustomizationFormText = STR_DATA_TYPE_LABEL_DESIGNS
        Me.LayoutControlItem_FlowLabels.Location = New System.Drawing.Point(0, 43)
        Me.LayoutControlItem_FlowLabels.Name = "LayoutControlItem_FlowLabels"
        Me.LayoutControlItem_FlowLabels.Size = New System.Drawing.Size(700, 314)
        Me.LayoutControlItem_FlowLabels.Text = STR_DATA_TYPE_LABEL_DESIGNS
        Me.LayoutControlItem_FlowLabels.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_FlowLabels.TextVisible = False
        '
        'LayoutControlItem_Toolbar6
        '
        Me.LayoutControlItem_Toolbar6.Control = Me.StandaloneBarDockControl_Labels
        Me.LayoutControlItem_Toolbar6.CustomizationFormText = "Toolbar"
        Me.LayoutControlItem_Toolbar6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Toolbar6.Name = "LayoutControlItem_Toolbar6"
        Me.LayoutControlItem_Toolbar6.Size = New System.Drawing.Size(700, 43)
        Me.LayoutControlItem_Toolbar6.Text = "Toolbar"
        Me.LayoutControlItem_Toolbar6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Toolbar6.TextVisible = False
        '
        'WizardPage7_Review
        '
        Me.WizardPage7_Review.Controls.Add(Me.TreeView_Review)
        Me.WizardPage7_Review.Name = "WizardPage7_Review"
        Me.WizardPage7_Review.Size = New System.Drawing.Size(724, 399)
        Me.WizardPage7_Review.Text = "Review"
        '
        'TreeView_Review
        '
        Me.TreeView_Review.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_Review.ImageIndex = 0
        Me.TreeView_Review.ImageList = Me.ImageList_Main
        Me.TreeView_Review.ItemHeight = 18
        Me.TreeView_Review.Location = New System.Drawing.Point(0, 0)
        Me.TreeView_Review.Name = "TreeView_Review"
        TreeNode1.ImageIndex = 0
        TreeNode1.Name = "Node0"
        TreeNode1.SelectedImageIndex = 0
        TreeNode1.Text = STR_DATA_TYPE_DATABASE
        TreeNode2.ImageIndex = 1
        TreeNode2.Name = "Node1"
        TreeNode2.SelectedImageIndex = 1
        TreeNode2.Text = STR_DATA_TYPE_CONFIGURATION
        TreeNode3.ImageIndex = 2
        TreeNode3.Name = "Node2"
        TreeNode3.SelectedImageIndex = 2
        TreeNode3.Text = STR_DATA_TYPE_MEDIA
        TreeNode4.ImageIndex = 3
        TreeNode4.Name = "Node3"
        TreeNode4.SelectedImageIndex = 3
        TreeNode4.Text = "Keyboards"
        TreeNode5.ImageIndex = 4
        TreeNode5.Name = "Node4"
        TreeNode5.SelectedImageIndex = 4
        TreeNode5.Text = "Labels"
        TreeNode6.ImageIndex = 5
        TreeNode6.Name = "Node5"
        TreeNode6.SelectedImageIndex = 5
        TreeNode6.Text = "Optional"
        Me.TreeView_Review.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6})
        Me.TreeView_Review.SelectedImageIndex = 0
        Me.TreeView_Review.Size = New System.Drawing.Size(724, 399)
        Me.TreeView_Review.TabIndex = 1
        '
        'ImageList_Main
        '
        Me.ImageList_Main.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList_Main.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList_Main.TransparentColor = System.Drawing.Color.Transparent
        '
        'WizardPage8_GenerateJob
        '
        Me.WizardPage8_GenerateJob.AllowBack = False
        Me.WizardPage8_GenerateJob.Controls.Add(Me.LayoutControl_PostingProgress)
        Me.WizardPage8_GenerateJob.Name = "WizardPage8_GenerateJob"
        Me.WizardPage8_GenerateJob.Size = New System.Drawing.Size(724, 399)
        Me.WizardPage8_GenerateJob.Text = "Generating Job"
        '
        'LayoutControl_PostingProgress
        '
        Me.LayoutControl_PostingProgress.AllowCustomization = False
        Me.LayoutControl_PostingProgress.Controls.Add(Me.ProgressBarControl_PostingProgress)
        Me.LayoutControl_PostingProgress.Controls.Add(Me.GridControl_JobPosting)
        Me.LayoutControl_PostingProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_PostingProgress.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_PostingProgress.Name = "LayoutControl_PostingProgress"
        Me.LayoutControl_PostingProgress.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(912, 289, 250, 350)
        Me.LayoutControl_PostingProgress.Root = Me.LayoutControlGroup_GenerateJob
        Me.LayoutControl_PostingProgress.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_PostingProgress.TabIndex = 2
        Me.LayoutControl_PostingProgress.Text = "LayoutControl1"
        '
        'ProgressBarControl_PostingProgress
        '
        Me.ProgressBarControl_PostingProgress.Location = New System.Drawing.Point(14, 333)
        Me.ProgressBarControl_PostingProgress.MenuManager = Me.BarManager_Comms
        Me.ProgressBarControl_PostingProgress.Name = "ProgressBarControl_PostingProgress"
        Me.ProgressBarControl_PostingProgress.Properties.PercentView = False
        Me.ProgressBarControl_PostingProgress.Properties.ShowTitle = True
        Me.ProgressBarControl_PostingProgress.Size = New System.Drawing.Size(696, 52)
        Me.ProgressBarControl_PostingProgress.StyleController = Me.LayoutControl_PostingProgress
        Me.ProgressBarControl_PostingProgress.TabIndex = 0
        '
        'BarManager_Comms
        '
        Me.BarManager_Comms.AllowCustomization = False
        Me.BarManager_Comms.AllowMoveBarOnToolbar = False
        Me.BarManager_Comms.AllowQuickCustomization = False
        Me.BarManager_Comms.AllowShowToolbarsPopup = False
        Me.BarManager_Comms.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar_Scales, Me.Bar_Database, Me.Bar_Media, Me.Bar_Configuration, Me.Bar_Keyboards, Me.Bar_Labels})
        Me.BarManager_Comms.DockControls.Add(Me.barDockControlTop)
        Me.BarManager_Comms.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager_Comms.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager_Comms.DockControls.Add(Me.barDockControlRight)
        Me.BarManager_Comms.DockControls.Add(Me.StandaloneBarDockControl_Scales)
        Me.BarManager_Comms.DockControls.Add(Me.StandaloneBarDockControl_Database)
        Me.BarManager_Comms.DockControls.Add(Me.StandaloneBarDockControl_Media)
        Me.BarManager_Comms.DockControls.Add(Me.StandaloneBarDockControl_Configuration)
        Me.BarManager_Comms.DockControls.Add(Me.StandaloneBarDockControl_Keyboards)
        Me.BarManager_Comms.DockControls.Add(Me.StandaloneBarDockControl_Labels)
        Me.BarManager_Comms.Form = Me
        Me.BarManager_Comms.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem_Scales_SelectAll, Me.BarButtonItem_Scales_SelectNone, Me.BarButtonItem_None_Database, Me.BarButtonItem_SelectAll_Database, Me.BarButtonItem_SelectNone_Media, Me.BarButtonItem_SelectAll_Media, Me.BarButtonItem_SelectAll_Configuration, Me.BarButtonItem_SelectNone_Configuration, Me.BarButtonItem_SelectNone_Keyboards, Me.BarButtonItem_SelectAll_Keyboards, Me.BarButtonItem_SelectNone_Label, Me.BarButtonItem_SelectAll_Label})
        Me.BarManager_Comms.MaxItemId = 13
        '
        'Bar_Scales
        '
        Me.Bar_Scales.BarName = "Bar_Scales"
        Me.Bar_Scales.DockCol = 0
        Me.Bar_Scales.DockRow = 0
        Me.Bar_Scales.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar_Scales.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Scales_SelectNone), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Scales_SelectAll)})
        Me.Bar_Scales.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Scales.OptionsBar.DisableClose = True
        Me.Bar_Scales.OptionsBar.DisableCustomization = True
        Me.Bar_Scales.OptionsBar.DrawDragBorder = False
        Me.Bar_Scales.OptionsBar.UseWholeRow = True
        Me.Bar_Scales.StandaloneBarDockControl = Me.StandaloneBarDockControl_Scales
        Me.Bar_Scales.Text = "Bar_Scales"
        '
        'BarButtonItem_Scales_SelectNone
        '
        Me.BarButtonItem_Scales_SelectNone.Caption = "Select None"
        Me.BarButtonItem_Scales_SelectNone.Glyph = My.Resources.Resources.Cross_Disabled_24x24
        Me.BarButtonItem_Scales_SelectNone.Id = 1
        Me.BarButtonItem_Scales_SelectNone.Name = "BarButtonItem_Scales_SelectNone"
        Me.BarButtonItem_Scales_SelectNone.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem_Scales_SelectAll
        '
        Me.BarButtonItem_Scales_SelectAll.Caption = "Select All"
        Me.BarButtonItem_Scales_SelectAll.Glyph = My.Resources.Resources.Tick_24x24
        Me.BarButtonItem_Scales_SelectAll.Id = 0
        Me.BarButtonItem_Scales_SelectAll.Name = "BarButtonItem_Scales_SelectAll"
        Me.BarButtonItem_Scales_SelectAll.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar_Database
        '
        Me.Bar_Database.BarName = "Bar_Database"
        Me.Bar_Database.DockCol = 0
        Me.Bar_Database.DockRow = 0
        Me.Bar_Database.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar_Database.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_None_Database), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectAll_Database)})
        Me.Bar_Database.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Database.OptionsBar.DisableClose = True
        Me.Bar_Database.OptionsBar.DisableCustomization = True
        Me.Bar_Database.OptionsBar.DrawDragBorder = False
        Me.Bar_Database.OptionsBar.UseWholeRow = True
        Me.Bar_Database.StandaloneBarDockControl = Me.StandaloneBarDockControl_Database
        Me.Bar_Database.Text = "Bar_Database"
        '
        'BarButtonItem_None_Database
        '
        Me.BarButtonItem_None_Database.Caption = "Select None"
        Me.BarButtonItem_None_Database.Glyph = My.Resources.Resources.Cross_Disabled_24x24
        Me.BarButtonItem_None_Database.Id = 2
        Me.BarButtonItem_None_Database.Name = "BarButtonItem_None_Database"
        Me.BarButtonItem_None_Database.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem_SelectAll_Database
        '
        Me.BarButtonItem_SelectAll_Database.Caption = "Select All"
        Me.BarButtonItem_SelectAll_Database.Glyph = My.Resources.Resources.Tick_24x24
        Me.BarButtonItem_SelectAll_Database.Id = 3
        Me.BarButtonItem_SelectAll_Database.Name = "BarButtonItem_SelectAll_Database"
        Me.BarButtonItem_SelectAll_Database.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar_Media
        '
        Me.Bar_Media.BarName = "Bar_Media"
        Me.Bar_Media.DockCol = 0
        Me.Bar_Media.DockRow = 0
        Me.Bar_Media.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar_Media.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectNone_Media), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectAll_Media)})
        Me.Bar_Media.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Media.OptionsBar.AllowRename = True
        Me.Bar_Media.OptionsBar.DisableClose = True
        Me.Bar_Media.OptionsBar.DisableCustomization = True
        Me.Bar_Media.OptionsBar.DrawDragBorder = False
        Me.Bar_Media.OptionsBar.UseWholeRow = True
        Me.Bar_Media.StandaloneBarDockControl = Me.StandaloneBarDockControl_Media
        Me.Bar_Media.Text = "Bar_Media"
        '
        'BarButtonItem_SelectNone_Media
        '
        Me.BarButtonItem_SelectNone_Media.Caption = "Select None"
        Me.BarButtonItem_SelectNone_Media.Glyph = My.Resources.Resources.Cross_Disabled_24x24
        Me.BarButtonItem_SelectNone_Media.Id = 4
        Me.BarButtonItem_SelectNone_Media.Name = "BarButtonItem_SelectNone_Media"
        Me.BarButtonItem_SelectNone_Media.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem_SelectAll_Media
        '
        Me.BarButtonItem_SelectAll_Media.Caption = "Select All"
        Me.BarButtonItem_SelectAll_Media.Glyph = My.Resources.Resources.Tick_24x24
        Me.BarButtonItem_SelectAll_Media.Id = 5
        Me.BarButtonItem_SelectAll_Media.Name = "BarButtonItem_SelectAll_Media"
        Me.BarButtonItem_SelectAll_Media.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar_Configuration
        '
        Me.Bar_Configuration.BarName = "Bar_Configuration"
        Me.Bar_Configuration.DockCol = 0
        Me.Bar_Configuration.DockRow = 0
        Me.Bar_Configuration.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar_Configuration.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectNone_Configuration), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectAll_Configuration)})
        Me.Bar_Configuration.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Configuration.OptionsBar.DisableClose = True
        Me.Bar_Configuration.OptionsBar.DisableCustomization = True
        Me.Bar_Configuration.OptionsBar.DrawDragBorder = False
        Me.Bar_Configuration.OptionsBar.UseWholeRow = True
        Me.Bar_Configuration.StandaloneBarDockControl = Me.StandaloneBarDockControl_Configuration
        Me.Bar_Configuration.Text = "Bar_Configuration"
        '
        'BarButtonItem_SelectNone_Configuration
        '
        Me.BarButtonItem_SelectNone_Configuration.Caption = "Select None"
        Me.BarButtonItem_SelectNone_Configuration.Glyph = My.Resources.Resources.Cross_Disabled_24x24
        Me.BarButtonItem_SelectNone_Configuration.Id = 7
        Me.BarButtonItem_SelectNone_Configuration.Name = "BarButtonItem_SelectNone_Configuration"
        Me.BarButtonItem_SelectNone_Configuration.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem_SelectAll_Configuration
        '
        Me.BarButtonItem_SelectAll_Configuration.Caption = "Select All"
        Me.BarButtonItem_SelectAll_Configuration.Glyph = My.Resources.Resources.Tick_24x24
        Me.BarButtonItem_SelectAll_Configuration.Id = 6
        Me.BarButtonItem_SelectAll_Configuration.Name = "BarButtonItem_SelectAll_Configuration"
        Me.BarButtonItem_SelectAll_Configuration.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar_Keyboards
        '
        Me.Bar_Keyboards.BarName = "Bar_Keyboards"
        Me.Bar_Keyboards.DockCol = 0
        Me.Bar_Keyboards.DockRow = 0
        Me.Bar_Keyboards.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar_Keyboards.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectNone_Keyboards), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectAll_Keyboards)})
        Me.Bar_Keyboards.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Keyboards.OptionsBar.AllowRename = True
        Me.Bar_Keyboards.OptionsBar.DisableClose = True
        Me.Bar_Keyboards.OptionsBar.DisableCustomization = True
        Me.Bar_Keyboards.OptionsBar.DrawDragBorder = False
        Me.Bar_Keyboards.OptionsBar.UseWholeRow = True
        Me.Bar_Keyboards.StandaloneBarDockControl = Me.StandaloneBarDockControl_Keyboards
        Me.Bar_Keyboards.Text = "Bar_Keyboards"
        '
        'BarButtonItem_SelectNone_Keyboards
        '
        Me.BarButtonItem_SelectNone_Keyboards.Caption = "Select None"
        Me.BarButtonItem_SelectNone_Keyboards.Glyph = My.Resources.Resources.Cross_Disabled_24x24
        Me.BarButtonItem_SelectNone_Keyboards.Id = 8
        Me.BarButtonItem_SelectNone_Keyboards.Name = "BarButtonItem_SelectNone_Keyboards"
        Me.BarButtonItem_SelectNone_Keyboards.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem_SelectAll_Keyboards
        '
        Me.BarButtonItem_SelectAll_Keyboards.Caption = "Select All"
        Me.BarButtonItem_SelectAll_Keyboards.Glyph = My.Resources.Resources.Tick_24x24
        Me.BarButtonItem_SelectAll_Keyboards.Id = 9
        Me.BarButtonItem_SelectAll_Keyboards.Name = "BarButtonItem_SelectAll_Keyboards"
        Me.BarButtonItem_SelectAll_Keyboards.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar_Labels
        '
        Me.Bar_Labels.BarName = "Bar_Labels"
        Me.Bar_Labels.DockCol = 0
        Me.Bar_Labels.DockRow = 0
        Me.Bar_Labels.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar_Labels.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectNone_Label), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectAll_Label)})
        Me.Bar_Labels.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Labels.OptionsBar.DisableClose = True
        Me.Bar_Labels.OptionsBar.DisableCustomization = True
        Me.Bar_Labels.OptionsBar.DrawDragBorder = False
        Me.Bar_Labels.OptionsBar.UseWholeRow = True
        Me.Bar_Labels.StandaloneBarDockControl = Me.StandaloneBarDockControl_Labels
        Me.Bar_Labels.Text = "Bar_Labels"
        '
        'BarButtonItem_SelectNone_Label
        '
        Me.BarButtonItem_SelectNone_Label.Caption = "Select None"
        Me.BarButtonItem_SelectNone_Label.Glyph = My.Resources.Resources.Cross_Disabled_24x24
        Me.BarButtonItem_SelectNone_Label.Id = 11
        Me.BarButtonItem_SelectNone_Label.Name = "BarButtonItem_SelectNone_Label"
        Me.BarButtonItem_SelectNone_Label.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem_SelectAll_Label
        '
        Me.BarButtonItem_SelectAll_Label.Caption = "Select All"
        Me.BarButtonItem_SelectAll_Label.Glyph = My.Resources.Resources.Tick_24x24
        Me.BarButtonItem_SelectAll_Label.Id = 12
        Me.BarButtonItem_SelectAll_Label.Name = "BarButtonItem_SelectAll_Label"
        Me.BarButtonItem_SelectAll_Label.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(784, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 561)
        Me.barDockControlBottom.Size = New System.Drawing.Size(784, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 561)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(784, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 561)
        '
        'GridControl_JobPosting
        '
        Me.GridControl_JobPosting.Location = New System.Drawing.Point(14, 32)
        Me.GridControl_JobPosting.MainView = Me.GridView_JobPosting
        Me.GridControl_JobPosting.MenuManager = Me.BarManager_Comms
        Me.GridControl_JobPosting.Name = "GridControl_JobPosting"
        Me.GridControl_JobPosting.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit_PostingState})
        Me.GridControl_JobPosting.Size = New System.Drawing.Size(696, 297)
        Me.GridControl_JobPosting.TabIndex = 0
        Me.GridControl_JobPosting.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_JobPosting})
        '
        'GridView_JobPosting
        '
        Me.GridView_JobPosting.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colNetworkDescription, Me.colAddress, Me.colGenerationState})
        Me.GridView_JobPosting.GridControl = Me.GridControl_JobPosting
        Me.GridView_JobPosting.Name = "GridView_JobPosting"
        Me.GridView_JobPosting.OptionsBehavior.Editable = False
        Me.GridView_JobPosting.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_JobPosting.OptionsCustomization.AllowFilter = False
        Me.GridView_JobPosting.OptionsCustomization.AllowGroup = False
        Me.GridView_JobPosting.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView_JobPosting.OptionsMenu.EnableColumnMenu = False
        Me.GridView_JobPosting.OptionsMenu.EnableFooterMenu = False
        Me.GridView_JobPosting.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView_JobPosting.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView_JobPosting.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView_JobPosting.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.GridView_JobPosting.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView_JobPosting.OptionsView.EnableAppearanceOddRow = True
        Me.GridView_JobPosting.OptionsView.ShowGroupPanel = False
        Me.GridView_JobPosting.OptionsView.ShowIndicator = False
        '
        'colNetworkDescription
        '
        Me.colNetworkDescription.Caption = "Network"
        Me.colNetworkDescription.FieldName = "NetworkDescription"
        Me.colNetworkDescription.Name = "colNetworkDescription"
        Me.colNetworkDescription.Visible = True
        Me.colNetworkDescription.VisibleIndex = 0
        Me.colNetworkDescription.Width = 387
        '
        'colAddress
        '
        Me.colAddress.Caption = "Address"
        Me.colAddress.FieldName = "NetworkAddress"
        Me.colAddress.MinWidth = 150
        Me.colAddress.Name = "colAddress"
        Me.colAddress.Visible = True
        Me.colAddress.VisibleIndex = 1
        Me.colAddress.Width = 150
        '
        'colGenerationState
        '
        Me.colGenerationState.AppearanceCell.Options.UseTextOptions = True
        Me.colGenerationState.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGenerationState.AppearanceHeader.Options.UseTextOptions = True
        Me.colGenerationState.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGenerationState.Caption = "Batch Status"
        Me.colGenerationState.ColumnEdit = Me.RepositoryItemPictureEdit_PostingState
        Me.colGenerationState.FieldName = "JobGenerationStateImage"
        Me.colGenerationState.MinWidth = 100
        Me.colGenerationState.Name = "colGenerationState"
        Me.colGenerationState.Visible = True
        Me.colGenerationState.VisibleIndex = 2
        Me.colGenerationState.Width = 109
        '
        'RepositoryItemPictureEdit_PostingState
        '
        Me.RepositoryItemPictureEdit_PostingState.Name = "RepositoryItemPictureEdit_PostingState"
        Me.RepositoryItemPictureEdit_PostingState.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        '
        'LayoutControlGroup_GenerateJob
        '
        Me.LayoutControlGroup_GenerateJob.CustomizationFormText = "Generation Progress"
        Me.LayoutControlGroup_GenerateJob.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_GenerateJob.GroupBordersVisible = False
        Me.LayoutControlGroup_GenerateJob.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_GenerationProgress})
        Me.LayoutControlGroup_GenerateJob.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_GenerateJob.Name = "LayoutControlGroup_GenerateJob"
        Me.LayoutControlGroup_GenerateJob.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_GenerateJob.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_GenerateJob.Text = "Generation Progress"
        Me.LayoutControlGroup_GenerateJob.TextVisible = False
        '
        'LayoutControlGroup_GenerationProgress
        '
        Me.LayoutControlGroup_GenerationProgress.CustomizationFormText = "Generation Progress"
        Me.LayoutControlGroup_GenerationProgress.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_GridPosting, Me.LayoutControlItem_ProgressPosting})
        Me.LayoutControlGroup_GenerationProgress.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_GenerationProgress.Name = "LayoutControlGroup_GenerationProgress"
        Me.LayoutControlGroup_GenerationProgress.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup_GenerationProgress.Text = "Generation Progress"
        '
        'LayoutControlItem_GridPosting
        '
        Me.LayoutControlItem_GridPosting.Control = Me.GridControl_JobPosting
        Me.LayoutControlItem_GridPosting.CustomizationFormText = "Generation Progress"
        Me.LayoutControlItem_GridPosting.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_GridPosting.Name = "LayoutControlItem_GridPosting"
        Me.LayoutControlItem_GridPosting.Size = New System.Drawing.Size(700, 301)
        Me.LayoutControlItem_GridPosting.Text = "Generation Progress"
        Me.LayoutControlItem_GridPosting.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_GridPosting.TextVisible = False
        '
        'LayoutControlItem_ProgressPosting
        '
        Me.LayoutControlItem_ProgressPosting.Control = Me.ProgressBarControl_PostingProgress
        Me.LayoutControlItem_ProgressPosting.CustomizationFormText = "Generation Progress"
        Me.LayoutControlItem_ProgressPosting.Location = New System.Drawing.Point(0, 301)
        Me.LayoutControlItem_ProgressPosting.MaxSize = New System.Drawing.Size(0, 56)
        Me.LayoutControlItem_ProgressPosting.MinSize = New System.Drawing.Size(54, 56)
        Me.LayoutControlItem_ProgressPosting.Name = "LayoutControlItem_ProgressPosting"
        Me.LayoutControlItem_ProgressPosting.Size = New System.Drawing.Size(700, 56)
        Me.LayoutControlItem_ProgressPosting.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem_ProgressPosting.Text = "Generation Progress"
        Me.LayoutControlItem_ProgressPosting.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_ProgressPosting.TextVisible = False
        '
        'WizardPage9_ProcessJob
        '
        Me.WizardPage9_ProcessJob.AllowBack = False
        Me.WizardPage9_ProcessJob.Controls.Add(Me.LayoutControl_Processing)
        Me.WizardPage9_ProcessJob.Name = "WizardPage9_ProcessJob"
        Me.WizardPage9_ProcessJob.Size = New System.Drawing.Size(724, 399)
        Me.WizardPage9_ProcessJob.Text = "Processing..."
        '
        'LayoutControl_Processing
        '
        Me.LayoutControl_Processing.AllowCustomization = False
        Me.LayoutControl_Processing.Appearance.DisabledLayoutItem.ForeColor = System.Drawing.Color.Black
        Me.LayoutControl_Processing.Appearance.DisabledLayoutItem.Options.UseForeColor = True
        Me.LayoutControl_Processing.Controls.Add(Me.TextEdit_JobType)
        Me.LayoutControl_Processing.Controls.Add(Me.TextEdit_NoBatches)
        Me.LayoutControl_Processing.Controls.Add(Me.TextEdit_JobID)
        Me.LayoutControl_Processing.Controls.Add(Me.ProgressBarControl_ProcessingProgress)
        Me.LayoutControl_Processing.Controls.Add(Me.DateEdit_PostedTime)
        Me.LayoutControl_Processing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Processing.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Processing.Name = "LayoutControl_Processing"
        Me.LayoutControl_Processing.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1196, 279, 250, 350)
        Me.LayoutControl_Processing.Root = Me.LayoutControlGroup8
        Me.LayoutControl_Processing.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControl_Processing.TabIndex = 1
        Me.LayoutControl_Processing.Text = "LayoutControl1"
        '
        'TextEdit_JobType
        '
        Me.TextEdit_JobType.Enabled = False
        Me.TextEdit_JobType.Location = New System.Drawing.Point(88, 62)
        Me.TextEdit_JobType.MenuManager = Me.BarManager_Comms
        Me.TextEdit_JobType.Name = "TextEdit_JobType"
        Me.TextEdit_JobType.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit_JobType.Properties.Appearance.Options.UseFont = True
        Me.TextEdit_JobType.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit_JobType.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit_JobType.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit_JobType.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit_JobType.Size = New System.Drawing.Size(622, 26)
        Me.TextEdit_JobType.StyleController = Me.LayoutControl_Processing
        Me.TextEdit_JobType.TabIndex = 6
        '
        'TextEdit_NoBatches
        '
        Me.TextEdit_NoBatches.Enabled = False
        Me.TextEdit_NoBatches.Location = New System.Drawing.Point(88, 92)
        Me.TextEdit_NoBatches.MenuManager = Me.BarManager_Comms
        Me.TextEdit_NoBatches.Name = "TextEdit_NoBatches"
        Me.TextEdit_NoBatches.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit_NoBatches.Properties.Appearance.Options.UseFont = True
        Me.TextEdit_NoBatches.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit_NoBatches.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit_NoBatches.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit_NoBatches.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit_NoBatches.Size = New System.Drawing.Size(622, 26)
        Me.TextEdit_NoBatches.StyleController = Me.LayoutControl_Processing
        Me.TextEdit_NoBatches.TabIndex = 5
        '
        'TextEdit_JobID
        '
        Me.TextEdit_JobID.Enabled = False
        Me.TextEdit_JobID.Location = New System.Drawing.Point(88, 32)
        Me.TextEdit_JobID.MenuManager = Me.BarManager_Comms
        Me.TextEdit_JobID.Name = "TextEdit_JobID"
        Me.TextEdit_JobID.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit_JobID.Properties.Appearance.Options.UseFont = True
        Me.TextEdit_JobID.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit_JobID.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit_JobID.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit_JobID.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit_JobID.Size = New System.Drawing.Size(622, 26)
        Me.TextEdit_JobID.StyleController = Me.LayoutControl_Processing
        Me.TextEdit_JobID.TabIndex = 4
        '
        'ProgressBarControl_ProcessingProgress
        '
        Me.ProgressBarControl_ProcessingProgress.Location = New System.Drawing.Point(14, 194)
        Me.ProgressBarControl_ProcessingProgress.MenuManager = Me.BarManager_Comms
        Me.ProgressBarControl_ProcessingProgress.Name = "ProgressBarControl_ProcessingProgress"
        Me.ProgressBarControl_ProcessingProgress.Properties.PercentView = False
        Me.ProgressBarControl_ProcessingProgress.Properties.ShowTitle = True
        Me.ProgressBarControl_ProcessingProgress.Size = New System.Drawing.Size(696, 67)
        Me.ProgressBarControl_ProcessingProgress.StyleController = Me.LayoutControl_Processing
        Me.ProgressBarControl_ProcessingProgress.TabIndex = 0
        '
        'DateEdit_PostedTime
        '
        Me.DateEdit_PostedTime.EditValue = New Date(2014, 4, 30, 0, 0, 0, 0)
        Me.DateEdit_PostedTime.Enabled = False
        Me.DateEdit_PostedTime.Location = New System.Drawing.Point(88, 122)
        Me.DateEdit_PostedTime.MenuManager = Me.BarManager_Comms
        Me.DateEdit_PostedTime.Name = "DateEdit_PostedTime"
        Me.DateEdit_PostedTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEdit_PostedTime.Properties.Appearance.Options.UseFont = True
        Me.DateEdit_PostedTime.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.DateEdit_PostedTime.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.DateEdit_PostedTime.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.DateEdit_PostedTime.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.DateEdit_PostedTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.DateEdit_PostedTime.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit_PostedTime.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.DateEdit_PostedTime.Properties.Mask.EditMask = "F"
        Me.DateEdit_PostedTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEdit_PostedTime.Size = New System.Drawing.Size(622, 26)
        Me.DateEdit_PostedTime.StyleController = Me.LayoutControl_Processing
        Me.DateEdit_PostedTime.TabIndex = 8
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.CustomizationFormText = "Root"
        Me.LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup8.GroupBordersVisible = False
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup9, Me.LayoutControlGroup10, Me.EmptySpaceItem1})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup8.Name = "Root"
        Me.LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(724, 399)
        Me.LayoutControlGroup8.TextVisible = False
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.CustomizationFormText = "Please wait while the job is being processed"
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_ProcessingProgress})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(0, 162)
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(724, 113)
        Me.LayoutControlGroup9.Text = "Please wait while the job is being processed"
        '
        'LayoutControlItem_ProcessingProgress
        '
        Me.LayoutControlItem_ProcessingProgress.Control = Me.ProgressBarControl_ProcessingProgress
        Me.LayoutControlItem_ProcessingProgress.CustomizationFormText = "Processing..."
        Me.LayoutControlItem_ProcessingProgress.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_ProcessingProgress.MaxSize = New System.Drawing.Size(0, 71)
        Me.LayoutControlItem_ProcessingProgress.MinSize = New System.Drawing.Size(54, 71)
        Me.LayoutControlItem_ProcessingProgress.Name = "LayoutControlItem_ProcessingProgress"
        Me.LayoutControlItem_ProcessingProgress.Size = New System.Drawing.Size(700, 71)
        Me.LayoutControlItem_ProcessingProgress.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem_ProcessingProgress.Text = "Processing..."
        Me.LayoutControlItem_ProcessingProgress.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_ProcessingProgress.TextVisible = False
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.CustomizationFormText = "Job detail"
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_JobID, Me.LayoutControlItem_NoBatches, Me.LayoutControlItem_JobType, Me.LayoutControlItem_PostedTime})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup10.Name = "LayoutControlGroup10"
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(724, 162)
        Me.LayoutControlGroup10.Text = "Job detail"
        '
        'LayoutControlItem_JobID
        '
        Me.LayoutControlItem_JobID.Control = Me.TextEdit_JobID
        Me.LayoutControlItem_JobID.CustomizationFormText = "ID"
        Me.LayoutControlItem_JobID.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_JobID.Name = "LayoutControlItem_JobID"
        Me.LayoutControlItem_JobID.Size = New System.Drawing.Size(700, 30)
        Me.LayoutControlItem_JobID.Text = "ID"
        Me.LayoutControlItem_JobID.TextSize = New System.Drawing.Size(71, 13)
        '
        'LayoutControlItem_NoBatches
        '
        Me.LayoutControlItem_NoBatches.Control = Me.TextEdit_NoBatches
        Me.LayoutControlItem_NoBatches.CustomizationFormText = "No. of Batches"
        Me.LayoutControlItem_NoBatches.Location = New System.Drawing.Point(0, 60)
        Me.LayoutControlItem_NoBatches.Name = "LayoutControlItem_NoBatches"
        Me.LayoutControlItem_NoBatches.Size = New System.Drawing.Size(700, 30)
        Me.LayoutControlItem_NoBatches.Text = "No. of Batches"
        Me.LayoutControlItem_NoBatches.TextSize = New System.Drawing.Size(71, 13)
        '
        'LayoutControlItem_JobType
        '
        Me.LayoutControlItem_JobType.Control = Me.TextEdit_JobType
        Me.LayoutControlItem_JobType.CustomizationFormText = "Job Type"
        Me.LayoutControlItem_JobType.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem_JobType.Name = "LayoutControlItem_JobType"
        Me.LayoutControlItem_JobType.Size = New System.Drawing.Size(700, 30)
        Me.LayoutControlItem_JobType.Text = "Job Type"
        Me.LayoutControlItem_JobType.TextSize = New System.Drawing.Size(71, 13)
        '
        'LayoutControlItem_PostedTime
        '
        Me.LayoutControlItem_PostedTime.Control = Me.DateEdit_PostedTime
        Me.LayoutControlItem_PostedTime.CustomizationFormText = "Posted Time"
        Me.LayoutControlItem_PostedTime.Location = New System.Drawing.Point(0, 90)
        Me.LayoutControlItem_PostedTime.Name = "LayoutControlItem_PostedTime"
        Me.LayoutControlItem_PostedTime.Size = New System.Drawing.Size(700, 30)
        Me.LayoutControlItem_PostedTime.Text = "Posted Time"
        Me.LayoutControlItem_PostedTime.TextSize = New System.Drawing.Size(71, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 275)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(724, 124)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'BackgroundWorker_GenerateJob
        '
        Me.BackgroundWorker_GenerateJob.WorkerReportsProgress = True
        Me.BackgroundWorker_GenerateJob.WorkerSupportsCancellation = True
        '
        'BackgroundWorker_ProcessJob
        '
        Me.BackgroundWorker_ProcessJob.WorkerReportsProgress = True
        Me.BackgroundWorker_ProcessJob.WorkerSupportsCancellation = True
        '
        'Timer_CommsTimeCalculation
        '
        Me.Timer_CommsTimeCalculation.Interval = 10000
        '
        'Timer_AutoClose
        '
        Me.Timer_AutoClose.Interval = 1000
        '
        'Timer_Monitor
        '
        Me.Timer_Monitor.Interval = 60000
        '
        'Label_Autoclosing
        '
        Me.Label_Autoclosing.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Autoclosing.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Autoclosing.Appearance.ForeColor = System.Drawing.Color.Red
        Me.Label_Autoclosing.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label_Autoclosing.Location = New System.Drawing.Point(12, 529)
        Me.Label_Autoclosing.Name = "Label_Autoclosing"
        Me.Label_Autoclosing.Size = New System.Drawing.Size(546, 20)
        Me.Label_Autoclosing.TabIndex = 17
        '
        'DialogDataTransferWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.Label_Autoclosing)
        Me.Controls.Add(Me.WizardControl_Transfer)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "DialogDataTransferWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Transfer Wizard"
        CType(Me.WizardControl_Transfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl_Transfer.ResumeLayout(False)
        Me.WelcomeWizardPage_Transfer.ResumeLayout(False)
        CType(Me.LayoutControl_Scales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Scales.ResumeLayout(False)
        CType(Me.LayoutControlGroup_Scales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_SelectNetworks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Toolbar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ScaleTree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem_WelcomeText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage1_SelectData.ResumeLayout(False)
        CType(Me.LayoutControl_SelectData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_SelectData.ResumeLayout(False)
        CType(Me.CheckEdit_AdvancedSelect.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl_OptionalData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl_DataTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_SelectData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_OptionalData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_OptionalData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Data, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_SelectData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Advanced, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompletionWizardPage_Transfer.ResumeLayout(False)
        CType(Me.LayoutControl_Completed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Completed.ResumeLayout(False)
        CType(Me.LayoutControlGroup_Completed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_StatusMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage2_Database.ResumeLayout(False)
        CType(Me.LayoutControl_Database, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Database.ResumeLayout(False)
        CType(Me.CheckedListBoxControl_Database, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Database, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_DatabaseTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Toolbar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Database, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage3_Media.ResumeLayout(False)
        CType(Me.LayoutControl_Media, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Media.ResumeLayout(False)
        CType(Me.CheckedListBoxControl_Media, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Media, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_MediaTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ChkMedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Toolbar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage4_Configuration.ResumeLayout(False)
        CType(Me.LayoutControl_Config, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Config.ResumeLayout(False)
        CType(Me.CheckedListBoxControl_Configuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Config, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Configuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ChkConfig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Toolbar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage5_Keyboard.ResumeLayout(False)
        CType(Me.LayoutControl_Keyboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Keyboard.ResumeLayout(False)
        CType(Me.LayoutControlGroup_Keyboards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_KeyboardDesigns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_FlowKeys, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Toolbar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage6_Label.ResumeLayout(False)
        CType(Me.LayoutControl_Labels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Labels.ResumeLayout(False)
        CType(Me.LayoutControlGroup_Labels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_LabelDesigns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_FlowLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Toolbar6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage7_Review.ResumeLayout(False)
        Me.WizardPage8_GenerateJob.ResumeLayout(False)
        CType(Me.LayoutControl_PostingProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_PostingProgress.ResumeLayout(False)
        CType(Me.ProgressBarControl_PostingProgress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager_Comms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl_JobPosting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_JobPosting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit_PostingState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_GenerateJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_GenerationProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_GridPosting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ProgressPosting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage9_ProcessJob.ResumeLayout(False)
        CType(Me.LayoutControl_Processing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Processing.ResumeLayout(False)
        CType(Me.TextEdit_JobType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_NoBatches.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_JobID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl_ProcessingProgress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit_PostedTime.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit_PostedTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ProcessingProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_JobID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_NoBatches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_JobType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_PostedTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
