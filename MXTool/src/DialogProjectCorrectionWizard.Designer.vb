<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogProjectCorrectionWizard
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogProjectCorrectionWizard))
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.WizardControl_Correction = New DevExpress.XtraWizard.WizardControl()
        Me.WelcomeWizardPage_Import = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.LabelControl_Introduction = New DevExpress.XtraEditors.LabelControl()
        Me.CompletionWizardPage_Import = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.PictureEdit_MXBusiness4 = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl_Complete = New DevExpress.XtraEditors.LabelControl()
        Me.WizardPage_ProjectName = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_ProjectName = New DevExpress.XtraLayout.LayoutControl()
        Me.TextEdit_ProjectName = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_CustomerName = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_CustomerName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_ProjectName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem_ProjectName = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.WizardPage_DefaultConfig = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_Networks = New DevExpress.XtraLayout.LayoutControl()
        Me.MXTreeView_Network = New GalleNix.MXTreeView()
        Me.ImageList_Main = New System.Windows.Forms.ImageList(Me.components)
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_TreeView = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem_Caption = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.WizardPage_NoSerials = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_NoSerial = New DevExpress.XtraLayout.LayoutControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton_FixSerials = New DevExpress.XtraEditors.SimpleButton()
        Me.MxTreeView_NoSerial = New GalleNix.MXTreeView()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_TreeViewNoSerial = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_FixSerial = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem_NoSerial = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage_DatabaseErrors = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_DatabaseErrors = New DevExpress.XtraLayout.LayoutControl()
        Me.GridControl_Main = New DevExpress.XtraGrid.GridControl()
        Me.GridView_DatabaseErrors = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColTableNameTranslated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColError = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlGroup_DatabaseErrors = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_DatabaseErrors = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage_NoMAC = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_NoMAC = New DevExpress.XtraLayout.LayoutControl()
        Me.LabelControl_NoMac = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton_FixNoMAC = New DevExpress.XtraEditors.SimpleButton()
        Me.MxTreeView_NoMAC = New GalleNix.MXTreeView()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.WizardControl_Correction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl_Correction.SuspendLayout()
        Me.WelcomeWizardPage_Import.SuspendLayout()
        Me.CompletionWizardPage_Import.SuspendLayout()
        CType(Me.PictureEdit_MXBusiness4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage_ProjectName.SuspendLayout()
        CType(Me.LayoutControl_ProjectName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_ProjectName.SuspendLayout()
        CType(Me.TextEdit_ProjectName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_CustomerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_CustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ProjectName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem_ProjectName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage_DefaultConfig.SuspendLayout()
        CType(Me.LayoutControl_Networks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Networks.SuspendLayout()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_TreeView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem_Caption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage_NoSerials.SuspendLayout()
        CType(Me.LayoutControl_NoSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_NoSerial.SuspendLayout()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_TreeViewNoSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_FixSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_NoSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage_DatabaseErrors.SuspendLayout()
        CType(Me.LayoutControl_DatabaseErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_DatabaseErrors.SuspendLayout()
        CType(Me.GridControl_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_DatabaseErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_DatabaseErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_DatabaseErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage_NoMAC.SuspendLayout()
        CType(Me.LayoutControl_NoMAC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_NoMAC.SuspendLayout()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WizardControl_Correction
        '
        Me.WizardControl_Correction.Controls.Add(Me.WelcomeWizardPage_Import)
        Me.WizardControl_Correction.Controls.Add(Me.CompletionWizardPage_Import)
        Me.WizardControl_Correction.Controls.Add(Me.WizardPage_ProjectName)
        Me.WizardControl_Correction.Controls.Add(Me.WizardPage_DefaultConfig)
        Me.WizardControl_Correction.Controls.Add(Me.WizardPage_NoSerials)
        Me.WizardControl_Correction.Controls.Add(Me.WizardPage_DatabaseErrors)
        Me.WizardControl_Correction.Controls.Add(Me.WizardPage_NoMAC)
        Me.WizardControl_Correction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl_Correction.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl_Correction.Name = "WizardControl_Correction"
        Me.WizardControl_Correction.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WelcomeWizardPage_Import, Me.WizardPage_ProjectName, Me.WizardPage_DatabaseErrors, Me.WizardPage_DefaultConfig, Me.WizardPage_NoSerials, Me.WizardPage_NoMAC, Me.CompletionWizardPage_Import})
        Me.WizardControl_Correction.Size = New System.Drawing.Size(553, 559)
        Me.WizardControl_Correction.Text = "Project Correction Wizard"
        Me.WizardControl_Correction.UseCancelButton = False
        Me.WizardControl_Correction.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WelcomeWizardPage_Import
        '
        Me.WelcomeWizardPage_Import.Controls.Add(Me.LabelControl_Introduction)
        Me.WelcomeWizardPage_Import.Name = "WelcomeWizardPage_Import"
        Me.WelcomeWizardPage_Import.Size = New System.Drawing.Size(493, 397)
        Me.WelcomeWizardPage_Import.Text = "Welcome to the Project Correction Wizard"
        '
        'LabelControl_Introduction
        '
        Me.LabelControl_Introduction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl_Introduction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Introduction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl_Introduction.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl_Introduction.Name = "LabelControl_Introduction"
        Me.LabelControl_Introduction.Size = New System.Drawing.Size(493, 397)
        Me.LabelControl_Introduction.TabIndex = 1
        Me.LabelControl_Introduction.Text = "The current project has one or more issues that require resolving." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This wizard" & _
    " will guide you through the process."
        '
        'CompletionWizardPage_Import
        '
        Me.CompletionWizardPage_Import.AllowCancel = False
        Me.CompletionWizardPage_Import.Controls.Add(Me.PictureEdit_MXBusiness4)
        Me.CompletionWizardPage_Import.Controls.Add(Me.LabelControl_Complete)
        Me.CompletionWizardPage_Import.Name = "CompletionWizardPage_Import"
        Me.CompletionWizardPage_Import.Size = New System.Drawing.Size(493, 397)
        Me.CompletionWizardPage_Import.Text = "Import complete"
        '
        'PictureEdit_MXBusiness4
        '
        Me.PictureEdit_MXBusiness4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit_MXBusiness4.EditValue = My.Resources.Resources.ZALVIRIO_Splash
        Me.PictureEdit_MXBusiness4.Location = New System.Drawing.Point(359, 343)
        Me.PictureEdit_MXBusiness4.Name = "PictureEdit_MXBusiness4"
        Me.PictureEdit_MXBusiness4.Properties.AllowFocused = False
        Me.PictureEdit_MXBusiness4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit_MXBusiness4.Properties.ReadOnly = True
        Me.PictureEdit_MXBusiness4.Properties.ShowMenu = False
        Me.PictureEdit_MXBusiness4.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit_MXBusiness4.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit_MXBusiness4.Size = New System.Drawing.Size(131, 51)
        Me.PictureEdit_MXBusiness4.TabIndex = 4
        '
        'LabelControl_Complete
        '
        Me.LabelControl_Complete.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl_Complete.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl_Complete.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl_Complete.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Complete.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Complete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl_Complete.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl_Complete.Name = "LabelControl_Complete"
        Me.LabelControl_Complete.Size = New System.Drawing.Size(493, 397)
        Me.LabelControl_Complete.TabIndex = 3
        Me.LabelControl_Complete.Text = "Project has been corrected successfully"
        '
        'WizardPage_ProjectName
        '
        Me.WizardPage_ProjectName.AllowNext = False
        Me.WizardPage_ProjectName.Controls.Add(Me.LayoutControl_ProjectName)
        Me.WizardPage_ProjectName.DescriptionText = ""
        Me.WizardPage_ProjectName.Name = "WizardPage_ProjectName"
        Me.WizardPage_ProjectName.Size = New System.Drawing.Size(493, 397)
        Me.WizardPage_ProjectName.Text = "Invalid Project Name"
        '
        'LayoutControl_ProjectName
        '
        Me.LayoutControl_ProjectName.Controls.Add(Me.TextEdit_ProjectName)
        Me.LayoutControl_ProjectName.Controls.Add(Me.TextEdit_CustomerName)
        Me.LayoutControl_ProjectName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_ProjectName.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_ProjectName.Name = "LayoutControl_ProjectName"
        Me.LayoutControl_ProjectName.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(418, 160, 250, 350)
        Me.LayoutControl_ProjectName.Root = Me.LayoutControlGroup1
        Me.LayoutControl_ProjectName.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControl_ProjectName.TabIndex = 3
        Me.LayoutControl_ProjectName.Text = "LayoutControl1"
        '
        'TextEdit_ProjectName
        '
        Me.TextEdit_ProjectName.Location = New System.Drawing.Point(81, 91)
        Me.TextEdit_ProjectName.Name = "TextEdit_ProjectName"
        Me.TextEdit_ProjectName.Size = New System.Drawing.Size(410, 20)
        Me.TextEdit_ProjectName.StyleController = Me.LayoutControl_ProjectName
        Me.TextEdit_ProjectName.TabIndex = 27
        '
        'TextEdit_CustomerName
        '
        Me.TextEdit_CustomerName.Location = New System.Drawing.Point(81, 67)
        Me.TextEdit_CustomerName.Name = "TextEdit_CustomerName"
        Me.TextEdit_CustomerName.Size = New System.Drawing.Size(410, 20)
        Me.TextEdit_CustomerName.StyleController = Me.LayoutControl_ProjectName
        Me.TextEdit_CustomerName.TabIndex = 26
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_CustomerName, Me.LayoutControlItem_ProjectName, Me.SimpleLabelItem_ProjectName, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem_CustomerName
        '
        Me.LayoutControlItem_CustomerName.Control = Me.TextEdit_CustomerName
        Me.LayoutControlItem_CustomerName.CustomizationFormText = "Customer Name"
        Me.LayoutControlItem_CustomerName.Location = New System.Drawing.Point(0, 65)
        Me.LayoutControlItem_CustomerName.Name = "LayoutControlItem_CustomerName"
        Me.LayoutControlItem_CustomerName.Size = New System.Drawing.Size(493, 24)
        Me.LayoutControlItem_CustomerName.Text = "Customer Name"
        Me.LayoutControlItem_CustomerName.TextSize = New System.Drawing.Size(76, 13)
        '
        'LayoutControlItem_ProjectName
        '
        Me.LayoutControlItem_ProjectName.Control = Me.TextEdit_ProjectName
        Me.LayoutControlItem_ProjectName.CustomizationFormText = "Project Name"
        Me.LayoutControlItem_ProjectName.Location = New System.Drawing.Point(0, 89)
        Me.LayoutControlItem_ProjectName.Name = "LayoutControlItem_ProjectName"
        Me.LayoutControlItem_ProjectName.Size = New System.Drawing.Size(493, 24)
        Me.LayoutControlItem_ProjectName.Text = "Project Name"
        Me.LayoutControlItem_ProjectName.TextSize = New System.Drawing.Size(76, 13)
        '
        'SimpleLabelItem_ProjectName
        '
        Me.SimpleLabelItem_ProjectName.AllowHotTrack = False
        Me.SimpleLabelItem_ProjectName.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem_ProjectName.AppearanceItemCaption.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleLabelItem_ProjectName.CustomizationFormText = "The Customer and/or Name of the project being imported has not been set. This wil" & _
    "l occur when a project is being imported from an earlier version of MXBusiness. "
        Me.SimpleLabelItem_ProjectName.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem_ProjectName.MinSize = New System.Drawing.Size(54, 24)
        Me.SimpleLabelItem_ProjectName.Name = "SimpleLabelItem_ProjectName"
        Me.SimpleLabelItem_ProjectName.Size = New System.Drawing.Size(493, 65)
        Me.SimpleLabelItem_ProjectName.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.SimpleLabelItem_ProjectName.Text = "The Customer and/or Name of the project being imported has not been set. This wil" & _
    "l occur when a project is being imported from an earlier version of MXBusiness. " & _
    " Please set the details below"
        Me.SimpleLabelItem_ProjectName.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem_ProjectName.TextSize = New System.Drawing.Size(50, 20)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 113)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(493, 284)
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'WizardPage_DefaultConfig
        '
        Me.WizardPage_DefaultConfig.Controls.Add(Me.LayoutControl_Networks)
        Me.WizardPage_DefaultConfig.DescriptionText = ""
        Me.WizardPage_DefaultConfig.Name = "WizardPage_DefaultConfig"
        Me.WizardPage_DefaultConfig.Size = New System.Drawing.Size(493, 397)
        Me.WizardPage_DefaultConfig.Text = "Missing Default Scale Configuration"
        '
        'LayoutControl_Networks
        '
        Me.LayoutControl_Networks.AllowCustomization = False
        Me.LayoutControl_Networks.Controls.Add(Me.MXTreeView_Network)
        Me.LayoutControl_Networks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Networks.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Networks.Name = "LayoutControl_Networks"
        Me.LayoutControl_Networks.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(697, 325, 250, 350)
        Me.LayoutControl_Networks.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignMode.AlignInGroups
        Me.LayoutControl_Networks.OptionsView.HighlightFocusedItem = True
        Me.LayoutControl_Networks.Root = Me.LayoutControlGroup2
        Me.LayoutControl_Networks.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControl_Networks.TabIndex = 7
        Me.LayoutControl_Networks.Tag = ""
        Me.LayoutControl_Networks.Text = "Networks"
        '
        'MXTreeView_Network
        '
        Me.MXTreeView_Network.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MXTreeView_Network.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawAll
        Me.MXTreeView_Network.FullRowSelect = True
        Me.MXTreeView_Network.HideSelection = False
        Me.MXTreeView_Network.ImageIndex = 0
        Me.MXTreeView_Network.ImageList = Me.ImageList_Main
        Me.MXTreeView_Network.ItemHeight = 28
        Me.MXTreeView_Network.Location = New System.Drawing.Point(2, 67)
        Me.MXTreeView_Network.Name = "MXTreeView_Network"
        Me.MXTreeView_Network.SelectedImageIndex = 0
        Me.MXTreeView_Network.ShowLines = False
        Me.MXTreeView_Network.ShowNodeToolTips = True
        Me.MXTreeView_Network.Size = New System.Drawing.Size(489, 328)
        Me.MXTreeView_Network.TabIndex = 1
        '
        'ImageList_Main
        '
        Me.ImageList_Main.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList_Main.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList_Main.TransparentColor = System.Drawing.Color.Transparent
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_TreeView, Me.SimpleLabelItem_Caption})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "Root"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControlGroup2.Text = "Root"
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlItem_TreeView
        '
        Me.LayoutControlItem_TreeView.Control = Me.MXTreeView_Network
        Me.LayoutControlItem_TreeView.CustomizationFormText = "Networks"
        Me.LayoutControlItem_TreeView.Location = New System.Drawing.Point(0, 65)
        Me.LayoutControlItem_TreeView.Name = "LayoutControlItem_TreeView"
        Me.LayoutControlItem_TreeView.Size = New System.Drawing.Size(493, 332)
        Me.LayoutControlItem_TreeView.Text = "Networks"
        Me.LayoutControlItem_TreeView.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem_TreeView.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_TreeView.TextToControlDistance = 0
        Me.LayoutControlItem_TreeView.TextVisible = False
        '
        'SimpleLabelItem_Caption
        '
        Me.SimpleLabelItem_Caption.AllowHotTrack = False
        Me.SimpleLabelItem_Caption.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem_Caption.AppearanceItemCaption.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleLabelItem_Caption.CustomizationFormText = "Default scale configuration does not exist in this project. Please select the sca" & _
    "le from which you would like to set the defaults in MXBusiness."
        Me.SimpleLabelItem_Caption.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem_Caption.MinSize = New System.Drawing.Size(54, 24)
        Me.SimpleLabelItem_Caption.Name = "SimpleLabelItem_Caption"
        Me.SimpleLabelItem_Caption.Size = New System.Drawing.Size(493, 65)
        Me.SimpleLabelItem_Caption.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.SimpleLabelItem_Caption.Text = "Default scale configuration does not exist in this project. Please select the sca" & _
    "le from which you would like to set the defaults in MXBusiness."
        Me.SimpleLabelItem_Caption.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem_Caption.TextSize = New System.Drawing.Size(50, 20)
        '
        'WizardPage_NoSerials
        '
        Me.WizardPage_NoSerials.AllowNext = False
        Me.WizardPage_NoSerials.Controls.Add(Me.LayoutControl_NoSerial)
        Me.WizardPage_NoSerials.DescriptionText = ""
        Me.WizardPage_NoSerials.Name = "WizardPage_NoSerials"
        Me.WizardPage_NoSerials.Size = New System.Drawing.Size(493, 397)
        Me.WizardPage_NoSerials.Text = "Invalid or Missing Serial Numbers"
        '
        'LayoutControl_NoSerial
        '
        Me.LayoutControl_NoSerial.AllowCustomization = False
        Me.LayoutControl_NoSerial.Controls.Add(Me.LabelControl1)
        Me.LayoutControl_NoSerial.Controls.Add(Me.SimpleButton_FixSerials)
        Me.LayoutControl_NoSerial.Controls.Add(Me.MxTreeView_NoSerial)
        Me.LayoutControl_NoSerial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_NoSerial.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_NoSerial.Name = "LayoutControl_NoSerial"
        Me.LayoutControl_NoSerial.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(697, 325, 250, 350)
        Me.LayoutControl_NoSerial.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignMode.AlignInGroups
        Me.LayoutControl_NoSerial.OptionsView.HighlightFocusedItem = True
        Me.LayoutControl_NoSerial.Root = Me.LayoutControlGroup3
        Me.LayoutControl_NoSerial.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControl_NoSerial.TabIndex = 8
        Me.LayoutControl_NoSerial.Tag = ""
        Me.LayoutControl_NoSerial.Text = "Networks"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(489, 99)
        Me.LabelControl1.StyleController = Me.LayoutControl_NoSerial
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = resources.GetString("LabelControl1.Text")
        '
        'SimpleButton_FixSerials
        '
        Me.SimpleButton_FixSerials.Location = New System.Drawing.Point(426, 373)
        Me.SimpleButton_FixSerials.Name = "SimpleButton_FixSerials"
        Me.SimpleButton_FixSerials.Size = New System.Drawing.Size(65, 22)
        Me.SimpleButton_FixSerials.StyleController = Me.LayoutControl_NoSerial
        Me.SimpleButton_FixSerials.TabIndex = 4
        Me.SimpleButton_FixSerials.Text = "Fix"
        '
        'MxTreeView_NoSerial
        '
        Me.MxTreeView_NoSerial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MxTreeView_NoSerial.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawAll
        Me.MxTreeView_NoSerial.FullRowSelect = True
        Me.MxTreeView_NoSerial.HideSelection = False
        Me.MxTreeView_NoSerial.ImageIndex = 0
        Me.MxTreeView_NoSerial.ImageList = Me.ImageList_Main
        Me.MxTreeView_NoSerial.ItemHeight = 28
        Me.MxTreeView_NoSerial.Location = New System.Drawing.Point(2, 105)
        Me.MxTreeView_NoSerial.Name = "MxTreeView_NoSerial"
        Me.MxTreeView_NoSerial.SelectedImageIndex = 0
        Me.MxTreeView_NoSerial.ShowLines = False
        Me.MxTreeView_NoSerial.ShowNodeToolTips = True
        Me.MxTreeView_NoSerial.Size = New System.Drawing.Size(489, 264)
        Me.MxTreeView_NoSerial.TabIndex = 1
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup3.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup3.GroupBordersVisible = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_TreeViewNoSerial, Me.LayoutControlItem_FixSerial, Me.EmptySpaceItem2, Me.LayoutControlItem_NoSerial})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "Root"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControlGroup3.Text = "Root"
        Me.LayoutControlGroup3.TextVisible = False
        '
        'LayoutControlItem_TreeViewNoSerial
        '
        Me.LayoutControlItem_TreeViewNoSerial.Control = Me.MxTreeView_NoSerial
        Me.LayoutControlItem_TreeViewNoSerial.CustomizationFormText = "Networks"
        Me.LayoutControlItem_TreeViewNoSerial.Location = New System.Drawing.Point(0, 103)
        Me.LayoutControlItem_TreeViewNoSerial.Name = "LayoutControlItem_TreeViewNoSerial"
        Me.LayoutControlItem_TreeViewNoSerial.Size = New System.Drawing.Size(493, 268)
        Me.LayoutControlItem_TreeViewNoSerial.Text = "Networks"
        Me.LayoutControlItem_TreeViewNoSerial.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem_TreeViewNoSerial.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_TreeViewNoSerial.TextToControlDistance = 0
        Me.LayoutControlItem_TreeViewNoSerial.TextVisible = False
        '
        'LayoutControlItem_FixSerial
        '
        Me.LayoutControlItem_FixSerial.Control = Me.SimpleButton_FixSerials
        Me.LayoutControlItem_FixSerial.CustomizationFormText = "Fix"
        Me.LayoutControlItem_FixSerial.Location = New System.Drawing.Point(424, 371)
        Me.LayoutControlItem_FixSerial.Name = "LayoutControlItem_FixSerial"
        Me.LayoutControlItem_FixSerial.Size = New System.Drawing.Size(69, 26)
        Me.LayoutControlItem_FixSerial.Text = "Fix"
        Me.LayoutControlItem_FixSerial.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_FixSerial.TextToControlDistance = 0
        Me.LayoutControlItem_FixSerial.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 371)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(424, 26)
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem_NoSerial
        '
        Me.LayoutControlItem_NoSerial.Control = Me.LabelControl1
        Me.LayoutControlItem_NoSerial.CustomizationFormText = "Fix"
        Me.LayoutControlItem_NoSerial.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_NoSerial.MinSize = New System.Drawing.Size(14, 30)
        Me.LayoutControlItem_NoSerial.Name = "LayoutControlItem_NoSerial"
        Me.LayoutControlItem_NoSerial.Size = New System.Drawing.Size(493, 103)
        Me.LayoutControlItem_NoSerial.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem_NoSerial.Text = "Fix"
        Me.LayoutControlItem_NoSerial.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_NoSerial.TextToControlDistance = 0
        Me.LayoutControlItem_NoSerial.TextVisible = False
        '
        'WizardPage_DatabaseErrors
        '
        Me.WizardPage_DatabaseErrors.Controls.Add(Me.LayoutControl_DatabaseErrors)
        Me.WizardPage_DatabaseErrors.Name = "WizardPage_DatabaseErrors"
        Me.WizardPage_DatabaseErrors.Size = New System.Drawing.Size(493, 397)
        Me.WizardPage_DatabaseErrors.Text = "Correct errors in data"
        '
        'LayoutControl_DatabaseErrors
        '
        Me.LayoutControl_DatabaseErrors.Controls.Add(Me.GridControl_Main)
        Me.LayoutControl_DatabaseErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_DatabaseErrors.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_DatabaseErrors.Name = "LayoutControl_DatabaseErrors"
        Me.LayoutControl_DatabaseErrors.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(581, 290, 250, 350)
        Me.LayoutControl_DatabaseErrors.Root = Me.LayoutControlGroup4
        Me.LayoutControl_DatabaseErrors.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControl_DatabaseErrors.TabIndex = 13
        Me.LayoutControl_DatabaseErrors.Text = "LayoutControl1"
        '
        'GridControl_Main
        '
        Me.GridControl_Main.EmbeddedNavigator.Buttons.Append.Enabled = False
        Me.GridControl_Main.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.GridControl_Main.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.GridControl_Main.EmbeddedNavigator.Buttons.Edit.Enabled = False
        Me.GridControl_Main.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.GridControl_Main.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.GridControl_Main.EmbeddedNavigator.Buttons.Remove.Visible = False
        GridLevelNode1.RelationName = "Level1"
        Me.GridControl_Main.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.GridControl_Main.Location = New System.Drawing.Point(14, 98)
        Me.GridControl_Main.MainView = Me.GridView_DatabaseErrors
        Me.GridControl_Main.Name = "GridControl_Main"
        Me.GridControl_Main.Size = New System.Drawing.Size(465, 285)
        Me.GridControl_Main.TabIndex = 12
        Me.GridControl_Main.UseEmbeddedNavigator = True
        Me.GridControl_Main.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_DatabaseErrors})
        '
        'GridView_DatabaseErrors
        '
        Me.GridView_DatabaseErrors.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_DatabaseErrors.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView_DatabaseErrors.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.GridView_DatabaseErrors.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_DatabaseErrors.Appearance.GroupRow.Options.UseFont = True
        Me.GridView_DatabaseErrors.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView_DatabaseErrors.Appearance.Row.Options.UseTextOptions = True
        Me.GridView_DatabaseErrors.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_DatabaseErrors.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView_DatabaseErrors.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColTableNameTranslated, Me.ColID, Me.ColDescription, Me.ColError})
        Me.GridView_DatabaseErrors.GridControl = Me.GridControl_Main
        Me.GridView_DatabaseErrors.GroupCount = 1
        Me.GridView_DatabaseErrors.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView_DatabaseErrors.GroupRowHeight = 30
        Me.GridView_DatabaseErrors.Name = "GridView_DatabaseErrors"
        Me.GridView_DatabaseErrors.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView_DatabaseErrors.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView_DatabaseErrors.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView_DatabaseErrors.OptionsBehavior.Editable = False
        Me.GridView_DatabaseErrors.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_DatabaseErrors.OptionsCustomization.AllowGroup = False
        Me.GridView_DatabaseErrors.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView_DatabaseErrors.OptionsDetail.EnableMasterViewMode = False
        Me.GridView_DatabaseErrors.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GridView_DatabaseErrors.OptionsView.AutoCalcPreviewLineCount = True
        Me.GridView_DatabaseErrors.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView_DatabaseErrors.OptionsView.EnableAppearanceOddRow = True
        Me.GridView_DatabaseErrors.OptionsView.ShowGroupPanel = False
        Me.GridView_DatabaseErrors.OptionsView.ShowPreview = True
        Me.GridView_DatabaseErrors.PreviewFieldName = "CorrectionError"
        Me.GridView_DatabaseErrors.PreviewIndent = 5
        Me.GridView_DatabaseErrors.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.ColTableNameTranslated, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColTableNameTranslated
        '
        Me.ColTableNameTranslated.Caption = "Table"
        Me.ColTableNameTranslated.FieldName = "TableNameTranslated"
        Me.ColTableNameTranslated.Name = "ColTableNameTranslated"
        Me.ColTableNameTranslated.Visible = True
        Me.ColTableNameTranslated.VisibleIndex = 2
        Me.ColTableNameTranslated.Width = 85
        '
        'ColID
        '
        Me.ColID.Caption = "ID"
        Me.ColID.FieldName = "ID"
        Me.ColID.Name = "ColID"
        Me.ColID.Visible = True
        Me.ColID.VisibleIndex = 0
        Me.ColID.Width = 100
        '
        'ColDescription
        '
        Me.ColDescription.Caption = "Description"
        Me.ColDescription.FieldName = "Description"
        Me.ColDescription.Name = "ColDescription"
        Me.ColDescription.Visible = True
        Me.ColDescription.VisibleIndex = 1
        Me.ColDescription.Width = 194
        '
        'ColError
        '
        Me.ColError.Caption = "Error"
        Me.ColError.FieldName = "Error"
        Me.ColError.Name = "ColError"
        Me.ColError.Visible = True
        Me.ColError.VisibleIndex = 2
        Me.ColError.Width = 247
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Root"
        Me.LayoutControlGroup4.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SimpleLabelItem1, Me.LayoutControlGroup_DatabaseErrors})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "Root"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControlGroup4.Text = "Root"
        Me.LayoutControlGroup4.TextVisible = False
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem1.AppearanceItemCaption.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleLabelItem1.CustomizationFormText = "The database contains the following errors that must be resolved. Click the next " & _
    "button to initiate the correction procedure"
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem1.MaxSize = New System.Drawing.Size(0, 65)
        Me.SimpleLabelItem1.MinSize = New System.Drawing.Size(317, 65)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(493, 65)
        Me.SimpleLabelItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.SimpleLabelItem1.Text = "The database contains errors that must be resolved. Click the next button to init" & _
    "iate the correction procedure"
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(526, 13)
        '
        'LayoutControlGroup_DatabaseErrors
        '
        Me.LayoutControlGroup_DatabaseErrors.CustomizationFormText = "Errors"
        Me.LayoutControlGroup_DatabaseErrors.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_DatabaseErrors})
        Me.LayoutControlGroup_DatabaseErrors.Location = New System.Drawing.Point(0, 65)
        Me.LayoutControlGroup_DatabaseErrors.Name = "LayoutControlGroup_DatabaseErrors"
        Me.LayoutControlGroup_DatabaseErrors.Size = New System.Drawing.Size(493, 332)
        Me.LayoutControlGroup_DatabaseErrors.Text = "Errors"
        Me.LayoutControlGroup_DatabaseErrors.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem_DatabaseErrors
        '
        Me.LayoutControlItem_DatabaseErrors.Control = Me.GridControl_Main
        Me.LayoutControlItem_DatabaseErrors.CustomizationFormText = "Database Errors"
        Me.LayoutControlItem_DatabaseErrors.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_DatabaseErrors.Name = "LayoutControlItem_DatabaseErrors"
        Me.LayoutControlItem_DatabaseErrors.Size = New System.Drawing.Size(469, 289)
        Me.LayoutControlItem_DatabaseErrors.Text = "Database Errors"
        Me.LayoutControlItem_DatabaseErrors.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_DatabaseErrors.TextToControlDistance = 0
        Me.LayoutControlItem_DatabaseErrors.TextVisible = False
        '
        'WizardPage_NoMAC
        '
        Me.WizardPage_NoMAC.AllowNext = False
        Me.WizardPage_NoMAC.Controls.Add(Me.LayoutControl_NoMAC)
        Me.WizardPage_NoMAC.Name = "WizardPage_NoMAC"
        Me.WizardPage_NoMAC.Size = New System.Drawing.Size(493, 397)
        Me.WizardPage_NoMAC.Text = "Missing MAC Addresses"
        '
        'LayoutControl_NoMAC
        '
        Me.LayoutControl_NoMAC.AllowCustomization = False
        Me.LayoutControl_NoMAC.Controls.Add(Me.LabelControl_NoMac)
        Me.LayoutControl_NoMAC.Controls.Add(Me.SimpleButton_FixNoMAC)
        Me.LayoutControl_NoMAC.Controls.Add(Me.MxTreeView_NoMAC)
        Me.LayoutControl_NoMAC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_NoMAC.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_NoMAC.Name = "LayoutControl_NoMAC"
        Me.LayoutControl_NoMAC.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(697, 325, 250, 350)
        Me.LayoutControl_NoMAC.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignMode.AlignInGroups
        Me.LayoutControl_NoMAC.OptionsView.HighlightFocusedItem = True
        Me.LayoutControl_NoMAC.Root = Me.LayoutControlGroup5
        Me.LayoutControl_NoMAC.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControl_NoMAC.TabIndex = 9
        Me.LayoutControl_NoMAC.Tag = ""
        Me.LayoutControl_NoMAC.Text = "Networks"
        '
        'LabelControl_NoMac
        '
        Me.LabelControl_NoMac.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl_NoMac.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_NoMac.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_NoMac.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl_NoMac.Name = "LabelControl_NoMac"
        Me.LabelControl_NoMac.Size = New System.Drawing.Size(489, 99)
        Me.LabelControl_NoMac.StyleController = Me.LayoutControl_NoMAC
        Me.LabelControl_NoMac.TabIndex = 2
        Me.LabelControl_NoMac.Text = resources.GetString("LabelControl_NoMac.Text")
        '
        'SimpleButton_FixNoMAC
        '
        Me.SimpleButton_FixNoMAC.Location = New System.Drawing.Point(426, 373)
        Me.SimpleButton_FixNoMAC.Name = "SimpleButton_FixNoMAC"
        Me.SimpleButton_FixNoMAC.Size = New System.Drawing.Size(65, 22)
        Me.SimpleButton_FixNoMAC.StyleController = Me.LayoutControl_NoMAC
        Me.SimpleButton_FixNoMAC.TabIndex = 4
        Me.SimpleButton_FixNoMAC.Text = "Fix"
        '
        'MxTreeView_NoMAC
        '
        Me.MxTreeView_NoMAC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MxTreeView_NoMAC.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawAll
        Me.MxTreeView_NoMAC.FullRowSelect = True
        Me.MxTreeView_NoMAC.HideSelection = False
        Me.MxTreeView_NoMAC.ImageIndex = 0
        Me.MxTreeView_NoMAC.ImageList = Me.ImageList_Main
        Me.MxTreeView_NoMAC.ItemHeight = 28
        Me.MxTreeView_NoMAC.Location = New System.Drawing.Point(2, 105)
        Me.MxTreeView_NoMAC.Name = "MxTreeView_NoMAC"
        Me.MxTreeView_NoMAC.SelectedImageIndex = 0
        Me.MxTreeView_NoMAC.ShowLines = False
        Me.MxTreeView_NoMAC.ShowNodeToolTips = True
        Me.MxTreeView_NoMAC.Size = New System.Drawing.Size(489, 264)
        Me.MxTreeView_NoMAC.TabIndex = 1
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup5.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup5.GroupBordersVisible = False
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.EmptySpaceItem3, Me.LayoutControlItem3})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "Root"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(493, 397)
        Me.LayoutControlGroup5.Text = "Root"
        Me.LayoutControlGroup5.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.MxTreeView_NoMAC
        Me.LayoutControlItem1.CustomizationFormText = "Networks"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 103)
        Me.LayoutControlItem1.Name = "LayoutControlItem_TreeViewNoSerial"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(493, 268)
        Me.LayoutControlItem1.Text = "Networks"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.SimpleButton_FixNoMAC
        Me.LayoutControlItem2.CustomizationFormText = "Fix"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(424, 371)
        Me.LayoutControlItem2.Name = "LayoutControlItem_FixSerial"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(69, 26)
        Me.LayoutControlItem2.Text = "Fix"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 371)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(424, 26)
        Me.EmptySpaceItem3.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.LabelControl_NoMac
        Me.LayoutControlItem3.CustomizationFormText = "Fix"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(14, 30)
        Me.LayoutControlItem3.Name = "LayoutControlItem_NoSerial"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(493, 103)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.Text = "Fix"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'DialogProjectCorrectionWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 559)
        Me.Controls.Add(Me.WizardControl_Correction)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "DialogProjectCorrectionWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project Correction Wizard"
        CType(Me.WizardControl_Correction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl_Correction.ResumeLayout(False)
        Me.WelcomeWizardPage_Import.ResumeLayout(False)
        Me.CompletionWizardPage_Import.ResumeLayout(False)
        CType(Me.PictureEdit_MXBusiness4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage_ProjectName.ResumeLayout(False)
        CType(Me.LayoutControl_ProjectName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_ProjectName.ResumeLayout(False)
        CType(Me.TextEdit_ProjectName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_CustomerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_CustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ProjectName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem_ProjectName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage_DefaultConfig.ResumeLayout(False)
        CType(Me.LayoutControl_Networks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Networks.ResumeLayout(False)
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_TreeView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem_Caption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage_NoSerials.ResumeLayout(False)
        CType(Me.LayoutControl_NoSerial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_NoSerial.ResumeLayout(False)
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_TreeViewNoSerial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_FixSerial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_NoSerial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage_DatabaseErrors.ResumeLayout(False)
        CType(Me.LayoutControl_DatabaseErrors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_DatabaseErrors.ResumeLayout(False)
        CType(Me.GridControl_Main, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_DatabaseErrors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_DatabaseErrors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_DatabaseErrors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage_NoMAC.ResumeLayout(False)
        CType(Me.LayoutControl_NoMAC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_NoMAC.ResumeLayout(False)
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WizardControl_Correction As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WelcomeWizardPage_Import As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents CompletionWizardPage_Import As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents LabelControl_Introduction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WizardPage_ProjectName As DevExpress.XtraWizard.WizardPage
    Friend WithEvents PictureEdit_MXBusiness4 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl_Complete As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControl_ProjectName As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TextEdit_ProjectName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_CustomerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem_CustomerName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_ProjectName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem_ProjectName As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents WizardPage_DefaultConfig As DevExpress.XtraWizard.WizardPage
    Protected WithEvents LayoutControl_Networks As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents MXTreeView_Network As GalleNix.MXTreeView
    Protected WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_TreeView As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem_Caption As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents ImageList_Main As System.Windows.Forms.ImageList
    Friend WithEvents WizardPage_NoSerials As DevExpress.XtraWizard.WizardPage
    Protected WithEvents LayoutControl_NoSerial As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents MxTreeView_NoSerial As GalleNix.MXTreeView
    Protected WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_TreeViewNoSerial As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleButton_FixSerials As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem_FixSerial As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem_NoSerial As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents WizardPage_DatabaseErrors As DevExpress.XtraWizard.WizardPage
    Friend WithEvents GridControl_Main As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView_DatabaseErrors As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColTableNameTranslated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColError As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControl_DatabaseErrors As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControlGroup_DatabaseErrors As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_DatabaseErrors As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents WizardPage_NoMAC As DevExpress.XtraWizard.WizardPage
    Protected WithEvents LayoutControl_NoMAC As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LabelControl_NoMac As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton_FixNoMAC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MxTreeView_NoMAC As GalleNix.MXTreeView
    Protected WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
