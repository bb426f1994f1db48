<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogFirstRunWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogFirstRunWizard))
        Me.ImageList_Main = New System.Windows.Forms.ImageList(Me.components)
        Me.WizardPage_Project = New DevExpress.XtraWizard.WizardPage()
        Me.PictureEdit_MXBusiness2 = New DevExpress.XtraEditors.PictureEdit()
        Me.RadioGroup_Project = New DevExpress.XtraEditors.RadioGroup()
        Me.CompletionWizardPage_FirstRun = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.PictureEdit_MXBusiness4 = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl_Complete = New DevExpress.XtraEditors.LabelControl()
        Me.WelcomeWizardPage_FirstRun = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.PictureEdit_MXBusiness1 = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl_Introduction = New DevExpress.XtraEditors.LabelControl()
        Me.WizardControl_FirstRun = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPage_FromScale = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControl_FromScale = New DevExpress.XtraLayout.LayoutControl()
        Me.SimpleButton_Rescan = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEdit_IPAddress = New DevExpress.XtraEditors.TextEdit()
        Me.TreeView_DetectedScales = New System.Windows.Forms.TreeView()
        Me.SimpleButton_Detect = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup_FromScale = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_Scales2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Scales = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup_Detect = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_IP = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPage_ConfigureApplication = New DevExpress.XtraWizard.WizardPage()
        Me.PictureEdit_MXBusiness3 = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl_Configure2 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton_Schedules = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Settings = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Networks = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl_Configure = New DevExpress.XtraEditors.LabelControl()
        Me.WizardPage_Project.SuspendLayout()
        CType(Me.PictureEdit_MXBusiness2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup_Project.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CompletionWizardPage_FirstRun.SuspendLayout()
        CType(Me.PictureEdit_MXBusiness4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WelcomeWizardPage_FirstRun.SuspendLayout()
        CType(Me.PictureEdit_MXBusiness1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WizardControl_FirstRun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl_FirstRun.SuspendLayout()
        Me.WizardPage_FromScale.SuspendLayout()
        CType(Me.LayoutControl_FromScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_FromScale.SuspendLayout()
        CType(Me.TextEdit_IPAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_FromScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Scales2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Scales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Detect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_IP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage_ConfigureApplication.SuspendLayout()
        CType(Me.PictureEdit_MXBusiness3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList_Main
        '
        Me.ImageList_Main.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList_Main.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList_Main.TransparentColor = System.Drawing.Color.Transparent
        '
        'WizardPage_Project
        '
        Me.WizardPage_Project.Controls.Add(Me.PictureEdit_MXBusiness2)
        Me.WizardPage_Project.Controls.Add(Me.RadioGroup_Project)
        Me.WizardPage_Project.DescriptionText = "Select how you want to setup your initial MXBusiness Data"
        Me.WizardPage_Project.Name = "WizardPage_Project"
        Me.WizardPage_Project.Size = New System.Drawing.Size(576, 262)
        Me.WizardPage_Project.Text = "Data Setup"
        '
        'PictureEdit_MXBusiness2
        '
        Me.PictureEdit_MXBusiness2.EditValue = My.Resources.Resources.ZALVIRIO_Splash
        Me.PictureEdit_MXBusiness2.Location = New System.Drawing.Point(446, 212)
        Me.PictureEdit_MXBusiness2.Name = "PictureEdit_MXBusiness2"
        Me.PictureEdit_MXBusiness2.Properties.AllowFocused = False
        Me.PictureEdit_MXBusiness2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit_MXBusiness2.Properties.ReadOnly = True
        Me.PictureEdit_MXBusiness2.Properties.ShowMenu = False
        Me.PictureEdit_MXBusiness2.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit_MXBusiness2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit_MXBusiness2.Size = New System.Drawing.Size(131, 51)
        Me.PictureEdit_MXBusiness2.TabIndex = 6
        '
        'RadioGroup_Project
        '
        Me.RadioGroup_Project.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadioGroup_Project.Location = New System.Drawing.Point(0, 0)
        Me.RadioGroup_Project.Name = "RadioGroup_Project"
        Me.RadioGroup_Project.Properties.Appearance.Options.UseTextOptions = True
        Me.RadioGroup_Project.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.RadioGroup_Project.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup_Project.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.RadioGroup_Project.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Create data manually (Please obtain a Test Report from the scale as you will need type and version information)"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Create data from a scale"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Import a project")})
        Me.RadioGroup_Project.Size = New System.Drawing.Size(576, 126)
        Me.RadioGroup_Project.TabIndex = 5
        '
        'CompletionWizardPage_FirstRun
        '
        Me.CompletionWizardPage_FirstRun.AllowBack = False
        Me.CompletionWizardPage_FirstRun.AllowCancel = False
        Me.CompletionWizardPage_FirstRun.AllowNext = False
        Me.CompletionWizardPage_FirstRun.Controls.Add(Me.PictureEdit_MXBusiness4)
        Me.CompletionWizardPage_FirstRun.Controls.Add(Me.LabelControl_Complete)
        Me.CompletionWizardPage_FirstRun.Name = "CompletionWizardPage_FirstRun"
        Me.CompletionWizardPage_FirstRun.Size = New System.Drawing.Size(576, 262)
        Me.CompletionWizardPage_FirstRun.Text = "Setup Complete"
        '
        'PictureEdit_MXBusiness4
        '
        Me.PictureEdit_MXBusiness4.EditValue = My.Resources.Resources.ZALVIRIO_Splash
        Me.PictureEdit_MXBusiness4.Location = New System.Drawing.Point(446, 212)
        Me.PictureEdit_MXBusiness4.Name = "PictureEdit_MXBusiness4"
        Me.PictureEdit_MXBusiness4.Properties.AllowFocused = False
        Me.PictureEdit_MXBusiness4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit_MXBusiness4.Properties.ReadOnly = True
        Me.PictureEdit_MXBusiness4.Properties.ShowMenu = False
        Me.PictureEdit_MXBusiness4.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit_MXBusiness4.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit_MXBusiness4.Size = New System.Drawing.Size(131, 51)
        Me.PictureEdit_MXBusiness4.TabIndex = 2
        '
        'LabelControl_Complete
        '
        Me.LabelControl_Complete.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl_Complete.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl_Complete.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl_Complete.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Complete.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Complete.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl_Complete.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl_Complete.Name = "LabelControl_Complete"
        Me.LabelControl_Complete.Size = New System.Drawing.Size(576, 206)
        Me.LabelControl_Complete.TabIndex = 0
        Me.LabelControl_Complete.Text = "MXBusiness has been configured successfully"
        '
        'WelcomeWizardPage_FirstRun
        '
        Me.WelcomeWizardPage_FirstRun.Controls.Add(Me.PictureEdit_MXBusiness1)
        Me.WelcomeWizardPage_FirstRun.Controls.Add(Me.LabelControl_Introduction)
        Me.WelcomeWizardPage_FirstRun.IntroductionText = ""
        Me.WelcomeWizardPage_FirstRun.Name = "WelcomeWizardPage_FirstRun"
        Me.WelcomeWizardPage_FirstRun.Size = New System.Drawing.Size(576, 262)
        Me.WelcomeWizardPage_FirstRun.Text = "Initial Setup Wizard"
        '
        'PictureEdit_MXBusiness1
        '
        Me.PictureEdit_MXBusiness1.EditValue = My.Resources.Resources.ZALVIRIO_Splash
        Me.PictureEdit_MXBusiness1.Location = New System.Drawing.Point(446, 212)
        Me.PictureEdit_MXBusiness1.Name = "PictureEdit_MXBusiness1"
        Me.PictureEdit_MXBusiness1.Properties.AllowFocused = False
        Me.PictureEdit_MXBusiness1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit_MXBusiness1.Properties.ReadOnly = True
        Me.PictureEdit_MXBusiness1.Properties.ShowMenu = False
        Me.PictureEdit_MXBusiness1.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit_MXBusiness1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit_MXBusiness1.Size = New System.Drawing.Size(131, 51)
        Me.PictureEdit_MXBusiness1.TabIndex = 1
        '
        'LabelControl_Introduction
        '
        Me.LabelControl_Introduction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl_Introduction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Introduction.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl_Introduction.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl_Introduction.Name = "LabelControl_Introduction"
        Me.LabelControl_Introduction.Size = New System.Drawing.Size(576, 164)
        Me.LabelControl_Introduction.TabIndex = 0
        Me.LabelControl_Introduction.Text = "This wizard will help you configure MXBusiness." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It wi" & _
    "ll guide you through creating a project, setting up your data and configuring yo" & _
    "ur scales"
        '
        'WizardControl_FirstRun
        '
        Me.WizardControl_FirstRun.Controls.Add(Me.WelcomeWizardPage_FirstRun)
        Me.WizardControl_FirstRun.Controls.Add(Me.CompletionWizardPage_FirstRun)
        Me.WizardControl_FirstRun.Controls.Add(Me.WizardPage_Project)
        Me.WizardControl_FirstRun.Controls.Add(Me.WizardPage_FromScale)
        Me.WizardControl_FirstRun.Controls.Add(Me.WizardPage_ConfigureApplication)
        Me.WizardControl_FirstRun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl_FirstRun.ImageWidth = 100
        Me.WizardControl_FirstRun.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl_FirstRun.Name = "WizardControl_FirstRun"
        Me.WizardControl_FirstRun.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WelcomeWizardPage_FirstRun, Me.WizardPage_Project, Me.WizardPage_FromScale, Me.WizardPage_ConfigureApplication, Me.CompletionWizardPage_FirstRun})
        Me.WizardControl_FirstRun.Size = New System.Drawing.Size(636, 424)
        Me.WizardControl_FirstRun.Text = "Initial Setup Wizard"
        Me.WizardControl_FirstRun.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WizardPage_FromScale
        '
        Me.WizardPage_FromScale.AllowNext = False
        Me.WizardPage_FromScale.Controls.Add(Me.LayoutControl_FromScale)
        Me.WizardPage_FromScale.DescriptionText = "Below is a list of all detected scales. If your scale is not in the list try to d" & _
    "etect it."
        Me.WizardPage_FromScale.Name = "WizardPage_FromScale"
        Me.WizardPage_FromScale.Size = New System.Drawing.Size(576, 262)
        Me.WizardPage_FromScale.Text = "Setup MXBusiness Data from a scale"
        '
        'LayoutControl_FromScale
        '
        Me.LayoutControl_FromScale.AllowCustomization = False
        Me.LayoutControl_FromScale.Controls.Add(Me.SimpleButton_Rescan)
        Me.LayoutControl_FromScale.Controls.Add(Me.TextEdit_IPAddress)
        Me.LayoutControl_FromScale.Controls.Add(Me.TreeView_DetectedScales)
        Me.LayoutControl_FromScale.Controls.Add(Me.SimpleButton_Detect)
        Me.LayoutControl_FromScale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_FromScale.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_FromScale.Name = "LayoutControl_FromScale"
        Me.LayoutControl_FromScale.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(413, 156, 250, 350)
        Me.LayoutControl_FromScale.Root = Me.LayoutControlGroup_FromScale
        Me.LayoutControl_FromScale.Size = New System.Drawing.Size(576, 262)
        Me.LayoutControl_FromScale.TabIndex = 0
        Me.LayoutControl_FromScale.Text = "LayoutControl1"
        '
        'SimpleButton_Rescan
        '
        Me.SimpleButton_Rescan.Location = New System.Drawing.Point(497, 158)
        Me.SimpleButton_Rescan.Name = "SimpleButton_Rescan"
        Me.SimpleButton_Rescan.Size = New System.Drawing.Size(65, 22)
        Me.SimpleButton_Rescan.StyleController = Me.LayoutControl_FromScale
        Me.SimpleButton_Rescan.TabIndex = 9
        Me.SimpleButton_Rescan.Text = "Scan"
        '
        'TextEdit_IPAddress
        '
        Me.TextEdit_IPAddress.Location = New System.Drawing.Point(69, 226)
        Me.TextEdit_IPAddress.Name = "TextEdit_IPAddress"
        Me.TextEdit_IPAddress.Properties.Mask.BeepOnError = True
        Me.TextEdit_IPAddress.Properties.Mask.EditMask = "([a-zA-Z0-9]|[a-zA-Z0-9][a-zA-Z0-9\-]{0,61}[a-zA-Z0-9])(\.([a-zA-Z0-9]|[a-zA-Z0-9" & _
    "][a-zA-Z0-9\-]{0,61}[a-zA-Z0-9]))*"
        Me.TextEdit_IPAddress.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TextEdit_IPAddress.Properties.Mask.ShowPlaceHolders = False
        Me.TextEdit_IPAddress.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_IPAddress.Size = New System.Drawing.Size(421, 20)
        Me.TextEdit_IPAddress.StyleController = Me.LayoutControl_FromScale
        Me.TextEdit_IPAddress.TabIndex = 9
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
        Me.TreeView_DetectedScales.Size = New System.Drawing.Size(548, 122)
        Me.TreeView_DetectedScales.TabIndex = 7
        '
        'SimpleButton_Detect
        '
        Me.SimpleButton_Detect.Location = New System.Drawing.Point(494, 226)
        Me.SimpleButton_Detect.Name = "SimpleButton_Detect"
        Me.SimpleButton_Detect.Size = New System.Drawing.Size(68, 22)
        Me.SimpleButton_Detect.StyleController = Me.LayoutControl_FromScale
        Me.SimpleButton_Detect.TabIndex = 8
        Me.SimpleButton_Detect.Text = "Detect"
        '
        'LayoutControlGroup_FromScale
        '
        Me.LayoutControlGroup_FromScale.CustomizationFormText = "MXBusiness"
        Me.LayoutControlGroup_FromScale.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_FromScale.GroupBordersVisible = False
        Me.LayoutControlGroup_FromScale.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_Scales2, Me.LayoutControlGroup_Detect})
        Me.LayoutControlGroup_FromScale.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_FromScale.Name = "Root"
        Me.LayoutControlGroup_FromScale.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_FromScale.Size = New System.Drawing.Size(576, 262)
        Me.LayoutControlGroup_FromScale.Text = "MXBusiness"
        Me.LayoutControlGroup_FromScale.TextVisible = False
        '
        'LayoutControlGroup_Scales2
        '
        Me.LayoutControlGroup_Scales2.CustomizationFormText = "Please select the scale which will be used to setup data in MXBusiness"
        Me.LayoutControlGroup_Scales2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Scales, Me.LayoutControlItem2, Me.EmptySpaceItem1})
        Me.LayoutControlGroup_Scales2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Scales2.Name = "LayoutControlGroup_Scales2"
        Me.LayoutControlGroup_Scales2.Size = New System.Drawing.Size(576, 194)
        Me.LayoutControlGroup_Scales2.Text = "Please select the scale which will be used to setup data in MXBusiness"
        '
        'LayoutControlItem_Scales
        '
        Me.LayoutControlItem_Scales.Control = Me.TreeView_DetectedScales
        Me.LayoutControlItem_Scales.CustomizationFormText = "Scales"
        Me.LayoutControlItem_Scales.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Scales.Name = "LayoutControlItem_Scales"
        Me.LayoutControlItem_Scales.Size = New System.Drawing.Size(552, 126)
        Me.LayoutControlItem_Scales.Text = "Scales"
        Me.LayoutControlItem_Scales.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Scales.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.SimpleButton_Rescan
        Me.LayoutControlItem2.CustomizationFormText = "Scan"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(483, 126)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(69, 26)
        Me.LayoutControlItem2.Text = "Scan"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 126)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(483, 26)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(483, 26)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(483, 26)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup_Detect
        '
        Me.LayoutControlGroup_Detect.CustomizationFormText = "Detect"
        Me.LayoutControlGroup_Detect.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_IP, Me.LayoutControlItem1})
        Me.LayoutControlGroup_Detect.Location = New System.Drawing.Point(0, 194)
        Me.LayoutControlGroup_Detect.Name = "LayoutControlGroup_Detect"
        Me.LayoutControlGroup_Detect.Size = New System.Drawing.Size(576, 68)
        Me.LayoutControlGroup_Detect.Text = "Detect"
        '
        'LayoutControlItem_IP
        '
        Me.LayoutControlItem_IP.Control = Me.TextEdit_IPAddress
        Me.LayoutControlItem_IP.CustomizationFormText = "IP Address"
        Me.LayoutControlItem_IP.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_IP.Name = "LayoutControlItem_IP"
        Me.LayoutControlItem_IP.Size = New System.Drawing.Size(480, 26)
        Me.LayoutControlItem_IP.Text = "IP Address"
        Me.LayoutControlItem_IP.TextSize = New System.Drawing.Size(52, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.SimpleButton_Detect
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(480, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(72, 26)
        Me.LayoutControlItem1.Text = "Detect"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'WizardPage_ConfigureApplication
        '
        Me.WizardPage_ConfigureApplication.Controls.Add(Me.PictureEdit_MXBusiness3)
        Me.WizardPage_ConfigureApplication.Controls.Add(Me.LabelControl_Configure2)
        Me.WizardPage_ConfigureApplication.Controls.Add(Me.SimpleButton_Schedules)
        Me.WizardPage_ConfigureApplication.Controls.Add(Me.SimpleButton_Settings)
        Me.WizardPage_ConfigureApplication.Controls.Add(Me.SimpleButton_Networks)
        Me.WizardPage_ConfigureApplication.Controls.Add(Me.LabelControl_Configure)
        Me.WizardPage_ConfigureApplication.DescriptionText = "Configure MXBusiness"
        Me.WizardPage_ConfigureApplication.Name = "WizardPage_ConfigureApplication"
        Me.WizardPage_ConfigureApplication.Size = New System.Drawing.Size(576, 262)
        Me.WizardPage_ConfigureApplication.Text = "Configure MXBusiness"
        '
        'PictureEdit_MXBusiness3
        '
        Me.PictureEdit_MXBusiness3.EditValue = My.Resources.Resources.ZALVIRIO_Splash
        Me.PictureEdit_MXBusiness3.Location = New System.Drawing.Point(446, 212)
        Me.PictureEdit_MXBusiness3.Name = "PictureEdit_MXBusiness3"
        Me.PictureEdit_MXBusiness3.Properties.AllowFocused = False
        Me.PictureEdit_MXBusiness3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit_MXBusiness3.Properties.ReadOnly = True
        Me.PictureEdit_MXBusiness3.Properties.ShowMenu = False
        Me.PictureEdit_MXBusiness3.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit_MXBusiness3.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit_MXBusiness3.Size = New System.Drawing.Size(131, 51)
        Me.PictureEdit_MXBusiness3.TabIndex = 5
        '
        'LabelControl_Configure2
        '
        Me.LabelControl_Configure2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Configure2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl_Configure2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Configure2.Location = New System.Drawing.Point(4, 158)
        Me.LabelControl_Configure2.Name = "LabelControl_Configure2"
        Me.LabelControl_Configure2.Size = New System.Drawing.Size(432, 101)
        Me.LabelControl_Configure2.TabIndex = 4
        Me.LabelControl_Configure2.Text = "When you have finished configuring the application click Next to continue..."
        '
        'SimpleButton_Schedules
        '
        Me.SimpleButton_Schedules.Appearance.Options.UseTextOptions = True
        Me.SimpleButton_Schedules.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton_Schedules.Image = My.Resources.Resources.Clock_32x32
        Me.SimpleButton_Schedules.Location = New System.Drawing.Point(389, 102)
        Me.SimpleButton_Schedules.Name = "SimpleButton_Schedules"
        Me.SimpleButton_Schedules.Size = New System.Drawing.Size(187, 49)
        Me.SimpleButton_Schedules.TabIndex = 3
        Me.SimpleButton_Schedules.Text = "Configure Scheduled Tasks"
        '
        'SimpleButton_Settings
        '
        Me.SimpleButton_Settings.Appearance.Options.UseTextOptions = True
        Me.SimpleButton_Settings.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton_Settings.Image = My.Resources.Resources.Spanner_32x32
        Me.SimpleButton_Settings.Location = New System.Drawing.Point(3, 102)
        Me.SimpleButton_Settings.Name = "SimpleButton_Settings"
        Me.SimpleButton_Settings.Size = New System.Drawing.Size(187, 49)
        Me.SimpleButton_Settings.TabIndex = 2
        Me.SimpleButton_Settings.Text = "Configure MXBusiness"
        '
        'SimpleButton_Networks
        '
        Me.SimpleButton_Networks.Appearance.Options.UseTextOptions = True
        Me.SimpleButton_Networks.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton_Networks.Image = My.Resources.Resources.Sitemap
        Me.SimpleButton_Networks.Location = New System.Drawing.Point(196, 102)
        Me.SimpleButton_Networks.Name = "SimpleButton_Networks"
        Me.SimpleButton_Networks.Size = New System.Drawing.Size(187, 49)
        Me.SimpleButton_Networks.TabIndex = 1
        Me.SimpleButton_Networks.Text = "Configure Networks"
        '
        'LabelControl_Configure
        '
        Me.LabelControl_Configure.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl_Configure.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Configure.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Configure.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl_Configure.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl_Configure.Name = "LabelControl_Configure"
        Me.LabelControl_Configure.Size = New System.Drawing.Size(576, 96)
        Me.LabelControl_Configure.TabIndex = 0
        Me.LabelControl_Configure.Text = resources.GetString("LabelControl_Configure.Text")
        '
        'DialogFirstRunWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 424)
        Me.ControlBox = False
        Me.Controls.Add(Me.WizardControl_FirstRun)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogFirstRunWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MXBusiness Startup Wizard"
        Me.WizardPage_Project.ResumeLayout(False)
        CType(Me.PictureEdit_MXBusiness2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup_Project.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompletionWizardPage_FirstRun.ResumeLayout(False)
        CType(Me.PictureEdit_MXBusiness4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WelcomeWizardPage_FirstRun.ResumeLayout(False)
        CType(Me.PictureEdit_MXBusiness1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WizardControl_FirstRun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl_FirstRun.ResumeLayout(False)
        Me.WizardPage_FromScale.ResumeLayout(False)
        CType(Me.LayoutControl_FromScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_FromScale.ResumeLayout(False)
        CType(Me.TextEdit_IPAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_FromScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Scales2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Scales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Detect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_IP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage_ConfigureApplication.ResumeLayout(False)
        CType(Me.PictureEdit_MXBusiness3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList_Main As ImageList
    Friend WithEvents WizardPage_Project As DevExpress.XtraWizard.WizardPage
    Friend WithEvents RadioGroup_Project As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents CompletionWizardPage_FirstRun As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents WelcomeWizardPage_FirstRun As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardControl_FirstRun As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WizardPage_FromScale As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LayoutControl_FromScale As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents TreeView_DetectedScales As TreeView
    Friend WithEvents LayoutControlGroup_FromScale As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup_Scales2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Scales As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleButton_Detect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TextEdit_IPAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup_Detect As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_IP As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LabelControl_Introduction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl_Complete As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WizardPage_ConfigureApplication As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl_Configure As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton_Networks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Settings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Schedules As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl_Configure2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit_MXBusiness1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit_MXBusiness2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit_MXBusiness4 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit_MXBusiness3 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents SimpleButton_Rescan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
End Class
