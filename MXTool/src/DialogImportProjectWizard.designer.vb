<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogImportProjectWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogImportProjectWizard))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.WizardControl_ProjectMerge = New DevExpress.XtraWizard.WizardControl()
        Me.CompletionWizardPage_ProjectMerge = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.PictureEdit_MXBusiness4 = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl_Complete = New DevExpress.XtraEditors.LabelControl()
        Me.RichEditControl_ImportProblems = New DevExpress.XtraRichEdit.RichEditControl()
        Me.BarManager_Import = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar_Selection = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_SelectNone = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_SelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.StandaloneBarDockControl_Database = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.WelcomeWizardPage_ProjectMerge = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.PictureEdit_MXBusiness1 = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl_Introduction = New DevExpress.XtraEditors.LabelControl()
        Me.WizardPage_SelectProject = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_ProjectMerge = New DevExpress.XtraLayout.LayoutControl()
        Me.TextEdit_Version = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_ScaleType = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_ProjectName = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_CustomerName = New DevExpress.XtraEditors.TextEdit()
        Me.ButtonEdit_ProjectFile = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_ProjectFile = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_ProjectFile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup_Details = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_CustomerName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_ProjectName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage_SelectData = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_Database = New DevExpress.XtraLayout.LayoutControl()
        Me.CheckedListBoxControl_Database = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LayoutControlGroup_Database = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_DatabaseTables = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Toolbar2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Database = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BarButtonItem_None_Database = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.WizardControl_ProjectMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl_ProjectMerge.SuspendLayout()
        Me.CompletionWizardPage_ProjectMerge.SuspendLayout()
        CType(Me.PictureEdit_MXBusiness4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager_Import, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WelcomeWizardPage_ProjectMerge.SuspendLayout()
        CType(Me.PictureEdit_MXBusiness1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage_SelectProject.SuspendLayout()
        CType(Me.LayoutControl_ProjectMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_ProjectMerge.SuspendLayout()
        CType(Me.TextEdit_Version.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_ScaleType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_ProjectName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_CustomerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit_ProjectFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_ProjectFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ProjectFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_CustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ProjectName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage_SelectData.SuspendLayout()
        CType(Me.LayoutControl_Database, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Database.SuspendLayout()
        CType(Me.CheckedListBoxControl_Database, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Database, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_DatabaseTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Toolbar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Database, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WizardControl_ProjectMerge
        '
        Me.WizardControl_ProjectMerge.Controls.Add(Me.CompletionWizardPage_ProjectMerge)
        Me.WizardControl_ProjectMerge.Controls.Add(Me.WelcomeWizardPage_ProjectMerge)
        Me.WizardControl_ProjectMerge.Controls.Add(Me.WizardPage_SelectProject)
        Me.WizardControl_ProjectMerge.Controls.Add(Me.WizardPage_SelectData)
        Me.WizardControl_ProjectMerge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl_ProjectMerge.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl_ProjectMerge.Name = "WizardControl_ProjectMerge"
        Me.WizardControl_ProjectMerge.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WelcomeWizardPage_ProjectMerge, Me.WizardPage_SelectProject, Me.WizardPage_SelectData, Me.CompletionWizardPage_ProjectMerge})
        Me.WizardControl_ProjectMerge.Size = New System.Drawing.Size(640, 505)
        Me.WizardControl_ProjectMerge.Text = "Project Import Wizard"
        Me.WizardControl_ProjectMerge.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'CompletionWizardPage_ProjectMerge
        '
        Me.CompletionWizardPage_ProjectMerge.AllowBack = False
        Me.CompletionWizardPage_ProjectMerge.AllowCancel = False
        Me.CompletionWizardPage_ProjectMerge.Controls.Add(Me.PictureEdit_MXBusiness4)
        Me.CompletionWizardPage_ProjectMerge.Controls.Add(Me.LabelControl_Complete)
        Me.CompletionWizardPage_ProjectMerge.Controls.Add(Me.RichEditControl_ImportProblems)
        Me.CompletionWizardPage_ProjectMerge.Name = "CompletionWizardPage_ProjectMerge"
        Me.CompletionWizardPage_ProjectMerge.Size = New System.Drawing.Size(580, 343)
        Me.CompletionWizardPage_ProjectMerge.Text = "Import Complete"
        '
        'PictureEdit_MXBusiness4
        '
        Me.PictureEdit_MXBusiness4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit_MXBusiness4.EditValue = My.Resources.Resources.ZALVIRIO_Splash
        Me.PictureEdit_MXBusiness4.Location = New System.Drawing.Point(446, 289)
        Me.PictureEdit_MXBusiness4.Name = "PictureEdit_MXBusiness4"
        Me.PictureEdit_MXBusiness4.Properties.AllowFocused = False
        Me.PictureEdit_MXBusiness4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit_MXBusiness4.Properties.ReadOnly = True
        Me.PictureEdit_MXBusiness4.Properties.ShowMenu = False
        Me.PictureEdit_MXBusiness4.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit_MXBusiness4.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit_MXBusiness4.Size = New System.Drawing.Size(131, 51)
        Me.PictureEdit_MXBusiness4.TabIndex = 3
        '
        'LabelControl_Complete
        '
        Me.LabelControl_Complete.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl_Complete.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl_Complete.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl_Complete.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Complete.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_Complete.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl_Complete.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl_Complete.Name = "LabelControl_Complete"
        Me.LabelControl_Complete.Size = New System.Drawing.Size(580, 206)
        Me.LabelControl_Complete.TabIndex = 1
        Me.LabelControl_Complete.Text = "Project data has been imported successfully"
        '
        'RichEditControl_ImportProblems
        '
        Me.RichEditControl_ImportProblems.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.RichEditControl_ImportProblems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichEditControl_ImportProblems.Appearance.Text.Options.UseTextOptions = True
        Me.RichEditControl_ImportProblems.Appearance.Text.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.RichEditControl_ImportProblems.Location = New System.Drawing.Point(0, 0)
        Me.RichEditControl_ImportProblems.MenuManager = Me.BarManager_Import
        Me.RichEditControl_ImportProblems.Name = "RichEditControl_ImportProblems"
        Me.RichEditControl_ImportProblems.Options.Fields.UseCurrentCultureDateTimeFormat = False
        Me.RichEditControl_ImportProblems.Options.MailMerge.KeepLastParagraph = False
        Me.RichEditControl_ImportProblems.ReadOnly = True
        Me.RichEditControl_ImportProblems.ShowCaretInReadOnly = False
        Me.RichEditControl_ImportProblems.Size = New System.Drawing.Size(577, 283)
        Me.RichEditControl_ImportProblems.TabIndex = 4
        Me.RichEditControl_ImportProblems.Visible = False
        '
        'BarManager_Import
        '
        Me.BarManager_Import.AllowCustomization = False
        Me.BarManager_Import.AllowQuickCustomization = False
        Me.BarManager_Import.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar_Selection})
        Me.BarManager_Import.DockControls.Add(Me.barDockControlTop)
        Me.BarManager_Import.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager_Import.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager_Import.DockControls.Add(Me.barDockControlRight)
        Me.BarManager_Import.DockControls.Add(Me.StandaloneBarDockControl_Database)
        Me.BarManager_Import.Form = Me
        Me.BarManager_Import.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem_SelectAll, Me.BarButtonItem_SelectNone})
        Me.BarManager_Import.MaxItemId = 2
        '
        'Bar_Selection
        '
        Me.Bar_Selection.BarName = "Custom 2"
        Me.Bar_Selection.DockCol = 0
        Me.Bar_Selection.DockRow = 0
        Me.Bar_Selection.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar_Selection.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectNone), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectAll)})
        Me.Bar_Selection.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Selection.OptionsBar.DisableClose = True
        Me.Bar_Selection.OptionsBar.DisableCustomization = True
        Me.Bar_Selection.OptionsBar.DrawDragBorder = False
        Me.Bar_Selection.OptionsBar.UseWholeRow = True
        Me.Bar_Selection.StandaloneBarDockControl = Me.StandaloneBarDockControl_Database
        Me.Bar_Selection.Text = "Custom 2"
        '
        'BarButtonItem_SelectNone
        '
        Me.BarButtonItem_SelectNone.Caption = "Select None"
        Me.BarButtonItem_SelectNone.Glyph = My.Resources.Resources.Cross_Disabled_24x24
        Me.BarButtonItem_SelectNone.Id = 1
        Me.BarButtonItem_SelectNone.Name = "BarButtonItem_SelectNone"
        Me.BarButtonItem_SelectNone.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem_SelectAll
        '
        Me.BarButtonItem_SelectAll.Caption = "Select All"
        Me.BarButtonItem_SelectAll.Glyph = My.Resources.Resources.Tick_24x24
        Me.BarButtonItem_SelectAll.Id = 0
        Me.BarButtonItem_SelectAll.Name = "BarButtonItem_SelectAll"
        Me.BarButtonItem_SelectAll.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'StandaloneBarDockControl_Database
        '
        Me.StandaloneBarDockControl_Database.CausesValidation = False
        Me.StandaloneBarDockControl_Database.Location = New System.Drawing.Point(14, 33)
        Me.StandaloneBarDockControl_Database.Name = "StandaloneBarDockControl_Database"
        Me.StandaloneBarDockControl_Database.Size = New System.Drawing.Size(552, 37)
        Me.StandaloneBarDockControl_Database.Text = "StandaloneBarDockControl1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(640, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 505)
        Me.barDockControlBottom.Size = New System.Drawing.Size(640, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 505)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(640, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 505)
        '
        'WelcomeWizardPage_ProjectMerge
        '
        Me.WelcomeWizardPage_ProjectMerge.Controls.Add(Me.PictureEdit_MXBusiness1)
        Me.WelcomeWizardPage_ProjectMerge.Controls.Add(Me.LabelControl_Introduction)
        Me.WelcomeWizardPage_ProjectMerge.Name = "WelcomeWizardPage_ProjectMerge"
        Me.WelcomeWizardPage_ProjectMerge.Size = New System.Drawing.Size(580, 343)
        Me.WelcomeWizardPage_ProjectMerge.Text = "Project Import Wizard"
        '
        'PictureEdit_MXBusiness1
        '
        Me.PictureEdit_MXBusiness1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit_MXBusiness1.EditValue = My.Resources.Resources.ZALVIRIO_Splash
        Me.PictureEdit_MXBusiness1.Location = New System.Drawing.Point(446, 289)
        Me.PictureEdit_MXBusiness1.Name = "PictureEdit_MXBusiness1"
        Me.PictureEdit_MXBusiness1.Properties.AllowFocused = False
        Me.PictureEdit_MXBusiness1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit_MXBusiness1.Properties.ReadOnly = True
        Me.PictureEdit_MXBusiness1.Properties.ShowMenu = False
        Me.PictureEdit_MXBusiness1.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit_MXBusiness1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit_MXBusiness1.Size = New System.Drawing.Size(131, 51)
        Me.PictureEdit_MXBusiness1.TabIndex = 2
        '
        'LabelControl_Introduction
        '
        Me.LabelControl_Introduction.AllowHtmlString = True
        Me.LabelControl_Introduction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl_Introduction.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Introduction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_Introduction.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl_Introduction.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl_Introduction.Name = "LabelControl_Introduction"
        Me.LabelControl_Introduction.Size = New System.Drawing.Size(580, 164)
        Me.LabelControl_Introduction.TabIndex = 1
        Me.LabelControl_Introduction.Text = resources.GetString("LabelControl_Introduction.Text")
        '
        'WizardPage_SelectProject
        '
        Me.WizardPage_SelectProject.AllowNext = False
        Me.WizardPage_SelectProject.Controls.Add(Me.LayoutControl_ProjectMerge)
        Me.WizardPage_SelectProject.DescriptionText = ""
        Me.WizardPage_SelectProject.Name = "WizardPage_SelectProject"
        Me.WizardPage_SelectProject.Size = New System.Drawing.Size(580, 343)
        Me.WizardPage_SelectProject.Text = "Select Project to Import"
        '
        'LayoutControl_ProjectMerge
        '
        Me.LayoutControl_ProjectMerge.Controls.Add(Me.TextEdit_Version)
        Me.LayoutControl_ProjectMerge.Controls.Add(Me.TextEdit_ScaleType)
        Me.LayoutControl_ProjectMerge.Controls.Add(Me.TextEdit_ProjectName)
        Me.LayoutControl_ProjectMerge.Controls.Add(Me.TextEdit_CustomerName)
        Me.LayoutControl_ProjectMerge.Controls.Add(Me.ButtonEdit_ProjectFile)
        Me.LayoutControl_ProjectMerge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_ProjectMerge.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_ProjectMerge.Name = "LayoutControl_ProjectMerge"
        Me.LayoutControl_ProjectMerge.Root = Me.LayoutControlGroup1
        Me.LayoutControl_ProjectMerge.Size = New System.Drawing.Size(580, 343)
        Me.LayoutControl_ProjectMerge.TabIndex = 0
        Me.LayoutControl_ProjectMerge.Text = "LayoutControl1"
        '
        'TextEdit_Version
        '
        Me.TextEdit_Version.Enabled = False
        Me.TextEdit_Version.Location = New System.Drawing.Point(103, 182)
        Me.TextEdit_Version.Name = "TextEdit_Version"
        Me.TextEdit_Version.Size = New System.Drawing.Size(453, 20)
        Me.TextEdit_Version.StyleController = Me.LayoutControl_ProjectMerge
        Me.TextEdit_Version.TabIndex = 7
        '
        'TextEdit_ScaleType
        '
        Me.TextEdit_ScaleType.Enabled = False
        Me.TextEdit_ScaleType.Location = New System.Drawing.Point(103, 158)
        Me.TextEdit_ScaleType.Name = "TextEdit_ScaleType"
        Me.TextEdit_ScaleType.Size = New System.Drawing.Size(453, 20)
        Me.TextEdit_ScaleType.StyleController = Me.LayoutControl_ProjectMerge
        Me.TextEdit_ScaleType.TabIndex = 7
        '
        'TextEdit_ProjectName
        '
        Me.TextEdit_ProjectName.Enabled = False
        Me.TextEdit_ProjectName.Location = New System.Drawing.Point(103, 134)
        Me.TextEdit_ProjectName.Name = "TextEdit_ProjectName"
        Me.TextEdit_ProjectName.Size = New System.Drawing.Size(453, 20)
        Me.TextEdit_ProjectName.StyleController = Me.LayoutControl_ProjectMerge
        Me.TextEdit_ProjectName.TabIndex = 6
        '
        'TextEdit_CustomerName
        '
        Me.TextEdit_CustomerName.Enabled = False
        Me.TextEdit_CustomerName.Location = New System.Drawing.Point(103, 110)
        Me.TextEdit_CustomerName.Name = "TextEdit_CustomerName"
        Me.TextEdit_CustomerName.Size = New System.Drawing.Size(453, 20)
        Me.TextEdit_CustomerName.StyleController = Me.LayoutControl_ProjectMerge
        Me.TextEdit_CustomerName.TabIndex = 5
        '
        'ButtonEdit_ProjectFile
        '
        Me.ButtonEdit_ProjectFile.Location = New System.Drawing.Point(24, 43)
        Me.ButtonEdit_ProjectFile.Name = "ButtonEdit_ProjectFile"
        Me.ButtonEdit_ProjectFile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Click here...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.ButtonEdit_ProjectFile.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ButtonEdit_ProjectFile.Size = New System.Drawing.Size(532, 20)
        Me.ButtonEdit_ProjectFile.StyleController = Me.LayoutControl_ProjectMerge
        Me.ButtonEdit_ProjectFile.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_ProjectFile, Me.LayoutControlGroup_Details})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(580, 343)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup_ProjectFile
        '
        Me.LayoutControlGroup_ProjectFile.CustomizationFormText = "Project File"
        Me.LayoutControlGroup_ProjectFile.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_ProjectFile})
        Me.LayoutControlGroup_ProjectFile.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_ProjectFile.Name = "LayoutControlGroup_ProjectFile"
        Me.LayoutControlGroup_ProjectFile.Size = New System.Drawing.Size(560, 67)
        Me.LayoutControlGroup_ProjectFile.Text = "Project File"
        '
        'LayoutControlItem_ProjectFile
        '
        Me.LayoutControlItem_ProjectFile.Control = Me.ButtonEdit_ProjectFile
        Me.LayoutControlItem_ProjectFile.CustomizationFormText = "Project File"
        Me.LayoutControlItem_ProjectFile.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_ProjectFile.Name = "LayoutControlItem_ProjectFile"
        Me.LayoutControlItem_ProjectFile.Size = New System.Drawing.Size(536, 24)
        Me.LayoutControlItem_ProjectFile.Text = "Project File"
        Me.LayoutControlItem_ProjectFile.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_ProjectFile.TextToControlDistance = 0
        Me.LayoutControlItem_ProjectFile.TextVisible = False
        '
        'LayoutControlGroup_Details
        '
        Me.LayoutControlGroup_Details.CustomizationFormText = "Details"
        Me.LayoutControlGroup_Details.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_CustomerName, Me.LayoutControlItem_ProjectName, Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup_Details.Location = New System.Drawing.Point(0, 67)
        Me.LayoutControlGroup_Details.Name = "LayoutControlGroup_Details"
        Me.LayoutControlGroup_Details.Size = New System.Drawing.Size(560, 256)
        Me.LayoutControlGroup_Details.Text = "Details"
        '
        'LayoutControlItem_CustomerName
        '
        Me.LayoutControlItem_CustomerName.Control = Me.TextEdit_CustomerName
        Me.LayoutControlItem_CustomerName.CustomizationFormText = "Customer Name"
        Me.LayoutControlItem_CustomerName.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_CustomerName.Name = "LayoutControlItem_CustomerName"
        Me.LayoutControlItem_CustomerName.Size = New System.Drawing.Size(536, 24)
        Me.LayoutControlItem_CustomerName.Text = "Customer Name"
        Me.LayoutControlItem_CustomerName.TextSize = New System.Drawing.Size(76, 13)
        '
        'LayoutControlItem_ProjectName
        '
        Me.LayoutControlItem_ProjectName.Control = Me.TextEdit_ProjectName
        Me.LayoutControlItem_ProjectName.CustomizationFormText = "Project Name"
        Me.LayoutControlItem_ProjectName.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem_ProjectName.Name = "LayoutControlItem_ProjectName"
        Me.LayoutControlItem_ProjectName.Size = New System.Drawing.Size(536, 24)
        Me.LayoutControlItem_ProjectName.Text = "Project Name"
        Me.LayoutControlItem_ProjectName.TextSize = New System.Drawing.Size(76, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.TextEdit_ScaleType
        Me.LayoutControlItem1.CustomizationFormText = "Scale Type"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(536, 24)
        Me.LayoutControlItem1.Text = "Scale Type"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(76, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.TextEdit_Version
        Me.LayoutControlItem2.CustomizationFormText = "Scale Version"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(536, 141)
        Me.LayoutControlItem2.Text = "Scale Version"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(76, 13)
        '
        'WizardPage_SelectData
        '
        Me.WizardPage_SelectData.AllowNext = False
        Me.WizardPage_SelectData.Controls.Add(Me.LayoutControl_Database)
        Me.WizardPage_SelectData.DescriptionText = ""
        Me.WizardPage_SelectData.Name = "WizardPage_SelectData"
        Me.WizardPage_SelectData.Size = New System.Drawing.Size(580, 343)
        Me.WizardPage_SelectData.Text = "Select Data"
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
        Me.LayoutControl_Database.Size = New System.Drawing.Size(580, 343)
        Me.LayoutControl_Database.TabIndex = 7
        Me.LayoutControl_Database.Text = "LayoutControl1"
        '
        'CheckedListBoxControl_Database
        '
        Me.CheckedListBoxControl_Database.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckedListBoxControl_Database.CheckOnClick = True
        Me.CheckedListBoxControl_Database.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.CheckedListBoxControl_Database.HotTrackItems = True
        Me.CheckedListBoxControl_Database.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnClick
        Me.CheckedListBoxControl_Database.Location = New System.Drawing.Point(14, 74)
        Me.CheckedListBoxControl_Database.Name = "CheckedListBoxControl_Database"
        Me.CheckedListBoxControl_Database.Size = New System.Drawing.Size(552, 255)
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
        Me.LayoutControlGroup_Database.Size = New System.Drawing.Size(580, 343)
        Me.LayoutControlGroup_Database.Text = "Root"
        Me.LayoutControlGroup_Database.TextVisible = False
        '
        'LayoutControlGroup_DatabaseTables
        '
        Me.LayoutControlGroup_DatabaseTables.CustomizationFormText = "Below is a list of tables in the database that contain data. Select the tables t" & _
    "hat you require."
        Me.LayoutControlGroup_DatabaseTables.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Toolbar2, Me.LayoutControlItem_Database})
        Me.LayoutControlGroup_DatabaseTables.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_DatabaseTables.Name = "LayoutControlGroup_DatabaseTables"
        Me.LayoutControlGroup_DatabaseTables.Size = New System.Drawing.Size(580, 343)
        Me.LayoutControlGroup_DatabaseTables.Text = "Below is a list of tables in the database that contain data. Select the tables t" & _
    "hat you require."
        '
        'LayoutControlItem_Toolbar2
        '
        Me.LayoutControlItem_Toolbar2.Control = Me.StandaloneBarDockControl_Database
        Me.LayoutControlItem_Toolbar2.CustomizationFormText = "Toolbar"
        Me.LayoutControlItem_Toolbar2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Toolbar2.Name = "LayoutControlItem_Toolbar2"
        Me.LayoutControlItem_Toolbar2.Size = New System.Drawing.Size(556, 41)
        Me.LayoutControlItem_Toolbar2.Text = "Toolbar"
        Me.LayoutControlItem_Toolbar2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Toolbar2.TextToControlDistance = 0
        Me.LayoutControlItem_Toolbar2.TextVisible = False
        '
        'LayoutControlItem_Database
        '
        Me.LayoutControlItem_Database.Control = Me.CheckedListBoxControl_Database
        Me.LayoutControlItem_Database.CustomizationFormText = "Below is a list of tables in the database that contain data. Select the tables t" & _
    "hat you require."
        Me.LayoutControlItem_Database.Location = New System.Drawing.Point(0, 41)
        Me.LayoutControlItem_Database.Name = "LayoutControlItem_Database"
        Me.LayoutControlItem_Database.Size = New System.Drawing.Size(556, 259)
        Me.LayoutControlItem_Database.Text = "Database"
        Me.LayoutControlItem_Database.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Database.TextToControlDistance = 0
        Me.LayoutControlItem_Database.TextVisible = False
        '
        'BarButtonItem_None_Database
        '
        Me.BarButtonItem_None_Database.Caption = "Select None"
        Me.BarButtonItem_None_Database.Glyph = My.Resources.Resources.Cross_Disabled_24x24
        Me.BarButtonItem_None_Database.Id = 2
        Me.BarButtonItem_None_Database.Name = "BarButtonItem_None_Database"
        Me.BarButtonItem_None_Database.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'DialogImportProjectWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 505)
        Me.Controls.Add(Me.WizardControl_ProjectMerge)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogImportProjectWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project Import Wizard"
        CType(Me.WizardControl_ProjectMerge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl_ProjectMerge.ResumeLayout(False)
        Me.CompletionWizardPage_ProjectMerge.ResumeLayout(False)
        CType(Me.PictureEdit_MXBusiness4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager_Import, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WelcomeWizardPage_ProjectMerge.ResumeLayout(False)
        CType(Me.PictureEdit_MXBusiness1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage_SelectProject.ResumeLayout(False)
        CType(Me.LayoutControl_ProjectMerge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_ProjectMerge.ResumeLayout(False)
        CType(Me.TextEdit_Version.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_ScaleType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_ProjectName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_CustomerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit_ProjectFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_ProjectFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ProjectFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_CustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ProjectName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage_SelectData.ResumeLayout(False)
        CType(Me.LayoutControl_Database, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Database.ResumeLayout(False)
        CType(Me.CheckedListBoxControl_Database, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Database, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_DatabaseTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Toolbar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Database, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WizardControl_ProjectMerge As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WelcomeWizardPage_ProjectMerge As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPage_SelectProject As DevExpress.XtraWizard.WizardPage
    Friend WithEvents CompletionWizardPage_ProjectMerge As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents LabelControl_Introduction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit_MXBusiness1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl_Complete As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit_MXBusiness4 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LayoutControl_ProjectMerge As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ButtonEdit_ProjectFile As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem_ProjectFile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TextEdit_ProjectName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_CustomerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem_CustomerName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_ProjectName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup_ProjectFile As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TextEdit_Version As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_ScaleType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup_Details As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents WizardPage_SelectData As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LayoutControl_Database As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents StandaloneBarDockControl_Database As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents CheckedListBoxControl_Database As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LayoutControlGroup_Database As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup_DatabaseTables As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Toolbar2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Database As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BarManager_Import As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem_None_Database As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar_Selection As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem_SelectNone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem_SelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RichEditControl_ImportProblems As DevExpress.XtraRichEdit.RichEditControl
End Class
