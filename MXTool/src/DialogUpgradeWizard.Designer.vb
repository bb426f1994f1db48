Partial Class DialogUpgradeWizard
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogUpgradeWizard))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.WizardControlUpgrade = New DevExpress.XtraWizard.WizardControl()
        Me.WelcomeWizardPage_Upgrade = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.LayoutControl1_SelectedScales = New DevExpress.XtraLayout.LayoutControl()
        Me.TreeView_DetectedScales = New System.Windows.Forms.TreeView()
        Me.ImageList_Main = New System.Windows.Forms.ImageList()
        Me.GridControl_SelectedScales = New DevExpress.XtraGrid.GridControl()
        Me.GridView_SelectedScales = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1_Port = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1_Type = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1_Version = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1_IPAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup1_Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup1_DetectedScales = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1_DetectedScales = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1_SelectedScales = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1_SelectedScales = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage3_UpgradeProgress = New DevExpress.XtraWizard.WizardPage()
        Me.button_DebugLogNow = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl_Progress = New DevExpress.XtraGrid.GridControl()
        Me.GridView_Progress = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn3_NetworkID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3_Type = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3_VersionBeforeUpgrade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3_TargetVersion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3_Version = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3_IPAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3_Progress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemProgressBar_Progress = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.GridColumn3_Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemImageComboBox_Status = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.ImageCollection_Status = New DevExpress.Utils.ImageCollection()
        Me.GridColumn3_StatusInformation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CompletionWizardPage_Upgrade = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.SimpleButton_Save = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl_Status = New DevExpress.XtraGrid.GridControl()
        Me.GridView_Status = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn4_NetworkID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4_Type = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4_OriginalVersion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4_CurrentVersion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4_IP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4_Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemImageComboBox_Status2 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.GridColumn4_StatusInformation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit_Detail = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.WizardPage1_SelectFirmware = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl2_Firmware = New DevExpress.XtraLayout.LayoutControl()
        Me.CheckedListBoxControl_Firmware = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.ButtonEdit_Firmware = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit_Backup = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup2_Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2_Firmware = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2_Firmwares = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2_FirmwareList = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2_BackupAndRestore = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage2_Confirm = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl3_Confirm = New DevExpress.XtraLayout.LayoutControl()
        Me.CheckEdit_Backup2 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckedListBoxControl_Firmware2 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.GridControl_Confirm = New DevExpress.XtraGrid.GridControl()
        Me.GridView_Confirm = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2_NetworkID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2_ScaleType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2_Version = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2_IPAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup3_Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup3_SelectedScales = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3_SelectedScales = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3_SelectedFirmware = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3_Firmware = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3_BackupAndRestore = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SaveFileDialog_Results = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog_Results = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog_SaveProjects = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog_Firmware = New System.Windows.Forms.OpenFileDialog()
        Me.SimpleButton_Rescan = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.WizardControlUpgrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControlUpgrade.SuspendLayout()
        Me.WelcomeWizardPage_Upgrade.SuspendLayout()
        CType(Me.LayoutControl1_SelectedScales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1_SelectedScales.SuspendLayout()
        CType(Me.GridControl_SelectedScales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_SelectedScales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1_Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1_DetectedScales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1_DetectedScales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1_SelectedScales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1_SelectedScales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage3_UpgradeProgress.SuspendLayout()
        CType(Me.GridControl_Progress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_Progress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar_Progress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CompletionWizardPage_Upgrade.SuspendLayout()
        CType(Me.GridControl_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox_Status2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit_Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage1_SelectFirmware.SuspendLayout()
        CType(Me.LayoutControl2_Firmware, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2_Firmware.SuspendLayout()
        CType(Me.CheckedListBoxControl_Firmware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit_Firmware.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_Backup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2_Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2_Firmware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2_Firmwares, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2_FirmwareList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2_BackupAndRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage2_Confirm.SuspendLayout()
        CType(Me.LayoutControl3_Confirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl3_Confirm.SuspendLayout()
        CType(Me.CheckEdit_Backup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl_Firmware2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl_Confirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_Confirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3_Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3_SelectedScales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3_SelectedScales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3_SelectedFirmware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3_Firmware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3_BackupAndRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WizardControlUpgrade
        '
        Me.WizardControlUpgrade.Controls.Add(Me.WelcomeWizardPage_Upgrade)
        Me.WizardControlUpgrade.Controls.Add(Me.WizardPage3_UpgradeProgress)
        Me.WizardControlUpgrade.Controls.Add(Me.CompletionWizardPage_Upgrade)
        Me.WizardControlUpgrade.Controls.Add(Me.WizardPage1_SelectFirmware)
        Me.WizardControlUpgrade.Controls.Add(Me.WizardPage2_Confirm)
        Me.WizardControlUpgrade.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControlUpgrade.Location = New System.Drawing.Point(0, 0)
        Me.WizardControlUpgrade.Name = "WizardControlUpgrade"
        Me.WizardControlUpgrade.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WelcomeWizardPage_Upgrade, Me.WizardPage1_SelectFirmware, Me.WizardPage2_Confirm, Me.WizardPage3_UpgradeProgress, Me.CompletionWizardPage_Upgrade})
        Me.WizardControlUpgrade.Size = New System.Drawing.Size(875, 507)
        Me.WizardControlUpgrade.Text = "Scale Upgrade Wizard"
        Me.WizardControlUpgrade.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WelcomeWizardPage_Upgrade
        '
        Me.WelcomeWizardPage_Upgrade.AllowNext = False
        Me.WelcomeWizardPage_Upgrade.Controls.Add(Me.LayoutControl1_SelectedScales)
        Me.WelcomeWizardPage_Upgrade.IntroductionText = ""
        Me.WelcomeWizardPage_Upgrade.Name = "WelcomeWizardPage_Upgrade"
        Me.WelcomeWizardPage_Upgrade.Size = New System.Drawing.Size(815, 345)
        Me.WelcomeWizardPage_Upgrade.Text = "This wizard will guide you through the steps required to upgrade a scale(s)."
        '
        'LayoutControl1_SelectedScales
        '
        Me.LayoutControl1_SelectedScales.Controls.Add(Me.SimpleButton_Rescan)
        Me.LayoutControl1_SelectedScales.Controls.Add(Me.TreeView_DetectedScales)
        Me.LayoutControl1_SelectedScales.Controls.Add(Me.GridControl_SelectedScales)
        Me.LayoutControl1_SelectedScales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1_SelectedScales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1_SelectedScales.Name = "LayoutControl1_SelectedScales"
        Me.LayoutControl1_SelectedScales.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(902, 240, 250, 350)
        Me.LayoutControl1_SelectedScales.Root = Me.LayoutControlGroup1_Root
        Me.LayoutControl1_SelectedScales.Size = New System.Drawing.Size(815, 345)
        Me.LayoutControl1_SelectedScales.TabIndex = 7
        Me.LayoutControl1_SelectedScales.Text = "LayoutControl1"
        '
        'TreeView_DetectedScales
        '
        Me.TreeView_DetectedScales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeView_DetectedScales.HideSelection = False
        Me.TreeView_DetectedScales.ImageIndex = 0
        Me.TreeView_DetectedScales.ImageList = Me.ImageList_Main
        Me.TreeView_DetectedScales.ItemHeight = 18
        Me.TreeView_DetectedScales.Location = New System.Drawing.Point(14, 32)
        Me.TreeView_DetectedScales.Name = "TreeView_DetectedScales"
        Me.TreeView_DetectedScales.SelectedImageIndex = 0
        Me.TreeView_DetectedScales.ShowNodeToolTips = True
        Me.TreeView_DetectedScales.Size = New System.Drawing.Size(379, 273)
        Me.TreeView_DetectedScales.TabIndex = 6
        '
        'ImageList_Main
        '
        Me.ImageList_Main.ImageStream = CType(resources.GetObject("ImageList_Main.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Main.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Main.Images.SetKeyName(0, "Cube.png")
        Me.ImageList_Main.Images.SetKeyName(1, "Target.png")
        Me.ImageList_Main.Images.SetKeyName(2, "Rss1.png")
        Me.ImageList_Main.Images.SetKeyName(3, "Target_Green.png")
        Me.ImageList_Main.Images.SetKeyName(4, "Target_Orange.png")
        Me.ImageList_Main.Images.SetKeyName(5, "Target_Red.png")
        Me.ImageList_Main.Images.SetKeyName(6, "BlueSpinner.gif")
        Me.ImageList_Main.Images.SetKeyName(7, "Info.png")
        '
        'GridControl_SelectedScales
        '
        Me.GridControl_SelectedScales.AllowDrop = True
        Me.GridControl_SelectedScales.Location = New System.Drawing.Point(421, 32)
        Me.GridControl_SelectedScales.MainView = Me.GridView_SelectedScales
        Me.GridControl_SelectedScales.Name = "GridControl_SelectedScales"
        Me.GridControl_SelectedScales.ShowOnlyPredefinedDetails = True
        Me.GridControl_SelectedScales.Size = New System.Drawing.Size(380, 299)
        Me.GridControl_SelectedScales.TabIndex = 5
        Me.GridControl_SelectedScales.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_SelectedScales})
        '
        'GridView_SelectedScales
        '
        Me.GridView_SelectedScales.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.GridView_SelectedScales.Appearance.Empty.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.EvenRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.EvenRow.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView_SelectedScales.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView_SelectedScales.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView_SelectedScales.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView_SelectedScales.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView_SelectedScales.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.GroupRow.Options.UseFont = True
        Me.GridView_SelectedScales.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.HorzLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.HorzLine.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.OddRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.OddRow.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.Preview.Font = New System.Drawing.Font("Verdana", 7.5!)
        Me.GridView_SelectedScales.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.Preview.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.Preview.Options.UseFont = True
        Me.GridView_SelectedScales.Appearance.Preview.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.Row.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.Row.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White
        Me.GridView_SelectedScales.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_SelectedScales.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView_SelectedScales.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.GridView_SelectedScales.Appearance.TopNewRow.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.VertLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_SelectedScales.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView_SelectedScales.Appearance.VertLine.Options.UseBorderColor = True
        Me.GridView_SelectedScales.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1_Port, Me.GridColumn1_Type, Me.GridColumn1_Version, Me.GridColumn1_IPAddress})
        Me.GridView_SelectedScales.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView_SelectedScales.GridControl = Me.GridControl_SelectedScales
        Me.GridView_SelectedScales.GroupCount = 1
        Me.GridView_SelectedScales.Name = "GridView_SelectedScales"
        Me.GridView_SelectedScales.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView_SelectedScales.OptionsBehavior.Editable = False
        Me.GridView_SelectedScales.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_SelectedScales.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView_SelectedScales.OptionsView.EnableAppearanceOddRow = True
        Me.GridView_SelectedScales.OptionsView.ShowGroupPanel = False
        Me.GridView_SelectedScales.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn1_Port, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn1_IPAddress, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn1_Port
        '
        Me.GridColumn1_Port.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1_Port.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1_Port.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1_Port.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1_Port.Caption = "Network ID"
        Me.GridColumn1_Port.FieldName = "NetworkID"
        Me.GridColumn1_Port.Name = "GridColumn1_Port"
        Me.GridColumn1_Port.OptionsColumn.AllowEdit = False
        Me.GridColumn1_Port.OptionsColumn.AllowFocus = False
        Me.GridColumn1_Port.Visible = True
        Me.GridColumn1_Port.VisibleIndex = 0
        '
        'GridColumn1_Type
        '
        Me.GridColumn1_Type.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1_Type.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1_Type.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1_Type.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1_Type.Caption = "Scale Type"
        Me.GridColumn1_Type.FieldName = "Type"
        Me.GridColumn1_Type.Name = "GridColumn1_Type"
        Me.GridColumn1_Type.OptionsColumn.AllowEdit = False
        Me.GridColumn1_Type.OptionsColumn.AllowFocus = False
        Me.GridColumn1_Type.Visible = True
        Me.GridColumn1_Type.VisibleIndex = 0
        '
        'GridColumn1_Version
        '
        Me.GridColumn1_Version.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1_Version.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1_Version.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1_Version.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1_Version.Caption = "Version"
        Me.GridColumn1_Version.FieldName = "Version"
        Me.GridColumn1_Version.Name = "GridColumn1_Version"
        Me.GridColumn1_Version.OptionsColumn.AllowEdit = False
        Me.GridColumn1_Version.OptionsColumn.AllowFocus = False
        Me.GridColumn1_Version.Visible = True
        Me.GridColumn1_Version.VisibleIndex = 1
        '
        'GridColumn1_IPAddress
        '
        Me.GridColumn1_IPAddress.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1_IPAddress.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1_IPAddress.Caption = "IP Address"
        Me.GridColumn1_IPAddress.FieldName = "Address"
        Me.GridColumn1_IPAddress.Name = "GridColumn1_IPAddress"
        Me.GridColumn1_IPAddress.OptionsColumn.AllowEdit = False
        Me.GridColumn1_IPAddress.OptionsColumn.AllowFocus = False
        Me.GridColumn1_IPAddress.Visible = True
        Me.GridColumn1_IPAddress.VisibleIndex = 2
        '
        'LayoutControlGroup1_Root
        '
        Me.LayoutControlGroup1_Root.CustomizationFormText = "LayoutControlGroup1_Root"
        Me.LayoutControlGroup1_Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1_Root.GroupBordersVisible = False
        Me.LayoutControlGroup1_Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup1_DetectedScales, Me.LayoutControlGroup1_SelectedScales})
        Me.LayoutControlGroup1_Root.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1_Root.Name = "Root"
        Me.LayoutControlGroup1_Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1_Root.Size = New System.Drawing.Size(815, 345)
        Me.LayoutControlGroup1_Root.Text = "Detected Scales"
        Me.LayoutControlGroup1_Root.TextVisible = False
        '
        'LayoutControlGroup1_DetectedScales
        '
        Me.LayoutControlGroup1_DetectedScales.CustomizationFormText = "Detected Scales"
        Me.LayoutControlGroup1_DetectedScales.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1_DetectedScales, Me.LayoutControlItem1, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1_DetectedScales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1_DetectedScales.Name = "LayoutControlGroup1_DetectedScales"
        Me.LayoutControlGroup1_DetectedScales.Size = New System.Drawing.Size(407, 345)
        Me.LayoutControlGroup1_DetectedScales.Text = "Detected Scales"
        '
        'LayoutControlItem1_DetectedScales
        '
        Me.LayoutControlItem1_DetectedScales.Control = Me.TreeView_DetectedScales
        Me.LayoutControlItem1_DetectedScales.CustomizationFormText = "Detected Scales"
        Me.LayoutControlItem1_DetectedScales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1_DetectedScales.Name = "LayoutControlItem1_DetectedScales"
        Me.LayoutControlItem1_DetectedScales.Size = New System.Drawing.Size(383, 277)
        Me.LayoutControlItem1_DetectedScales.Text = "Detected Scales"
        Me.LayoutControlItem1_DetectedScales.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1_DetectedScales.TextVisible = False
        '
        'LayoutControlGroup1_SelectedScales
        '
        Me.LayoutControlGroup1_SelectedScales.CustomizationFormText = "Selected Scales"
        Me.LayoutControlGroup1_SelectedScales.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1_SelectedScales})
        Me.LayoutControlGroup1_SelectedScales.Location = New System.Drawing.Point(407, 0)
        Me.LayoutControlGroup1_SelectedScales.Name = "LayoutControlGroup1_SelectedScales"
        Me.LayoutControlGroup1_SelectedScales.Size = New System.Drawing.Size(408, 345)
        Me.LayoutControlGroup1_SelectedScales.Text = "Selected Scales"
        '
        'LayoutControlItem1_SelectedScales
        '
        Me.LayoutControlItem1_SelectedScales.Control = Me.GridControl_SelectedScales
        Me.LayoutControlItem1_SelectedScales.CustomizationFormText = "Selected Scales"
        Me.LayoutControlItem1_SelectedScales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1_SelectedScales.Name = "LayoutControlItem1_SelectedScales"
        Me.LayoutControlItem1_SelectedScales.Size = New System.Drawing.Size(384, 303)
        Me.LayoutControlItem1_SelectedScales.Text = "Selected Scales"
        Me.LayoutControlItem1_SelectedScales.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1_SelectedScales.TextVisible = False
        '
        'WizardPage3_UpgradeProgress
        '
        Me.WizardPage3_UpgradeProgress.AllowBack = False
        Me.WizardPage3_UpgradeProgress.Controls.Add(Me.button_DebugLogNow)
        Me.WizardPage3_UpgradeProgress.Controls.Add(Me.SimpleButton_cancel)
        Me.WizardPage3_UpgradeProgress.Controls.Add(Me.GridControl_Progress)
        Me.WizardPage3_UpgradeProgress.DescriptionText = ""
        Me.WizardPage3_UpgradeProgress.Name = "WizardPage3_UpgradeProgress"
        Me.WizardPage3_UpgradeProgress.Size = New System.Drawing.Size(815, 345)
        Me.WizardPage3_UpgradeProgress.Text = "Please wait while the scale(s) are upgraded"
        '
        'button_DebugLogNow
        '
        Me.button_DebugLogNow.Location = New System.Drawing.Point(656, 322)
        Me.button_DebugLogNow.Name = "button_DebugLogNow"
        Me.button_DebugLogNow.Size = New System.Drawing.Size(75, 23)
        Me.button_DebugLogNow.TabIndex = 7
        Me.button_DebugLogNow.Text = "eh ?"
        Me.button_DebugLogNow.Visible = False
        '
        'SimpleButton_cancel
        '
        Me.SimpleButton_cancel.Location = New System.Drawing.Point(737, 322)
        Me.SimpleButton_cancel.Name = "SimpleButton_cancel"
        Me.SimpleButton_cancel.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_cancel.TabIndex = 6
        Me.SimpleButton_cancel.Text = "Cancel"
        '
        'GridControl_Progress
        '
        Me.GridControl_Progress.AllowDrop = True
        Me.GridControl_Progress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl_Progress.Location = New System.Drawing.Point(0, 0)
        Me.GridControl_Progress.MainView = Me.GridView_Progress
        Me.GridControl_Progress.Name = "GridControl_Progress"
        Me.GridControl_Progress.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemProgressBar_Progress, Me.RepositoryItemImageComboBox_Status})
        Me.GridControl_Progress.ShowOnlyPredefinedDetails = True
        Me.GridControl_Progress.Size = New System.Drawing.Size(815, 316)
        Me.GridControl_Progress.TabIndex = 5
        Me.GridControl_Progress.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_Progress})
        '
        'GridView_Progress
        '
        Me.GridView_Progress.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Progress.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Progress.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Progress.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Progress.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Progress.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.GridView_Progress.Appearance.Empty.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GridView_Progress.Appearance.EvenRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GridView_Progress.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.EvenRow.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Progress.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Progress.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Progress.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView_Progress.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_Progress.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView_Progress.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridView_Progress.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView_Progress.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Progress.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Progress.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridView_Progress.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridView_Progress.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Progress.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Progress.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Progress.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView_Progress.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Progress.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Progress.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView_Progress.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.GroupRow.Options.UseFont = True
        Me.GridView_Progress.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Progress.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Progress.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView_Progress.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.GridView_Progress.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.GridView_Progress.Appearance.HorzLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_Progress.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.HorzLine.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Progress.Appearance.OddRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Progress.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.OddRow.Options.UseBorderColor = True
        Me.GridView_Progress.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Progress.Appearance.Preview.Font = New System.Drawing.Font("Verdana", 7.5!)
        Me.GridView_Progress.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.GridView_Progress.Appearance.Preview.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.Preview.Options.UseFont = True
        Me.GridView_Progress.Appearance.Preview.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Progress.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.Row.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.Row.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Progress.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White
        Me.GridView_Progress.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.GridView_Progress.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Progress.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView_Progress.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.GridView_Progress.Appearance.TopNewRow.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.GridView_Progress.Appearance.VertLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_Progress.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView_Progress.Appearance.VertLine.Options.UseBorderColor = True
        Me.GridView_Progress.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3_NetworkID, Me.GridColumn3_Type, Me.GridColumn3_VersionBeforeUpgrade, Me.GridColumn3_TargetVersion, Me.GridColumn3_Version, Me.GridColumn3_IPAddress, Me.GridColumn3_Progress, Me.GridColumn3_Status, Me.GridColumn3_StatusInformation})
        Me.GridView_Progress.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView_Progress.GridControl = Me.GridControl_Progress
        Me.GridView_Progress.GroupCount = 1
        Me.GridView_Progress.Name = "GridView_Progress"
        Me.GridView_Progress.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView_Progress.OptionsBehavior.Editable = False
        Me.GridView_Progress.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_Progress.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.GridView_Progress.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView_Progress.OptionsView.EnableAppearanceOddRow = True
        Me.GridView_Progress.OptionsView.ShowGroupPanel = False
        Me.GridView_Progress.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn3_NetworkID, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn3_NetworkID
        '
        Me.GridColumn3_NetworkID.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3_NetworkID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_NetworkID.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3_NetworkID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_NetworkID.Caption = "Network ID"
        Me.GridColumn3_NetworkID.FieldName = "NetworkID"
        Me.GridColumn3_NetworkID.Name = "GridColumn3_NetworkID"
        Me.GridColumn3_NetworkID.OptionsColumn.AllowEdit = False
        Me.GridColumn3_NetworkID.OptionsColumn.AllowFocus = False
        Me.GridColumn3_NetworkID.Visible = True
        Me.GridColumn3_NetworkID.VisibleIndex = 0
        '
        'GridColumn3_Type
        '
        Me.GridColumn3_Type.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3_Type.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_Type.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3_Type.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_Type.Caption = "Scale Type"
        Me.GridColumn3_Type.FieldName = "Type"
        Me.GridColumn3_Type.MaxWidth = 80
        Me.GridColumn3_Type.MinWidth = 80
        Me.GridColumn3_Type.Name = "GridColumn3_Type"
        Me.GridColumn3_Type.OptionsColumn.AllowEdit = False
        Me.GridColumn3_Type.OptionsColumn.AllowFocus = False
        Me.GridColumn3_Type.Visible = True
        Me.GridColumn3_Type.VisibleIndex = 0
        Me.GridColumn3_Type.Width = 101
        '
        'GridColumn3_VersionBeforeUpgrade
        '
        Me.GridColumn3_VersionBeforeUpgrade.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3_VersionBeforeUpgrade.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_VersionBeforeUpgrade.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3_VersionBeforeUpgrade.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_VersionBeforeUpgrade.Caption = "original:updateFirmwareWizard"
        Me.GridColumn3_VersionBeforeUpgrade.FieldName = "Version"
        Me.GridColumn3_VersionBeforeUpgrade.MaxWidth = 70
        Me.GridColumn3_VersionBeforeUpgrade.MinWidth = 70
        Me.GridColumn3_VersionBeforeUpgrade.Name = "GridColumn3_VersionBeforeUpgrade"
        Me.GridColumn3_VersionBeforeUpgrade.OptionsColumn.AllowEdit = False
        Me.GridColumn3_VersionBeforeUpgrade.OptionsColumn.AllowFocus = False
        Me.GridColumn3_VersionBeforeUpgrade.Visible = True
        Me.GridColumn3_VersionBeforeUpgrade.VisibleIndex = 1
        Me.GridColumn3_VersionBeforeUpgrade.Width = 70
        '
        'GridColumn3_TargetVersion
        '
        Me.GridColumn3_TargetVersion.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3_TargetVersion.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_TargetVersion.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3_TargetVersion.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_TargetVersion.Caption = "Target"
        Me.GridColumn3_TargetVersion.FieldName = "TargetVersion"
        Me.GridColumn3_TargetVersion.MaxWidth = 70
        Me.GridColumn3_TargetVersion.MinWidth = 70
        Me.GridColumn3_TargetVersion.Name = "GridColumn3_TargetVersion"
        Me.GridColumn3_TargetVersion.Visible = True
        Me.GridColumn3_TargetVersion.VisibleIndex = 3
        Me.GridColumn3_TargetVersion.Width = 70
        '
        'GridColumn3_Version
        '
        Me.GridColumn3_Version.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3_Version.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_Version.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3_Version.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_Version.Caption = "New"
        Me.GridColumn3_Version.FieldName = "NewVersion"
        Me.GridColumn3_Version.MaxWidth = 70
        Me.GridColumn3_Version.MinWidth = 70
        Me.GridColumn3_Version.Name = "GridColumn3_Version"
        Me.GridColumn3_Version.Visible = True
        Me.GridColumn3_Version.VisibleIndex = 2
        Me.GridColumn3_Version.Width = 70
        '
        'GridColumn3_IPAddress
        '
        Me.GridColumn3_IPAddress.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3_IPAddress.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_IPAddress.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3_IPAddress.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_IPAddress.Caption = "IP Address"
        Me.GridColumn3_IPAddress.FieldName = "Address"
        Me.GridColumn3_IPAddress.MaxWidth = 100
        Me.GridColumn3_IPAddress.MinWidth = 100
        Me.GridColumn3_IPAddress.Name = "GridColumn3_IPAddress"
        Me.GridColumn3_IPAddress.OptionsColumn.AllowEdit = False
        Me.GridColumn3_IPAddress.OptionsColumn.AllowFocus = False
        Me.GridColumn3_IPAddress.Visible = True
        Me.GridColumn3_IPAddress.VisibleIndex = 4
        Me.GridColumn3_IPAddress.Width = 100
        '
        'GridColumn3_Progress
        '
        Me.GridColumn3_Progress.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3_Progress.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_Progress.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3_Progress.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_Progress.Caption = "Progress"
        Me.GridColumn3_Progress.ColumnEdit = Me.RepositoryItemProgressBar_Progress
        Me.GridColumn3_Progress.FieldName = "Progress"
        Me.GridColumn3_Progress.MinWidth = 130
        Me.GridColumn3_Progress.Name = "GridColumn3_Progress"
        Me.GridColumn3_Progress.Visible = True
        Me.GridColumn3_Progress.VisibleIndex = 5
        Me.GridColumn3_Progress.Width = 165
        '
        'RepositoryItemProgressBar_Progress
        '
        Me.RepositoryItemProgressBar_Progress.Name = "RepositoryItemProgressBar_Progress"
        Me.RepositoryItemProgressBar_Progress.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.RepositoryItemProgressBar_Progress.Step = 1
        '
        'GridColumn3_Status
        '
        Me.GridColumn3_Status.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3_Status.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_Status.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3_Status.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_Status.Caption = "Status"
        Me.GridColumn3_Status.ColumnEdit = Me.RepositoryItemImageComboBox_Status
        Me.GridColumn3_Status.FieldName = "Status"
        Me.GridColumn3_Status.MaxWidth = 40
        Me.GridColumn3_Status.MinWidth = 40
        Me.GridColumn3_Status.Name = "GridColumn3_Status"
        Me.GridColumn3_Status.Visible = True
        Me.GridColumn3_Status.VisibleIndex = 6
        Me.GridColumn3_Status.Width = 40
        '
        'RepositoryItemImageComboBox_Status
        '
        Me.RepositoryItemImageComboBox_Status.AutoHeight = False
        Me.RepositoryItemImageComboBox_Status.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox_Status.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemImageComboBox_Status.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.RepositoryItemImageComboBox_Status.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Processing", CType(0, Object), 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Processing", CType(1, Object), 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Complete", CType(2, Object), 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Failed", CType(3, Object), 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cancelled", CType(4, Object), 4)})
        Me.RepositoryItemImageComboBox_Status.Name = "RepositoryItemImageComboBox_Status"
        Me.RepositoryItemImageComboBox_Status.SmallImages = Me.ImageCollection_Status
        '
        'ImageCollection_Status
        '
        Me.ImageCollection_Status.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection_Status.ImageStream = CType(resources.GetObject("ImageCollection_Status.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection_Status.Images.SetKeyName(0, "WhiteButton_24x24.png")
        Me.ImageCollection_Status.Images.SetKeyName(1, "WhiteButton2_24x24.png")
        Me.ImageCollection_Status.Images.SetKeyName(2, "Tick_24x24.png")
        Me.ImageCollection_Status.Images.SetKeyName(3, "Cross_24x24.png")
        Me.ImageCollection_Status.Images.SetKeyName(4, "Cross_Disabled_24x24.png")
        '
        'GridColumn3_StatusInformation
        '
        Me.GridColumn3_StatusInformation.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3_StatusInformation.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_StatusInformation.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3_StatusInformation.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3_StatusInformation.Caption = "Detail"
        Me.GridColumn3_StatusInformation.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3_StatusInformation.FieldName = "ProgressText"
        Me.GridColumn3_StatusInformation.Name = "GridColumn3_StatusInformation"
        Me.GridColumn3_StatusInformation.Visible = True
        Me.GridColumn3_StatusInformation.VisibleIndex = 7
        Me.GridColumn3_StatusInformation.Width = 186
        '
        'CompletionWizardPage_Upgrade
        '
        Me.CompletionWizardPage_Upgrade.AllowBack = False
        Me.CompletionWizardPage_Upgrade.Controls.Add(Me.SimpleButton_Save)
        Me.CompletionWizardPage_Upgrade.Controls.Add(Me.GridControl_Status)
        Me.CompletionWizardPage_Upgrade.Name = "CompletionWizardPage_Upgrade"
        Me.CompletionWizardPage_Upgrade.Size = New System.Drawing.Size(815, 345)
        Me.CompletionWizardPage_Upgrade.Text = "Upgrade Process Complete"
        '
        'SimpleButton_Save
        '
        Me.SimpleButton_Save.Location = New System.Drawing.Point(737, 319)
        Me.SimpleButton_Save.Name = "SimpleButton_Save"
        Me.SimpleButton_Save.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Save.TabIndex = 7
        Me.SimpleButton_Save.Text = "Save"
        '
        'GridControl_Status
        '
        Me.GridControl_Status.AllowDrop = True
        Me.GridControl_Status.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl_Status.Location = New System.Drawing.Point(0, 0)
        Me.GridControl_Status.MainView = Me.GridView_Status
        Me.GridControl_Status.Name = "GridControl_Status"
        Me.GridControl_Status.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemImageComboBox_Status2, Me.RepositoryItemButtonEdit_Detail})
        Me.GridControl_Status.ShowOnlyPredefinedDetails = True
        Me.GridControl_Status.Size = New System.Drawing.Size(815, 313)
        Me.GridControl_Status.TabIndex = 6
        Me.GridControl_Status.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_Status})
        '
        'GridView_Status
        '
        Me.GridView_Status.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Status.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Status.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView_Status.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView_Status.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Status.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Status.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView_Status.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView_Status.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Status.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.GridView_Status.Appearance.Empty.Options.UseBackColor = True
        Me.GridView_Status.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GridView_Status.Appearance.EvenRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GridView_Status.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView_Status.Appearance.EvenRow.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView_Status.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Status.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Status.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView_Status.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView_Status.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Status.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView_Status.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView_Status.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView_Status.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_Status.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView_Status.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView_Status.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView_Status.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView_Status.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridView_Status.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView_Status.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView_Status.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView_Status.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Status.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Status.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView_Status.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView_Status.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridView_Status.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridView_Status.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView_Status.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Status.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Status.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView_Status.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView_Status.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Status.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView_Status.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView_Status.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView_Status.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Status.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Status.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView_Status.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView_Status.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.GroupRow.Options.UseFont = True
        Me.GridView_Status.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView_Status.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Status.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Status.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView_Status.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView_Status.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView_Status.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.GridView_Status.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView_Status.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView_Status.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.GridView_Status.Appearance.HorzLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_Status.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView_Status.Appearance.HorzLine.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Status.Appearance.OddRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Status.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView_Status.Appearance.OddRow.Options.UseBorderColor = True
        Me.GridView_Status.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView_Status.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Status.Appearance.Preview.Font = New System.Drawing.Font("Verdana", 7.5!)
        Me.GridView_Status.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.GridView_Status.Appearance.Preview.Options.UseBackColor = True
        Me.GridView_Status.Appearance.Preview.Options.UseFont = True
        Me.GridView_Status.Appearance.Preview.Options.UseForeColor = True
        Me.GridView_Status.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Status.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.Row.Options.UseBackColor = True
        Me.GridView_Status.Appearance.Row.Options.UseForeColor = True
        Me.GridView_Status.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Status.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White
        Me.GridView_Status.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView_Status.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.GridView_Status.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Status.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView_Status.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView_Status.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.GridView_Status.Appearance.TopNewRow.Options.UseBackColor = True
        Me.GridView_Status.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.GridView_Status.Appearance.VertLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_Status.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView_Status.Appearance.VertLine.Options.UseBorderColor = True
        Me.GridView_Status.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn4_NetworkID, Me.GridColumn4_Type, Me.GridColumn4_OriginalVersion, Me.GridColumn4_CurrentVersion, Me.GridColumn4_IP, Me.GridColumn4_Status, Me.GridColumn4_StatusInformation})
        Me.GridView_Status.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView_Status.GridControl = Me.GridControl_Status
        Me.GridView_Status.GroupCount = 1
        Me.GridView_Status.Name = "GridView_Status"
        Me.GridView_Status.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView_Status.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_Status.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView_Status.OptionsView.EnableAppearanceOddRow = True
        Me.GridView_Status.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.GridView_Status.OptionsView.ShowGroupPanel = False
        Me.GridView_Status.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn4_NetworkID, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn4_NetworkID
        '
        Me.GridColumn4_NetworkID.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4_NetworkID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_NetworkID.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4_NetworkID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_NetworkID.Caption = "Network ID"
        Me.GridColumn4_NetworkID.FieldName = "NetworkID"
        Me.GridColumn4_NetworkID.Name = "GridColumn4_NetworkID"
        Me.GridColumn4_NetworkID.OptionsColumn.AllowEdit = False
        Me.GridColumn4_NetworkID.OptionsColumn.AllowFocus = False
        Me.GridColumn4_NetworkID.Visible = True
        Me.GridColumn4_NetworkID.VisibleIndex = 0
        '
        'GridColumn4_Type
        '
        Me.GridColumn4_Type.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4_Type.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_Type.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4_Type.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_Type.Caption = "Scale Type"
        Me.GridColumn4_Type.FieldName = "Type"
        Me.GridColumn4_Type.MaxWidth = 100
        Me.GridColumn4_Type.MinWidth = 100
        Me.GridColumn4_Type.Name = "GridColumn4_Type"
        Me.GridColumn4_Type.OptionsColumn.AllowEdit = False
        Me.GridColumn4_Type.OptionsColumn.AllowFocus = False
        Me.GridColumn4_Type.Visible = True
        Me.GridColumn4_Type.VisibleIndex = 0
        Me.GridColumn4_Type.Width = 121
        '
        'GridColumn4_OriginalVersion
        '
        Me.GridColumn4_OriginalVersion.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4_OriginalVersion.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_OriginalVersion.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4_OriginalVersion.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_OriginalVersion.Caption = "Original Version"
        Me.GridColumn4_OriginalVersion.FieldName = "Version"
        Me.GridColumn4_OriginalVersion.MaxWidth = 100
        Me.GridColumn4_OriginalVersion.MinWidth = 100
        Me.GridColumn4_OriginalVersion.Name = "GridColumn4_OriginalVersion"
        Me.GridColumn4_OriginalVersion.OptionsColumn.AllowEdit = False
        Me.GridColumn4_OriginalVersion.OptionsColumn.AllowFocus = False
        Me.GridColumn4_OriginalVersion.Visible = True
        Me.GridColumn4_OriginalVersion.VisibleIndex = 1
        Me.GridColumn4_OriginalVersion.Width = 100
        '
        'GridColumn4_CurrentVersion
        '
        Me.GridColumn4_CurrentVersion.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4_CurrentVersion.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_CurrentVersion.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4_CurrentVersion.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_CurrentVersion.Caption = "New Version"
        Me.GridColumn4_CurrentVersion.FieldName = "NewVersion"
        Me.GridColumn4_CurrentVersion.MaxWidth = 100
        Me.GridColumn4_CurrentVersion.MinWidth = 100
        Me.GridColumn4_CurrentVersion.Name = "GridColumn4_CurrentVersion"
        Me.GridColumn4_CurrentVersion.OptionsColumn.AllowEdit = False
        Me.GridColumn4_CurrentVersion.OptionsColumn.AllowFocus = False
        Me.GridColumn4_CurrentVersion.Visible = True
        Me.GridColumn4_CurrentVersion.VisibleIndex = 2
        Me.GridColumn4_CurrentVersion.Width = 100
        '
        'GridColumn4_IP
        '
        Me.GridColumn4_IP.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4_IP.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_IP.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4_IP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_IP.Caption = "IP Address"
        Me.GridColumn4_IP.FieldName = "Address"
        Me.GridColumn4_IP.MaxWidth = 100
        Me.GridColumn4_IP.MinWidth = 100
        Me.GridColumn4_IP.Name = "GridColumn4_IP"
        Me.GridColumn4_IP.OptionsColumn.AllowEdit = False
        Me.GridColumn4_IP.OptionsColumn.AllowFocus = False
        Me.GridColumn4_IP.Visible = True
        Me.GridColumn4_IP.VisibleIndex = 3
        Me.GridColumn4_IP.Width = 100
        '
        'GridColumn4_Status
        '
        Me.GridColumn4_Status.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4_Status.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_Status.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4_Status.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_Status.Caption = "Status"
        Me.GridColumn4_Status.ColumnEdit = Me.RepositoryItemImageComboBox_Status2
        Me.GridColumn4_Status.FieldName = "Status"
        Me.GridColumn4_Status.MaxWidth = 70
        Me.GridColumn4_Status.MinWidth = 70
        Me.GridColumn4_Status.Name = "GridColumn4_Status"
        Me.GridColumn4_Status.OptionsColumn.AllowEdit = False
        Me.GridColumn4_Status.OptionsColumn.AllowFocus = False
        Me.GridColumn4_Status.Visible = True
        Me.GridColumn4_Status.VisibleIndex = 4
        Me.GridColumn4_Status.Width = 70
        '
        'RepositoryItemImageComboBox_Status2
        '
        Me.RepositoryItemImageComboBox_Status2.AutoHeight = False
        Me.RepositoryItemImageComboBox_Status2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox_Status2.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemImageComboBox_Status2.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Processing", CType(0, Object), 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Processing", CType(1, Object), 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Complete", CType(2, Object), 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Failed", CType(3, Object), 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cancelled", CType(4, Object), 4)})
        Me.RepositoryItemImageComboBox_Status2.Name = "RepositoryItemImageComboBox_Status2"
        Me.RepositoryItemImageComboBox_Status2.SmallImages = Me.ImageCollection_Status
        '
        'GridColumn4_StatusInformation
        '
        Me.GridColumn4_StatusInformation.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4_StatusInformation.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn4_StatusInformation.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4_StatusInformation.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4_StatusInformation.Caption = "Detail"
        Me.GridColumn4_StatusInformation.ColumnEdit = Me.RepositoryItemButtonEdit_Detail
        Me.GridColumn4_StatusInformation.FieldName = "ProgressText"
        Me.GridColumn4_StatusInformation.Name = "GridColumn4_StatusInformation"
        Me.GridColumn4_StatusInformation.Visible = True
        Me.GridColumn4_StatusInformation.VisibleIndex = 5
        Me.GridColumn4_StatusInformation.Width = 306
        '
        'RepositoryItemButtonEdit_Detail
        '
        Me.RepositoryItemButtonEdit_Detail.AutoHeight = False
        Me.RepositoryItemButtonEdit_Detail.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "View Detail", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.RepositoryItemButtonEdit_Detail.Name = "RepositoryItemButtonEdit_Detail"
        Me.RepositoryItemButtonEdit_Detail.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'WizardPage1_SelectFirmware
        '
        Me.WizardPage1_SelectFirmware.AllowNext = False
        Me.WizardPage1_SelectFirmware.Controls.Add(Me.LayoutControl2_Firmware)
        Me.WizardPage1_SelectFirmware.DescriptionText = ""
        Me.WizardPage1_SelectFirmware.Name = "WizardPage1_SelectFirmware"
        Me.WizardPage1_SelectFirmware.Size = New System.Drawing.Size(815, 345)
        Me.WizardPage1_SelectFirmware.Text = "Select the firmware"
        '
        'LayoutControl2_Firmware
        '
        Me.LayoutControl2_Firmware.Controls.Add(Me.CheckedListBoxControl_Firmware)
        Me.LayoutControl2_Firmware.Controls.Add(Me.ButtonEdit_Firmware)
        Me.LayoutControl2_Firmware.Controls.Add(Me.CheckEdit_Backup)
        Me.LayoutControl2_Firmware.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2_Firmware.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl2_Firmware.Name = "LayoutControl2_Firmware"
        Me.LayoutControl2_Firmware.Root = Me.LayoutControlGroup2_Root
        Me.LayoutControl2_Firmware.Size = New System.Drawing.Size(815, 345)
        Me.LayoutControl2_Firmware.TabIndex = 4
        Me.LayoutControl2_Firmware.Text = "LayoutControl1"
        '
        'CheckedListBoxControl_Firmware
        '
        Me.CheckedListBoxControl_Firmware.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBoxControl_Firmware.Appearance.Options.UseFont = True
        Me.CheckedListBoxControl_Firmware.CheckOnClick = True
        Me.CheckedListBoxControl_Firmware.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.CheckedListBoxControl_Firmware.HotTrackItems = True
        Me.CheckedListBoxControl_Firmware.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnHotTrackEx
        Me.CheckedListBoxControl_Firmware.Location = New System.Drawing.Point(14, 56)
        Me.CheckedListBoxControl_Firmware.Name = "CheckedListBoxControl_Firmware"
        Me.CheckedListBoxControl_Firmware.Size = New System.Drawing.Size(787, 243)
        Me.CheckedListBoxControl_Firmware.StyleController = Me.LayoutControl2_Firmware
        Me.CheckedListBoxControl_Firmware.TabIndex = 4
        '
        'ButtonEdit_Firmware
        '
        Me.ButtonEdit_Firmware.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEdit_Firmware.EditValue = ""
        Me.ButtonEdit_Firmware.Location = New System.Drawing.Point(101, 2)
        Me.ButtonEdit_Firmware.Name = "ButtonEdit_Firmware"
        Me.ButtonEdit_Firmware.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit_Firmware.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ButtonEdit_Firmware.Size = New System.Drawing.Size(712, 20)
        Me.ButtonEdit_Firmware.StyleController = Me.LayoutControl2_Firmware
        Me.ButtonEdit_Firmware.TabIndex = 2
        '
        'CheckEdit_Backup
        '
        Me.CheckEdit_Backup.EditValue = True
        Me.CheckEdit_Backup.Location = New System.Drawing.Point(113, 303)
        Me.CheckEdit_Backup.Name = "CheckEdit_Backup"
        Me.CheckEdit_Backup.Properties.Caption = ""
        Me.CheckEdit_Backup.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_Backup.Properties.PictureChecked = My.Resources.Resources.Tick_24x24
        Me.CheckEdit_Backup.Properties.PictureUnchecked = My.Resources.Resources.Cross_24x24
        Me.CheckEdit_Backup.Size = New System.Drawing.Size(688, 28)
        Me.CheckEdit_Backup.StyleController = Me.LayoutControl2_Firmware
        Me.CheckEdit_Backup.TabIndex = 3
        '
        'LayoutControlGroup2_Root
        '
        Me.LayoutControlGroup2_Root.CustomizationFormText = "LayoutControlGroup2_Root"
        Me.LayoutControlGroup2_Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2_Root.GroupBordersVisible = False
        Me.LayoutControlGroup2_Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2_Firmware, Me.LayoutControlGroup2_Firmwares})
        Me.LayoutControlGroup2_Root.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2_Root.Name = "LayoutControlGroup2_Root"
        Me.LayoutControlGroup2_Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2_Root.Size = New System.Drawing.Size(815, 345)
        Me.LayoutControlGroup2_Root.Text = "Selected Firmware"
        Me.LayoutControlGroup2_Root.TextVisible = False
        '
        'LayoutControlItem2_Firmware
        '
        Me.LayoutControlItem2_Firmware.Control = Me.ButtonEdit_Firmware
        Me.LayoutControlItem2_Firmware.CustomizationFormText = "Select Firmware Location"
        Me.LayoutControlItem2_Firmware.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2_Firmware.Name = "LayoutControlItem2_Firmware"
        Me.LayoutControlItem2_Firmware.Size = New System.Drawing.Size(815, 24)
        Me.LayoutControlItem2_Firmware.Text = "Select Firmware"
        Me.LayoutControlItem2_Firmware.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlGroup2_Firmwares
        '
        Me.LayoutControlGroup2_Firmwares.CustomizationFormText = "Selected Firmware"
        Me.LayoutControlGroup2_Firmwares.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2_FirmwareList, Me.LayoutControlItem2_BackupAndRestore})
        Me.LayoutControlGroup2_Firmwares.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlGroup2_Firmwares.Name = "LayoutControlGroup2_Firmwares"
        Me.LayoutControlGroup2_Firmwares.Size = New System.Drawing.Size(815, 321)
        Me.LayoutControlGroup2_Firmwares.Text = "Selected Firmware"
        '
        'LayoutControlItem2_FirmwareList
        '
        Me.LayoutControlItem2_FirmwareList.Control = Me.CheckedListBoxControl_Firmware
        Me.LayoutControlItem2_FirmwareList.CustomizationFormText = "Firmware"
        Me.LayoutControlItem2_FirmwareList.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2_FirmwareList.Name = "LayoutControlItem2_FirmwareList"
        Me.LayoutControlItem2_FirmwareList.Size = New System.Drawing.Size(791, 247)
        Me.LayoutControlItem2_FirmwareList.Text = "Firmware"
        Me.LayoutControlItem2_FirmwareList.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2_FirmwareList.TextVisible = False
        '
        'LayoutControlItem2_BackupAndRestore
        '
        Me.LayoutControlItem2_BackupAndRestore.Control = Me.CheckEdit_Backup
        Me.LayoutControlItem2_BackupAndRestore.CustomizationFormText = "Backup and Restore"
        Me.LayoutControlItem2_BackupAndRestore.Location = New System.Drawing.Point(0, 247)
        Me.LayoutControlItem2_BackupAndRestore.Name = "LayoutControlItem2_BackupAndRestore"
        Me.LayoutControlItem2_BackupAndRestore.Size = New System.Drawing.Size(791, 32)
        Me.LayoutControlItem2_BackupAndRestore.Text = "Backup and Restore"
        Me.LayoutControlItem2_BackupAndRestore.TextSize = New System.Drawing.Size(96, 13)
        '
        'WizardPage2_Confirm
        '
        Me.WizardPage2_Confirm.Controls.Add(Me.LayoutControl3_Confirm)
        Me.WizardPage2_Confirm.DescriptionText = ""
        Me.WizardPage2_Confirm.Name = "WizardPage2_Confirm"
        Me.WizardPage2_Confirm.Size = New System.Drawing.Size(815, 345)
        Me.WizardPage2_Confirm.Text = "Confirm selection"
        '
        'LayoutControl3_Confirm
        '
        Me.LayoutControl3_Confirm.Controls.Add(Me.CheckEdit_Backup2)
        Me.LayoutControl3_Confirm.Controls.Add(Me.CheckedListBoxControl_Firmware2)
        Me.LayoutControl3_Confirm.Controls.Add(Me.GridControl_Confirm)
        Me.LayoutControl3_Confirm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl3_Confirm.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl3_Confirm.Name = "LayoutControl3_Confirm"
        Me.LayoutControl3_Confirm.Root = Me.LayoutControlGroup3_Root
        Me.LayoutControl3_Confirm.Size = New System.Drawing.Size(815, 345)
        Me.LayoutControl3_Confirm.TabIndex = 0
        Me.LayoutControl3_Confirm.Text = "LayoutControl1"
        '
        'CheckEdit_Backup2
        '
        Me.CheckEdit_Backup2.EditValue = True
        Me.CheckEdit_Backup2.Location = New System.Drawing.Point(207, 308)
        Me.CheckEdit_Backup2.Name = "CheckEdit_Backup2"
        Me.CheckEdit_Backup2.Properties.Caption = ""
        Me.CheckEdit_Backup2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_Backup2.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.CheckEdit_Backup2.Properties.PictureChecked = My.Resources.Resources.Tick_24x24
        Me.CheckEdit_Backup2.Properties.PictureUnchecked = My.Resources.Resources.Cross_24x24
        Me.CheckEdit_Backup2.Properties.ReadOnly = True
        Me.CheckEdit_Backup2.Size = New System.Drawing.Size(596, 28)
        Me.CheckEdit_Backup2.StyleController = Me.LayoutControl3_Confirm
        Me.CheckEdit_Backup2.TabIndex = 4
        '
        'CheckedListBoxControl_Firmware2
        '
        Me.CheckedListBoxControl_Firmware2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBoxControl_Firmware2.Appearance.Options.UseFont = True
        Me.CheckedListBoxControl_Firmware2.CheckOnClick = True
        Me.CheckedListBoxControl_Firmware2.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.CheckedListBoxControl_Firmware2.HotTrackItems = True
        Me.CheckedListBoxControl_Firmware2.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnHotTrackEx
        Me.CheckedListBoxControl_Firmware2.Location = New System.Drawing.Point(431, 42)
        Me.CheckedListBoxControl_Firmware2.Name = "CheckedListBoxControl_Firmware2"
        Me.CheckedListBoxControl_Firmware2.Size = New System.Drawing.Size(360, 250)
        Me.CheckedListBoxControl_Firmware2.StyleController = Me.LayoutControl3_Confirm
        Me.CheckedListBoxControl_Firmware2.TabIndex = 5
        '
        'GridControl_Confirm
        '
        Me.GridControl_Confirm.AllowDrop = True
        Me.GridControl_Confirm.Location = New System.Drawing.Point(24, 42)
        Me.GridControl_Confirm.MainView = Me.GridView_Confirm
        Me.GridControl_Confirm.Name = "GridControl_Confirm"
        Me.GridControl_Confirm.ShowOnlyPredefinedDetails = True
        Me.GridControl_Confirm.Size = New System.Drawing.Size(379, 250)
        Me.GridControl_Confirm.TabIndex = 6
        Me.GridControl_Confirm.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_Confirm})
        '
        'GridView_Confirm
        '
        Me.GridView_Confirm.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Confirm.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Confirm.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Confirm.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Confirm.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Confirm.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.GridView_Confirm.Appearance.Empty.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GridView_Confirm.Appearance.EvenRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GridView_Confirm.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.EvenRow.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Confirm.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Confirm.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Confirm.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView_Confirm.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_Confirm.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView_Confirm.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridView_Confirm.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView_Confirm.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Confirm.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GridView_Confirm.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridView_Confirm.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridView_Confirm.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Confirm.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Confirm.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Confirm.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView_Confirm.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Confirm.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GridView_Confirm.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView_Confirm.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.GroupRow.Options.UseFont = True
        Me.GridView_Confirm.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Confirm.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridView_Confirm.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView_Confirm.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.GridView_Confirm.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.GridView_Confirm.Appearance.HorzLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_Confirm.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.HorzLine.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Confirm.Appearance.OddRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Confirm.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.OddRow.Options.UseBorderColor = True
        Me.GridView_Confirm.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Confirm.Appearance.Preview.Font = New System.Drawing.Font("Verdana", 7.5!)
        Me.GridView_Confirm.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.GridView_Confirm.Appearance.Preview.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.Preview.Options.UseFont = True
        Me.GridView_Confirm.Appearance.Preview.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Confirm.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.Row.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.Row.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.GridView_Confirm.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White
        Me.GridView_Confirm.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.GridView_Confirm.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridView_Confirm.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView_Confirm.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.GridView_Confirm.Appearance.TopNewRow.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.GridView_Confirm.Appearance.VertLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.GridView_Confirm.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView_Confirm.Appearance.VertLine.Options.UseBorderColor = True
        Me.GridView_Confirm.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2_NetworkID, Me.GridColumn2_ScaleType, Me.GridColumn2_Version, Me.GridColumn2_IPAddress})
        Me.GridView_Confirm.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView_Confirm.GridControl = Me.GridControl_Confirm
        Me.GridView_Confirm.GroupCount = 1
        Me.GridView_Confirm.Name = "GridView_Confirm"
        Me.GridView_Confirm.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView_Confirm.OptionsBehavior.Editable = False
        Me.GridView_Confirm.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_Confirm.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView_Confirm.OptionsView.EnableAppearanceOddRow = True
        Me.GridView_Confirm.OptionsView.ShowGroupPanel = False
        Me.GridView_Confirm.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn2_NetworkID, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn2_NetworkID
        '
        Me.GridColumn2_NetworkID.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2_NetworkID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2_NetworkID.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2_NetworkID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2_NetworkID.Caption = "Network ID"
        Me.GridColumn2_NetworkID.FieldName = "NetworkID"
        Me.GridColumn2_NetworkID.Name = "GridColumn2_NetworkID"
        Me.GridColumn2_NetworkID.OptionsColumn.AllowEdit = False
        Me.GridColumn2_NetworkID.OptionsColumn.AllowFocus = False
        Me.GridColumn2_NetworkID.Visible = True
        Me.GridColumn2_NetworkID.VisibleIndex = 0
        '
        'GridColumn2_ScaleType
        '
        Me.GridColumn2_ScaleType.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2_ScaleType.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2_ScaleType.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2_ScaleType.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2_ScaleType.Caption = "Scale Type"
        Me.GridColumn2_ScaleType.FieldName = "Type"
        Me.GridColumn2_ScaleType.MaxWidth = 120
        Me.GridColumn2_ScaleType.Name = "GridColumn2_ScaleType"
        Me.GridColumn2_ScaleType.OptionsColumn.AllowEdit = False
        Me.GridColumn2_ScaleType.OptionsColumn.AllowFocus = False
        Me.GridColumn2_ScaleType.Visible = True
        Me.GridColumn2_ScaleType.VisibleIndex = 0
        Me.GridColumn2_ScaleType.Width = 120
        '
        'GridColumn2_Version
        '
        Me.GridColumn2_Version.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2_Version.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2_Version.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2_Version.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2_Version.Caption = "Version"
        Me.GridColumn2_Version.FieldName = "Version"
        Me.GridColumn2_Version.MaxWidth = 120
        Me.GridColumn2_Version.Name = "GridColumn2_Version"
        Me.GridColumn2_Version.OptionsColumn.AllowEdit = False
        Me.GridColumn2_Version.OptionsColumn.AllowFocus = False
        Me.GridColumn2_Version.Visible = True
        Me.GridColumn2_Version.VisibleIndex = 1
        Me.GridColumn2_Version.Width = 120
        '
        'GridColumn2_IPAddress
        '
        Me.GridColumn2_IPAddress.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2_IPAddress.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2_IPAddress.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2_IPAddress.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2_IPAddress.Caption = "IP Address"
        Me.GridColumn2_IPAddress.FieldName = "Address"
        Me.GridColumn2_IPAddress.MaxWidth = 120
        Me.GridColumn2_IPAddress.Name = "GridColumn2_IPAddress"
        Me.GridColumn2_IPAddress.OptionsColumn.AllowEdit = False
        Me.GridColumn2_IPAddress.OptionsColumn.AllowFocus = False
        Me.GridColumn2_IPAddress.Visible = True
        Me.GridColumn2_IPAddress.VisibleIndex = 2
        Me.GridColumn2_IPAddress.Width = 120
        '
        'LayoutControlGroup3_Root
        '
        Me.LayoutControlGroup3_Root.CustomizationFormText = "Confirm Selection"
        Me.LayoutControlGroup3_Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup3_Root.GroupBordersVisible = False
        Me.LayoutControlGroup3_Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3_SelectedScales, Me.LayoutControlGroup3_SelectedFirmware, Me.LayoutControlItem3_BackupAndRestore})
        Me.LayoutControlGroup3_Root.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3_Root.Name = "LayoutControlGroup3_Root"
        Me.LayoutControlGroup3_Root.Size = New System.Drawing.Size(815, 345)
        Me.LayoutControlGroup3_Root.Text = "Confirm Selection"
        Me.LayoutControlGroup3_Root.TextVisible = False
        '
        'LayoutControlGroup3_SelectedScales
        '
        Me.LayoutControlGroup3_SelectedScales.CustomizationFormText = "Selected Scales"
        Me.LayoutControlGroup3_SelectedScales.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3_SelectedScales})
        Me.LayoutControlGroup3_SelectedScales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3_SelectedScales.Name = "LayoutControlGroup3_SelectedScales"
        Me.LayoutControlGroup3_SelectedScales.Size = New System.Drawing.Size(407, 296)
        Me.LayoutControlGroup3_SelectedScales.Text = "The following scales will be upgraded"
        '
        'LayoutControlItem3_SelectedScales
        '
        Me.LayoutControlItem3_SelectedScales.Control = Me.GridControl_Confirm
        Me.LayoutControlItem3_SelectedScales.CustomizationFormText = "Selected Scales"
        Me.LayoutControlItem3_SelectedScales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3_SelectedScales.Name = "LayoutControlItem3_SelectedScales"
        Me.LayoutControlItem3_SelectedScales.Size = New System.Drawing.Size(383, 254)
        Me.LayoutControlItem3_SelectedScales.Text = "Selected Scales"
        Me.LayoutControlItem3_SelectedScales.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3_SelectedScales.TextVisible = False
        '
        'LayoutControlGroup3_SelectedFirmware
        '
        Me.LayoutControlGroup3_SelectedFirmware.CustomizationFormText = "Selected Firmware"
        Me.LayoutControlGroup3_SelectedFirmware.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3_Firmware})
        Me.LayoutControlGroup3_SelectedFirmware.Location = New System.Drawing.Point(407, 0)
        Me.LayoutControlGroup3_SelectedFirmware.Name = "LayoutControlGroup3_SelectedFirmware"
        Me.LayoutControlGroup3_SelectedFirmware.Size = New System.Drawing.Size(388, 296)
        Me.LayoutControlGroup3_SelectedFirmware.Text = "The following firmware will be used to upgrade the scales"
        '
        'LayoutControlItem3_Firmware
        '
        Me.LayoutControlItem3_Firmware.Control = Me.CheckedListBoxControl_Firmware2
        Me.LayoutControlItem3_Firmware.CustomizationFormText = "Selected Firmware"
        Me.LayoutControlItem3_Firmware.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3_Firmware.Name = "LayoutControlItem3_Firmware"
        Me.LayoutControlItem3_Firmware.Size = New System.Drawing.Size(364, 254)
        Me.LayoutControlItem3_Firmware.Text = "Selected Firmware"
        Me.LayoutControlItem3_Firmware.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3_Firmware.TextVisible = False
        '
        'LayoutControlItem3_BackupAndRestore
        '
        Me.LayoutControlItem3_BackupAndRestore.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem3_BackupAndRestore.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem3_BackupAndRestore.Control = Me.CheckEdit_Backup2
        Me.LayoutControlItem3_BackupAndRestore.CustomizationFormText = "Backup And Restore"
        Me.LayoutControlItem3_BackupAndRestore.Location = New System.Drawing.Point(0, 296)
        Me.LayoutControlItem3_BackupAndRestore.MaxSize = New System.Drawing.Size(0, 29)
        Me.LayoutControlItem3_BackupAndRestore.MinSize = New System.Drawing.Size(154, 29)
        Me.LayoutControlItem3_BackupAndRestore.Name = "LayoutControlItem3_BackupAndRestore"
        Me.LayoutControlItem3_BackupAndRestore.Size = New System.Drawing.Size(795, 29)
        Me.LayoutControlItem3_BackupAndRestore.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3_BackupAndRestore.Text = "Backup And Restore"
        Me.LayoutControlItem3_BackupAndRestore.TextSize = New System.Drawing.Size(192, 23)
        '
        'SaveFileDialog_Results
        '
        Me.SaveFileDialog_Results.DefaultExt = "mur"
        Me.SaveFileDialog_Results.Filter = "MX Upgrade Results|*.mur"
        Me.SaveFileDialog_Results.Title = "Save Results"
        '
        'OpenFileDialog_Results
        '
        Me.OpenFileDialog_Results.DefaultExt = "mur"
        Me.OpenFileDialog_Results.Filter = "MX Upgrade Results|*.mur"
        '
        'OpenFileDialog_Firmware
        '
        Me.OpenFileDialog_Firmware.DefaultExt = "abf"
        Me.OpenFileDialog_Firmware.Filter = "Firmware|*.abf;*.zip"
        Me.OpenFileDialog_Firmware.Title = "Select Firmware"
        '
        'SimpleButton_Rescan
        '
        Me.SimpleButton_Rescan.Location = New System.Drawing.Point(303, 309)
        Me.SimpleButton_Rescan.Name = "SimpleButton_Rescan"
        Me.SimpleButton_Rescan.Size = New System.Drawing.Size(90, 22)
        Me.SimpleButton_Rescan.StyleController = Me.LayoutControl1_SelectedScales
        Me.SimpleButton_Rescan.TabIndex = 7
        Me.SimpleButton_Rescan.Text = "Scan"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.SimpleButton_Rescan
        Me.LayoutControlItem1.Location = New System.Drawing.Point(289, 277)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(94, 26)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 277)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(289, 26)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'DialogUpgradeWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(875, 507)
        Me.Controls.Add(Me.WizardControlUpgrade)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "DialogUpgradeWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upgrade Wizard"
        CType(Me.WizardControlUpgrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControlUpgrade.ResumeLayout(False)
        Me.WelcomeWizardPage_Upgrade.ResumeLayout(False)
        CType(Me.LayoutControl1_SelectedScales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1_SelectedScales.ResumeLayout(False)
        CType(Me.GridControl_SelectedScales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_SelectedScales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1_Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1_DetectedScales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1_DetectedScales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1_SelectedScales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1_SelectedScales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage3_UpgradeProgress.ResumeLayout(False)
        CType(Me.GridControl_Progress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_Progress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar_Progress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection_Status, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompletionWizardPage_Upgrade.ResumeLayout(False)
        CType(Me.GridControl_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox_Status2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit_Detail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage1_SelectFirmware.ResumeLayout(False)
        CType(Me.LayoutControl2_Firmware, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2_Firmware.ResumeLayout(False)
        CType(Me.CheckedListBoxControl_Firmware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit_Firmware.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_Backup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2_Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2_Firmware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2_Firmwares, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2_FirmwareList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2_BackupAndRestore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage2_Confirm.ResumeLayout(False)
        CType(Me.LayoutControl3_Confirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl3_Confirm.ResumeLayout(False)
        CType(Me.CheckEdit_Backup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl_Firmware2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl_Confirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_Confirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3_Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3_SelectedScales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3_SelectedScales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3_SelectedFirmware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3_Firmware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3_BackupAndRestore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
