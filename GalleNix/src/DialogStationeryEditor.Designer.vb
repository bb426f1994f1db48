<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogStationeryEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogStationeryEditor))
        Me.StationeryBindingSource = New System.Windows.Forms.BindingSource()
        Me.GroupControl_Details = New DevExpress.XtraEditors.GroupControl()
        Me.LayoutControl_Details = New DevExpress.XtraLayout.LayoutControl()
        Me.ButtonEdit_Image = New DevExpress.XtraEditors.ButtonEdit()
        Me.TextEdit_Name = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_RollWidth = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton_Update = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEdit_LabelHeight = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_MarginLeft = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEdit_Gap = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_MarginRight = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit_Continous = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup_Stationery = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Name = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_RollWidth = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_LM = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.LayoutControlItem_Image = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Continous = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator2 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.LayoutControlItem_Cancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Update = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_LabelHeight = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_RM = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Gap = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StationeryItemsBindingSource = New System.Windows.Forms.BindingSource()
        Me.SimpleButton_New = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControl_Grid = New DevExpress.XtraLayout.LayoutControl()
        Me.GridControl_Stationery = New DevExpress.XtraGrid.GridControl()
        Me.GridView_Stationery = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRollWidth = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLabelHeight = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SimpleButton_Delete = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Edit = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup_Grid = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Grid = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_New = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Import = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Delete = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GroupControl_Grid = New DevExpress.XtraEditors.GroupControl()
        Me.OpenFileDialog_Import = New System.Windows.Forms.OpenFileDialog()
        Me.SimpleButton_Done = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.StationeryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_Details.SuspendLayout()
        CType(Me.LayoutControl_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Details.SuspendLayout()
        CType(Me.ButtonEdit_Image.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_Name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_RollWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_LabelHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_MarginLeft.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_Gap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_MarginRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_Continous.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Stationery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_RollWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_LM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Continous, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Update, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_LabelHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_RM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Gap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StationeryItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Grid.SuspendLayout()
        CType(Me.GridControl_Stationery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_Stationery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_New, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Import, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_Grid.SuspendLayout()
        Me.SuspendLayout()
        '
        'StationeryBindingSource
        '
        Me.StationeryBindingSource.DataSource = GetType(GalleNix.Stationery)
        '
        'GroupControl_Details
        '
        Me.GroupControl_Details.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl_Details.Controls.Add(Me.LayoutControl_Details)
        Me.GroupControl_Details.Enabled = False
        Me.GroupControl_Details.Location = New System.Drawing.Point(388, 12)
        Me.GroupControl_Details.Name = "GroupControl_Details"
        Me.GroupControl_Details.Size = New System.Drawing.Size(323, 251)
        Me.GroupControl_Details.TabIndex = 2
        Me.GroupControl_Details.Text = "DETAILS"
        '
        'LayoutControl_Details
        '
        Me.LayoutControl_Details.AllowCustomization = False
        Me.LayoutControl_Details.Controls.Add(Me.ButtonEdit_Image)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_Name)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_RollWidth)
        Me.LayoutControl_Details.Controls.Add(Me.SimpleButton_Update)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_LabelHeight)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_MarginLeft)
        Me.LayoutControl_Details.Controls.Add(Me.SimpleButton_Cancel)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_Gap)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_MarginRight)
        Me.LayoutControl_Details.Controls.Add(Me.CheckEdit_Continous)
        Me.LayoutControl_Details.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Details.Location = New System.Drawing.Point(2, 20)
        Me.LayoutControl_Details.Name = "LayoutControl_Details"
        Me.LayoutControl_Details.OptionsView.HighlightFocusedItem = True
        Me.LayoutControl_Details.Root = Me.LayoutControlGroup_Stationery
        Me.LayoutControl_Details.Size = New System.Drawing.Size(319, 229)
        Me.LayoutControl_Details.TabIndex = 6
        Me.LayoutControl_Details.Text = "LayoutControl1"
        '
        'ButtonEdit_Image
        '
        Me.ButtonEdit_Image.Location = New System.Drawing.Point(79, 150)
        Me.ButtonEdit_Image.Name = "ButtonEdit_Image"
        Me.ButtonEdit_Image.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit_Image.Size = New System.Drawing.Size(236, 20)
        Me.ButtonEdit_Image.StyleController = Me.LayoutControl_Details
        Me.ButtonEdit_Image.TabIndex = 10
        '
        'TextEdit_Name
        '
        Me.TextEdit_Name.Location = New System.Drawing.Point(79, 4)
        Me.TextEdit_Name.Name = "TextEdit_Name"
        Me.TextEdit_Name.Size = New System.Drawing.Size(236, 20)
        Me.TextEdit_Name.StyleController = Me.LayoutControl_Details
        Me.TextEdit_Name.TabIndex = 4
        '
        'TextEdit_RollWidth
        '
        Me.TextEdit_RollWidth.Location = New System.Drawing.Point(79, 28)
        Me.TextEdit_RollWidth.Name = "TextEdit_RollWidth"
        Me.TextEdit_RollWidth.Properties.Mask.BeepOnError = True
        Me.TextEdit_RollWidth.Properties.Mask.EditMask = "f"
        Me.TextEdit_RollWidth.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_RollWidth.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_RollWidth.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_RollWidth.Size = New System.Drawing.Size(236, 20)
        Me.TextEdit_RollWidth.StyleController = Me.LayoutControl_Details
        Me.TextEdit_RollWidth.TabIndex = 5
        '
        'SimpleButton_Update
        '
        Me.SimpleButton_Update.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Update.Location = New System.Drawing.Point(162, 199)
        Me.SimpleButton_Update.Name = "SimpleButton_Update"
        Me.SimpleButton_Update.Size = New System.Drawing.Size(153, 22)
        Me.SimpleButton_Update.StyleController = Me.LayoutControl_Details
        Me.SimpleButton_Update.TabIndex = 13
        Me.SimpleButton_Update.Text = "UPDATE"
        '
        'TextEdit_LabelHeight
        '
        Me.TextEdit_LabelHeight.Location = New System.Drawing.Point(79, 52)
        Me.TextEdit_LabelHeight.Name = "TextEdit_LabelHeight"
        Me.TextEdit_LabelHeight.Properties.Mask.BeepOnError = True
        Me.TextEdit_LabelHeight.Properties.Mask.EditMask = "f"
        Me.TextEdit_LabelHeight.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_LabelHeight.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_LabelHeight.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_LabelHeight.Size = New System.Drawing.Size(236, 20)
        Me.TextEdit_LabelHeight.StyleController = Me.LayoutControl_Details
        Me.TextEdit_LabelHeight.TabIndex = 6
        '
        'TextEdit_MarginLeft
        '
        Me.TextEdit_MarginLeft.Location = New System.Drawing.Point(79, 78)
        Me.TextEdit_MarginLeft.Name = "TextEdit_MarginLeft"
        Me.TextEdit_MarginLeft.Properties.Mask.BeepOnError = True
        Me.TextEdit_MarginLeft.Properties.Mask.EditMask = "f"
        Me.TextEdit_MarginLeft.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_MarginLeft.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_MarginLeft.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_MarginLeft.Size = New System.Drawing.Size(236, 20)
        Me.TextEdit_MarginLeft.StyleController = Me.LayoutControl_Details
        Me.TextEdit_MarginLeft.TabIndex = 7
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(4, 199)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(154, 22)
        Me.SimpleButton_Cancel.StyleController = Me.LayoutControl_Details
        Me.SimpleButton_Cancel.TabIndex = 12
        Me.SimpleButton_Cancel.Text = "CANCEL"
        '
        'TextEdit_Gap
        '
        Me.TextEdit_Gap.Location = New System.Drawing.Point(79, 126)
        Me.TextEdit_Gap.Name = "TextEdit_Gap"
        Me.TextEdit_Gap.Properties.Mask.BeepOnError = True
        Me.TextEdit_Gap.Properties.Mask.EditMask = "f"
        Me.TextEdit_Gap.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_Gap.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_Gap.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_Gap.Size = New System.Drawing.Size(236, 20)
        Me.TextEdit_Gap.StyleController = Me.LayoutControl_Details
        Me.TextEdit_Gap.TabIndex = 9
        '
        'TextEdit_MarginRight
        '
        Me.TextEdit_MarginRight.Location = New System.Drawing.Point(79, 102)
        Me.TextEdit_MarginRight.Name = "TextEdit_MarginRight"
        Me.TextEdit_MarginRight.Properties.Mask.BeepOnError = True
        Me.TextEdit_MarginRight.Properties.Mask.EditMask = "f"
        Me.TextEdit_MarginRight.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_MarginRight.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_MarginRight.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_MarginRight.Size = New System.Drawing.Size(236, 20)
        Me.TextEdit_MarginRight.StyleController = Me.LayoutControl_Details
        Me.TextEdit_MarginRight.TabIndex = 8
        '
        'CheckEdit_Continous
        '
        Me.CheckEdit_Continous.Location = New System.Drawing.Point(79, 176)
        Me.CheckEdit_Continous.Name = "CheckEdit_Continous"
        Me.CheckEdit_Continous.Properties.Caption = ""
        Me.CheckEdit_Continous.Size = New System.Drawing.Size(236, 19)
        Me.CheckEdit_Continous.StyleController = Me.LayoutControl_Details
        Me.CheckEdit_Continous.TabIndex = 11
        '
        'LayoutControlGroup_Stationery
        '
        Me.LayoutControlGroup_Stationery.CustomizationFormText = "LayoutControlGroup_Root"
        Me.LayoutControlGroup_Stationery.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Stationery.GroupBordersVisible = False
        Me.LayoutControlGroup_Stationery.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Name, Me.LayoutControlItem_RollWidth, Me.LayoutControlItem_LM, Me.SimpleSeparator1, Me.LayoutControlItem_Image, Me.LayoutControlItem_Continous, Me.SimpleSeparator2, Me.LayoutControlItem_Cancel, Me.LayoutControlItem_Update, Me.LayoutControlItem_LabelHeight, Me.LayoutControlItem_RM, Me.LayoutControlItem_Gap})
        Me.LayoutControlGroup_Stationery.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Stationery.Name = "LayoutControlGroup_Stationery"
        Me.LayoutControlGroup_Stationery.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup_Stationery.Size = New System.Drawing.Size(319, 229)
        Me.LayoutControlGroup_Stationery.Text = "Stationery"
        Me.LayoutControlGroup_Stationery.TextVisible = False
        '
        'LayoutControlItem_Name
        '
        Me.LayoutControlItem_Name.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_Name.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_Name.Control = Me.TextEdit_Name
        Me.LayoutControlItem_Name.CustomizationFormText = "Name"
        Me.LayoutControlItem_Name.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Name.Name = "LayoutControlItem_Name"
        Me.LayoutControlItem_Name.Size = New System.Drawing.Size(315, 24)
        Me.LayoutControlItem_Name.Text = "Name"
        Me.LayoutControlItem_Name.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem_RollWidth
        '
        Me.LayoutControlItem_RollWidth.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_RollWidth.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_RollWidth.Control = Me.TextEdit_RollWidth
        Me.LayoutControlItem_RollWidth.CustomizationFormText = "Roll Width"
        Me.LayoutControlItem_RollWidth.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem_RollWidth.Name = "LayoutControlItem_RollWidth"
        Me.LayoutControlItem_RollWidth.Size = New System.Drawing.Size(315, 24)
        Me.LayoutControlItem_RollWidth.Text = "Roll Width"
        Me.LayoutControlItem_RollWidth.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem_LM
        '
        Me.LayoutControlItem_LM.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_LM.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_LM.Control = Me.TextEdit_MarginLeft
        Me.LayoutControlItem_LM.CustomizationFormText = "Margin Left"
        Me.LayoutControlItem_LM.Location = New System.Drawing.Point(0, 74)
        Me.LayoutControlItem_LM.Name = "LayoutControlItem_LM"
        Me.LayoutControlItem_LM.Size = New System.Drawing.Size(315, 24)
        Me.LayoutControlItem_LM.Text = "Margin Left"
        Me.LayoutControlItem_LM.TextSize = New System.Drawing.Size(72, 13)
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.CustomizationFormText = "SimpleSeparator1"
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 72)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(315, 2)
        '
        'LayoutControlItem_Image
        '
        Me.LayoutControlItem_Image.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_Image.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_Image.Control = Me.ButtonEdit_Image
        Me.LayoutControlItem_Image.CustomizationFormText = "Image"
        Me.LayoutControlItem_Image.Location = New System.Drawing.Point(0, 146)
        Me.LayoutControlItem_Image.Name = "LayoutControlItem_Image"
        Me.LayoutControlItem_Image.Size = New System.Drawing.Size(315, 24)
        Me.LayoutControlItem_Image.Text = "Image"
        Me.LayoutControlItem_Image.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem_Continous
        '
        Me.LayoutControlItem_Continous.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_Continous.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_Continous.Control = Me.CheckEdit_Continous
        Me.LayoutControlItem_Continous.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem_Continous.Location = New System.Drawing.Point(0, 172)
        Me.LayoutControlItem_Continous.Name = "LayoutControlItem_Continous"
        Me.LayoutControlItem_Continous.Size = New System.Drawing.Size(315, 23)
        Me.LayoutControlItem_Continous.Text = "Continuous"
        Me.LayoutControlItem_Continous.TextSize = New System.Drawing.Size(72, 13)
        '
        'SimpleSeparator2
        '
        Me.SimpleSeparator2.AllowHotTrack = False
        Me.SimpleSeparator2.CustomizationFormText = "SimpleSeparator2"
        Me.SimpleSeparator2.Location = New System.Drawing.Point(0, 170)
        Me.SimpleSeparator2.Name = "SimpleSeparator2"
        Me.SimpleSeparator2.Size = New System.Drawing.Size(315, 2)
        '
        'LayoutControlItem_Cancel
        '
        Me.LayoutControlItem_Cancel.Control = Me.SimpleButton_Cancel
        Me.LayoutControlItem_Cancel.ControlAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.LayoutControlItem_Cancel.Location = New System.Drawing.Point(0, 195)
        Me.LayoutControlItem_Cancel.Name = "LayoutControlItem_Cancel"
        Me.LayoutControlItem_Cancel.Size = New System.Drawing.Size(158, 30)
        Me.LayoutControlItem_Cancel.Text = "CANCEL"
        Me.LayoutControlItem_Cancel.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Cancel.TextVisible = False
        '
        'LayoutControlItem_Update
        '
        Me.LayoutControlItem_Update.Control = Me.SimpleButton_Update
        Me.LayoutControlItem_Update.ControlAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.LayoutControlItem_Update.Location = New System.Drawing.Point(158, 195)
        Me.LayoutControlItem_Update.Name = "LayoutControlItem_Update"
        Me.LayoutControlItem_Update.Size = New System.Drawing.Size(157, 30)
        Me.LayoutControlItem_Update.Text = "UPDATE"
        Me.LayoutControlItem_Update.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Update.TextVisible = False
        '
        'LayoutControlItem_LabelHeight
        '
        Me.LayoutControlItem_LabelHeight.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_LabelHeight.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_LabelHeight.Control = Me.TextEdit_LabelHeight
        Me.LayoutControlItem_LabelHeight.CustomizationFormText = "Label Height"
        Me.LayoutControlItem_LabelHeight.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem_LabelHeight.Name = "LayoutControlItem_LabelHeight"
        Me.LayoutControlItem_LabelHeight.Size = New System.Drawing.Size(315, 24)
        Me.LayoutControlItem_LabelHeight.Text = "Label Height"
        Me.LayoutControlItem_LabelHeight.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem_RM
        '
        Me.LayoutControlItem_RM.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_RM.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_RM.Control = Me.TextEdit_MarginRight
        Me.LayoutControlItem_RM.CustomizationFormText = "Margin Right"
        Me.LayoutControlItem_RM.Location = New System.Drawing.Point(0, 98)
        Me.LayoutControlItem_RM.Name = "LayoutControlItem_RM"
        Me.LayoutControlItem_RM.Size = New System.Drawing.Size(315, 24)
        Me.LayoutControlItem_RM.Text = "Margin Right"
        Me.LayoutControlItem_RM.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem_Gap
        '
        Me.LayoutControlItem_Gap.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_Gap.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_Gap.Control = Me.TextEdit_Gap
        Me.LayoutControlItem_Gap.CustomizationFormText = "Gap"
        Me.LayoutControlItem_Gap.Location = New System.Drawing.Point(0, 122)
        Me.LayoutControlItem_Gap.Name = "LayoutControlItem_Gap"
        Me.LayoutControlItem_Gap.Size = New System.Drawing.Size(315, 24)
        Me.LayoutControlItem_Gap.Text = "Gap"
        Me.LayoutControlItem_Gap.TextSize = New System.Drawing.Size(72, 13)
        '
        'StationeryItemsBindingSource
        '
        Me.StationeryItemsBindingSource.DataMember = "StationeryItems"
        Me.StationeryItemsBindingSource.DataSource = Me.StationeryBindingSource
        '
        'SimpleButton_New
        '
        Me.SimpleButton_New.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_New.Location = New System.Drawing.Point(4, 203)
        Me.SimpleButton_New.Name = "SimpleButton_New"
        Me.SimpleButton_New.Size = New System.Drawing.Size(121, 22)
        Me.SimpleButton_New.StyleController = Me.LayoutControl_Grid
        Me.SimpleButton_New.TabIndex = 1
        Me.SimpleButton_New.Text = "NEW"
        '
        'LayoutControl_Grid
        '
        Me.LayoutControl_Grid.AllowCustomization = False
        Me.LayoutControl_Grid.Controls.Add(Me.GridControl_Stationery)
        Me.LayoutControl_Grid.Controls.Add(Me.SimpleButton_New)
        Me.LayoutControl_Grid.Controls.Add(Me.SimpleButton_Delete)
        Me.LayoutControl_Grid.Controls.Add(Me.SimpleButton_Edit)
        Me.LayoutControl_Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Grid.Location = New System.Drawing.Point(2, 20)
        Me.LayoutControl_Grid.Name = "LayoutControl_Grid"
        Me.LayoutControl_Grid.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(436, 63, 250, 350)
        Me.LayoutControl_Grid.Root = Me.LayoutControlGroup_Grid
        Me.LayoutControl_Grid.Size = New System.Drawing.Size(368, 229)
        Me.LayoutControl_Grid.TabIndex = 6
        Me.LayoutControl_Grid.Text = "Stationery Items"
        '
        'GridControl_Stationery
        '
        Me.GridControl_Stationery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl_Stationery.DataSource = Me.StationeryItemsBindingSource
        Me.GridControl_Stationery.Location = New System.Drawing.Point(4, 4)
        Me.GridControl_Stationery.MainView = Me.GridView_Stationery
        Me.GridControl_Stationery.Name = "GridControl_Stationery"
        Me.GridControl_Stationery.Size = New System.Drawing.Size(360, 195)
        Me.GridControl_Stationery.TabIndex = 0
        Me.GridControl_Stationery.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_Stationery})
        '
        'GridView_Stationery
        '
        Me.GridView_Stationery.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Stationery.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView_Stationery.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Stationery.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView_Stationery.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colName, Me.colRollWidth, Me.colLabelHeight})
        Me.GridView_Stationery.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView_Stationery.GridControl = Me.GridControl_Stationery
        Me.GridView_Stationery.Name = "GridView_Stationery"
        Me.GridView_Stationery.OptionsBehavior.Editable = False
        Me.GridView_Stationery.OptionsBehavior.FocusLeaveOnTab = True
        Me.GridView_Stationery.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_Stationery.OptionsCustomization.AllowFilter = False
        Me.GridView_Stationery.OptionsCustomization.AllowGroup = False
        Me.GridView_Stationery.OptionsMenu.EnableColumnMenu = False
        Me.GridView_Stationery.OptionsMenu.EnableFooterMenu = False
        Me.GridView_Stationery.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView_Stationery.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView_Stationery.OptionsNavigation.UseTabKey = False
        Me.GridView_Stationery.OptionsView.ColumnAutoWidth = False
        Me.GridView_Stationery.OptionsView.ShowGroupPanel = False
        '
        'colName
        '
        Me.colName.Caption = "NAME"
        Me.colName.FieldName = "Name"
        Me.colName.Name = "colName"
        Me.colName.OptionsColumn.AllowEdit = False
        Me.colName.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colName.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colName.OptionsColumn.AllowMove = False
        Me.colName.OptionsColumn.ReadOnly = True
        Me.colName.Visible = True
        Me.colName.VisibleIndex = 0
        Me.colName.Width = 121
        '
        'colRollWidth
        '
        Me.colRollWidth.AppearanceCell.Options.UseTextOptions = True
        Me.colRollWidth.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRollWidth.Caption = "ROLL WIDTH"
        Me.colRollWidth.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colRollWidth.FieldName = "RollWidth"
        Me.colRollWidth.Name = "colRollWidth"
        Me.colRollWidth.OptionsColumn.AllowEdit = False
        Me.colRollWidth.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRollWidth.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRollWidth.OptionsColumn.AllowMove = False
        Me.colRollWidth.OptionsColumn.ReadOnly = True
        Me.colRollWidth.Visible = True
        Me.colRollWidth.VisibleIndex = 1
        Me.colRollWidth.Width = 79
        '
        'colLabelHeight
        '
        Me.colLabelHeight.AppearanceCell.Options.UseTextOptions = True
        Me.colLabelHeight.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLabelHeight.Caption = "LABEL HEIGHT"
        Me.colLabelHeight.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colLabelHeight.FieldName = "LabelHeight"
        Me.colLabelHeight.Name = "colLabelHeight"
        Me.colLabelHeight.OptionsColumn.AllowEdit = False
        Me.colLabelHeight.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLabelHeight.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLabelHeight.OptionsColumn.AllowMove = False
        Me.colLabelHeight.OptionsColumn.ReadOnly = True
        Me.colLabelHeight.Visible = True
        Me.colLabelHeight.VisibleIndex = 2
        Me.colLabelHeight.Width = 79
        '
        'SimpleButton_Delete
        '
        Me.SimpleButton_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Delete.Enabled = False
        Me.SimpleButton_Delete.Location = New System.Drawing.Point(252, 203)
        Me.SimpleButton_Delete.Name = "SimpleButton_Delete"
        Me.SimpleButton_Delete.Size = New System.Drawing.Size(112, 22)
        Me.SimpleButton_Delete.StyleController = Me.LayoutControl_Grid
        Me.SimpleButton_Delete.TabIndex = 3
        Me.SimpleButton_Delete.Text = "DELETE"
        '
        'SimpleButton_Edit
        '
        Me.SimpleButton_Edit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Edit.Enabled = False
        Me.SimpleButton_Edit.Location = New System.Drawing.Point(129, 203)
        Me.SimpleButton_Edit.Name = "SimpleButton_Edit"
        Me.SimpleButton_Edit.Size = New System.Drawing.Size(119, 22)
        Me.SimpleButton_Edit.StyleController = Me.LayoutControl_Grid
        Me.SimpleButton_Edit.TabIndex = 2
        Me.SimpleButton_Edit.Text = "EDIT"
        '
        'LayoutControlGroup_Grid
        '
        Me.LayoutControlGroup_Grid.CustomizationFormText = "Stationery Items"
        Me.LayoutControlGroup_Grid.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Grid.GroupBordersVisible = False
        Me.LayoutControlGroup_Grid.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Grid, Me.LayoutControlItem_New, Me.LayoutControlItem_Import, Me.LayoutControlItem_Delete})
        Me.LayoutControlGroup_Grid.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Grid.Name = "Root"
        Me.LayoutControlGroup_Grid.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup_Grid.Size = New System.Drawing.Size(368, 229)
        Me.LayoutControlGroup_Grid.Text = "Stationery Items"
        Me.LayoutControlGroup_Grid.TextVisible = False
        '
        'LayoutControlItem_Grid
        '
        Me.LayoutControlItem_Grid.Control = Me.GridControl_Stationery
        Me.LayoutControlItem_Grid.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem_Grid.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Grid.Name = "LayoutControlItem_Grid"
        Me.LayoutControlItem_Grid.Size = New System.Drawing.Size(364, 199)
        Me.LayoutControlItem_Grid.Text = "Stationery Items"
        Me.LayoutControlItem_Grid.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Grid.TextVisible = False
        '
        'LayoutControlItem_New
        '
        Me.LayoutControlItem_New.Control = Me.SimpleButton_New
        Me.LayoutControlItem_New.CustomizationFormText = "New"
        Me.LayoutControlItem_New.Location = New System.Drawing.Point(0, 199)
        Me.LayoutControlItem_New.Name = "LayoutControlItem_New"
        Me.LayoutControlItem_New.Size = New System.Drawing.Size(125, 26)
        Me.LayoutControlItem_New.Text = "New"
        Me.LayoutControlItem_New.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_New.TextVisible = False
        '
        'LayoutControlItem_Import
        '
        Me.LayoutControlItem_Import.Control = Me.SimpleButton_Edit
        Me.LayoutControlItem_Import.CustomizationFormText = "Import"
        Me.LayoutControlItem_Import.Location = New System.Drawing.Point(125, 199)
        Me.LayoutControlItem_Import.Name = "LayoutControlItem_Import"
        Me.LayoutControlItem_Import.Size = New System.Drawing.Size(123, 26)
        Me.LayoutControlItem_Import.Text = "Import"
        Me.LayoutControlItem_Import.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Import.TextVisible = False
        '
        'LayoutControlItem_Delete
        '
        Me.LayoutControlItem_Delete.Control = Me.SimpleButton_Delete
        Me.LayoutControlItem_Delete.CustomizationFormText = "Delete"
        Me.LayoutControlItem_Delete.Location = New System.Drawing.Point(248, 199)
        Me.LayoutControlItem_Delete.MinSize = New System.Drawing.Size(51, 26)
        Me.LayoutControlItem_Delete.Name = "LayoutControlItem_Delete"
        Me.LayoutControlItem_Delete.Size = New System.Drawing.Size(116, 26)
        Me.LayoutControlItem_Delete.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem_Delete.Text = "Delete"
        Me.LayoutControlItem_Delete.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Delete.TextVisible = False
        '
        'GroupControl_Grid
        '
        Me.GroupControl_Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl_Grid.Controls.Add(Me.LayoutControl_Grid)
        Me.GroupControl_Grid.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl_Grid.Name = "GroupControl_Grid"
        Me.GroupControl_Grid.Size = New System.Drawing.Size(372, 251)
        Me.GroupControl_Grid.TabIndex = 21
        Me.GroupControl_Grid.Text = "STATIONERY ITEMS"
        '
        'OpenFileDialog_Import
        '
        Me.OpenFileDialog_Import.Filter = "ALL SUPPORTED TYPES|*.BMP;*.JPG;*.JPEG;*.GIF|BITMAPS|*.BMP|JPEGS|*.JPG;*.JPEG|GIF" &
    "s|*.gif"
        Me.OpenFileDialog_Import.Title = "SELECT IMAGE"
        '
        'SimpleButton_Done
        '
        Me.SimpleButton_Done.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Done.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_Done.Location = New System.Drawing.Point(636, 269)
        Me.SimpleButton_Done.Name = "SimpleButton_Done"
        Me.SimpleButton_Done.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Done.TabIndex = 22
        Me.SimpleButton_Done.Text = "DONE"
        '
        'DialogStationeryEditor
        '
        Me.AcceptButton = Me.SimpleButton_Done
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton_Done
        Me.ClientSize = New System.Drawing.Size(723, 304)
        Me.Controls.Add(Me.SimpleButton_Done)
        Me.Controls.Add(Me.GroupControl_Grid)
        Me.Controls.Add(Me.GroupControl_Details)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogStationeryEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "STATIONERY EDITOR"
        CType(Me.StationeryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl_Details, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_Details.ResumeLayout(False)
        CType(Me.LayoutControl_Details, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Details.ResumeLayout(False)
        CType(Me.ButtonEdit_Image.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_Name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_RollWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_LabelHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_MarginLeft.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_Gap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_MarginRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_Continous.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Stationery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_RollWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_LM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Continous, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Update, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_LabelHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_RM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Gap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StationeryItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Grid.ResumeLayout(False)
        CType(Me.GridControl_Stationery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_Stationery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_New, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Import, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_Grid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl_Details As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextEdit_MarginRight As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_MarginLeft As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_LabelHeight As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEdit_Continous As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TextEdit_RollWidth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_Name As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton_Update As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit_Gap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton_New As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Delete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents StationeryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GridControl_Stationery As DevExpress.XtraGrid.GridControl
    Friend WithEvents StationeryItemsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GridView_Stationery As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRollWidth As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLabelHeight As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton_Edit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl_Grid As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonEdit_Image As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents OpenFileDialog_Import As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SimpleButton_Done As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControl_Details As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Stationery As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Name As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_RollWidth As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_LabelHeight As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_LM As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_RM As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Gap As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents LayoutControlItem_Image As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Continous As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator2 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents LayoutControlItem_Cancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Update As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControl_Grid As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Grid As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Grid As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_New As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Import As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Delete As DevExpress.XtraLayout.LayoutControlItem
End Class
