<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogPrinterEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogPrinterEditor))
        Me.SimpleButton_Done = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl_Grid = New DevExpress.XtraEditors.GroupControl()
        Me.LayoutControl_Grid = New DevExpress.XtraLayout.LayoutControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.PrinterItemsBindingSource = New System.Windows.Forms.BindingSource()
        Me.PrinterBindingSource = New System.Windows.Forms.BindingSource()
        Me.GridView_Printer = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colScale = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPseudonym = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SimpleButton_New = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Edit = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Delete = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup_Grid = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Grid = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_New = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Delete = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Edit = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GroupControl_Fields = New DevExpress.XtraEditors.GroupControl()
        Me.LayoutControl_Details = New DevExpress.XtraLayout.LayoutControl()
        Me.TextEdit_Name = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton_Update = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEdit_HD90 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_Pseudonym = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_Type = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_MLFH = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_Scale = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_ZZ = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_DeadspacePNPA = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_DeadSpacePSNPA = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_XX = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_CarriageWidth = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_PrinterWidth = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_PDCDR = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_PDCDL = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup_Details = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Name = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Type = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Pseudonym = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Scale = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Renderer = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_DeadSpace = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_CW = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_PDCDL = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_XX = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_MLFH = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.LayoutControlItemDeadSpace2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_PW = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_PDCDR = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_ZZ = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_HD90 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Cancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Update = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.GroupControl_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_Grid.SuspendLayout()
        CType(Me.LayoutControl_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Grid.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrinterItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrinterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_Printer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_New, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Edit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl_Fields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_Fields.SuspendLayout()
        CType(Me.LayoutControl_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Details.SuspendLayout()
        CType(Me.TextEdit_Name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_HD90.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_Pseudonym.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_Type.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_MLFH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_Scale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_ZZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_DeadspacePNPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_DeadSpacePSNPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_XX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_CarriageWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_PrinterWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_PDCDR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_PDCDL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Pseudonym, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Scale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Renderer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_DeadSpace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_CW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_PDCDL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_XX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_MLFH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemDeadSpace2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_PDCDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ZZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_HD90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Update, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton_Done
        '
        Me.SimpleButton_Done.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Done.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_Done.Location = New System.Drawing.Point(636, 437)
        Me.SimpleButton_Done.Name = "SimpleButton_Done"
        Me.SimpleButton_Done.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Done.TabIndex = 20
        Me.SimpleButton_Done.Text = "DONE"
        '
        'GroupControl_Grid
        '
        Me.GroupControl_Grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupControl_Grid.Controls.Add(Me.LayoutControl_Grid)
        Me.GroupControl_Grid.Location = New System.Drawing.Point(11, 11)
        Me.GroupControl_Grid.Name = "GroupControl_Grid"
        Me.GroupControl_Grid.Size = New System.Drawing.Size(327, 417)
        Me.GroupControl_Grid.TabIndex = 24
        Me.GroupControl_Grid.Text = "PRINTER ITEMS"
        '
        'LayoutControl_Grid
        '
        Me.LayoutControl_Grid.AllowCustomization = False
        Me.LayoutControl_Grid.Controls.Add(Me.GridControl1)
        Me.LayoutControl_Grid.Controls.Add(Me.SimpleButton_New)
        Me.LayoutControl_Grid.Controls.Add(Me.SimpleButton_Edit)
        Me.LayoutControl_Grid.Controls.Add(Me.SimpleButton_Delete)
        Me.LayoutControl_Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Grid.Location = New System.Drawing.Point(2, 20)
        Me.LayoutControl_Grid.Name = "LayoutControl_Grid"
        Me.LayoutControl_Grid.Root = Me.LayoutControlGroup_Grid
        Me.LayoutControl_Grid.Size = New System.Drawing.Size(323, 395)
        Me.LayoutControl_Grid.TabIndex = 5
        Me.LayoutControl_Grid.Text = "Printer Items"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataSource = Me.PrinterItemsBindingSource
        Me.GridControl1.Location = New System.Drawing.Point(4, 4)
        Me.GridControl1.MainView = Me.GridView_Printer
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(315, 361)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_Printer})
        '
        'PrinterItemsBindingSource
        '
        Me.PrinterItemsBindingSource.DataMember = "PrinterItems"
        Me.PrinterItemsBindingSource.DataSource = Me.PrinterBindingSource
        '
        'PrinterBindingSource
        '
        Me.PrinterBindingSource.DataSource = GetType(Printer)
        '
        'GridView_Printer
        '
        Me.GridView_Printer.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Printer.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView_Printer.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Printer.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView_Printer.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colName, Me.colScale, Me.colPseudonym})
        Me.GridView_Printer.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView_Printer.GridControl = Me.GridControl1
        Me.GridView_Printer.Name = "GridView_Printer"
        Me.GridView_Printer.OptionsBehavior.Editable = False
        Me.GridView_Printer.OptionsBehavior.FocusLeaveOnTab = True
        Me.GridView_Printer.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_Printer.OptionsCustomization.AllowFilter = False
        Me.GridView_Printer.OptionsCustomization.AllowGroup = False
        Me.GridView_Printer.OptionsMenu.EnableColumnMenu = False
        Me.GridView_Printer.OptionsMenu.EnableFooterMenu = False
        Me.GridView_Printer.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView_Printer.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView_Printer.OptionsNavigation.UseTabKey = False
        Me.GridView_Printer.OptionsView.ColumnAutoWidth = False
        Me.GridView_Printer.OptionsView.ShowGroupPanel = False
        '
        'colName
        '
        Me.colName.Caption = "NAME"
        Me.colName.FieldName = "Filename"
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
        'colScale
        '
        Me.colScale.AppearanceCell.Options.UseTextOptions = True
        Me.colScale.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colScale.Caption = "SCALE"
        Me.colScale.FieldName = "Scale"
        Me.colScale.Name = "colScale"
        Me.colScale.OptionsColumn.AllowEdit = False
        Me.colScale.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colScale.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colScale.OptionsColumn.AllowMove = False
        Me.colScale.OptionsColumn.ReadOnly = True
        Me.colScale.Visible = True
        Me.colScale.VisibleIndex = 1
        Me.colScale.Width = 79
        '
        'colPseudonym
        '
        Me.colPseudonym.AppearanceCell.Options.UseTextOptions = True
        Me.colPseudonym.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPseudonym.Caption = "PSEUDONYM"
        Me.colPseudonym.FieldName = "Pseudonym"
        Me.colPseudonym.Name = "colPseudonym"
        Me.colPseudonym.OptionsColumn.AllowEdit = False
        Me.colPseudonym.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPseudonym.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPseudonym.OptionsColumn.AllowMove = False
        Me.colPseudonym.OptionsColumn.ReadOnly = True
        Me.colPseudonym.Visible = True
        Me.colPseudonym.VisibleIndex = 2
        Me.colPseudonym.Width = 79
        '
        'SimpleButton_New
        '
        Me.SimpleButton_New.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_New.Location = New System.Drawing.Point(4, 369)
        Me.SimpleButton_New.Name = "SimpleButton_New"
        Me.SimpleButton_New.Size = New System.Drawing.Size(103, 22)
        Me.SimpleButton_New.StyleController = Me.LayoutControl_Grid
        Me.SimpleButton_New.TabIndex = 1
        Me.SimpleButton_New.Text = "NEW"
        '
        'SimpleButton_Edit
        '
        Me.SimpleButton_Edit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Edit.Enabled = False
        Me.SimpleButton_Edit.Location = New System.Drawing.Point(111, 369)
        Me.SimpleButton_Edit.Name = "SimpleButton_Edit"
        Me.SimpleButton_Edit.Size = New System.Drawing.Size(98, 22)
        Me.SimpleButton_Edit.StyleController = Me.LayoutControl_Grid
        Me.SimpleButton_Edit.TabIndex = 2
        Me.SimpleButton_Edit.Text = "EDIT"
        '
        'SimpleButton_Delete
        '
        Me.SimpleButton_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Delete.Enabled = False
        Me.SimpleButton_Delete.Location = New System.Drawing.Point(213, 369)
        Me.SimpleButton_Delete.Name = "SimpleButton_Delete"
        Me.SimpleButton_Delete.Size = New System.Drawing.Size(106, 22)
        Me.SimpleButton_Delete.StyleController = Me.LayoutControl_Grid
        Me.SimpleButton_Delete.TabIndex = 3
        Me.SimpleButton_Delete.Text = "DELETE"
        '
        'LayoutControlGroup_Grid
        '
        Me.LayoutControlGroup_Grid.CustomizationFormText = "Printer Items"
        Me.LayoutControlGroup_Grid.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Grid.GroupBordersVisible = False
        Me.LayoutControlGroup_Grid.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Grid, Me.LayoutControlItem_New, Me.LayoutControlItem_Delete, Me.LayoutControlItem_Edit})
        Me.LayoutControlGroup_Grid.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Grid.Name = "LayoutControlGroup_Grid"
        Me.LayoutControlGroup_Grid.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup_Grid.Size = New System.Drawing.Size(323, 395)
        Me.LayoutControlGroup_Grid.Text = "Printer Items"
        Me.LayoutControlGroup_Grid.TextVisible = False
        '
        'LayoutControlItem_Grid
        '
        Me.LayoutControlItem_Grid.Control = Me.GridControl1
        Me.LayoutControlItem_Grid.CustomizationFormText = "Printer Items"
        Me.LayoutControlItem_Grid.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Grid.Name = "LayoutControlItem_Grid"
        Me.LayoutControlItem_Grid.Size = New System.Drawing.Size(319, 365)
        Me.LayoutControlItem_Grid.Text = "Printer Items"
        Me.LayoutControlItem_Grid.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Grid.TextVisible = False
        '
        'LayoutControlItem_New
        '
        Me.LayoutControlItem_New.Control = Me.SimpleButton_New
        Me.LayoutControlItem_New.CustomizationFormText = "New"
        Me.LayoutControlItem_New.Location = New System.Drawing.Point(0, 365)
        Me.LayoutControlItem_New.Name = "LayoutControlItem_New"
        Me.LayoutControlItem_New.Size = New System.Drawing.Size(107, 26)
        Me.LayoutControlItem_New.Text = "New"
        Me.LayoutControlItem_New.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_New.TextVisible = False
        '
        'LayoutControlItem_Delete
        '
        Me.LayoutControlItem_Delete.Control = Me.SimpleButton_Delete
        Me.LayoutControlItem_Delete.CustomizationFormText = "Delete"
        Me.LayoutControlItem_Delete.Location = New System.Drawing.Point(209, 365)
        Me.LayoutControlItem_Delete.Name = "LayoutControlItem_Delete"
        Me.LayoutControlItem_Delete.Size = New System.Drawing.Size(110, 26)
        Me.LayoutControlItem_Delete.Text = "Delete"
        Me.LayoutControlItem_Delete.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Delete.TextVisible = False
        '
        'LayoutControlItem_Edit
        '
        Me.LayoutControlItem_Edit.Control = Me.SimpleButton_Edit
        Me.LayoutControlItem_Edit.CustomizationFormText = "Edit"
        Me.LayoutControlItem_Edit.Location = New System.Drawing.Point(107, 365)
        Me.LayoutControlItem_Edit.Name = "LayoutControlItem_Edit"
        Me.LayoutControlItem_Edit.Size = New System.Drawing.Size(102, 26)
        Me.LayoutControlItem_Edit.Text = "Edit"
        Me.LayoutControlItem_Edit.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Edit.TextVisible = False
        '
        'GroupControl_Fields
        '
        Me.GroupControl_Fields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl_Fields.Controls.Add(Me.LayoutControl_Details)
        Me.GroupControl_Fields.Enabled = False
        Me.GroupControl_Fields.Location = New System.Drawing.Point(344, 11)
        Me.GroupControl_Fields.Name = "GroupControl_Fields"
        Me.GroupControl_Fields.Size = New System.Drawing.Size(367, 417)
        Me.GroupControl_Fields.TabIndex = 23
        Me.GroupControl_Fields.Text = "DETAILS"
        '
        'LayoutControl_Details
        '
        Me.LayoutControl_Details.AllowCustomization = False
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_Name)
        Me.LayoutControl_Details.Controls.Add(Me.SimpleButton_Update)
        Me.LayoutControl_Details.Controls.Add(Me.SimpleButton_Cancel)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_HD90)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_Pseudonym)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_Type)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_MLFH)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_Scale)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit1)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_ZZ)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_DeadspacePNPA)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_DeadSpacePSNPA)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_XX)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_CarriageWidth)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_PrinterWidth)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_PDCDR)
        Me.LayoutControl_Details.Controls.Add(Me.TextEdit_PDCDL)
        Me.LayoutControl_Details.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Details.Location = New System.Drawing.Point(2, 20)
        Me.LayoutControl_Details.Name = "LayoutControl_Details"
        Me.LayoutControl_Details.OptionsView.HighlightFocusedItem = True
        Me.LayoutControl_Details.Root = Me.LayoutControlGroup_Details
        Me.LayoutControl_Details.Size = New System.Drawing.Size(363, 395)
        Me.LayoutControl_Details.TabIndex = 39
        Me.LayoutControl_Details.Text = "LayoutControl1"
        '
        'TextEdit_Name
        '
        Me.TextEdit_Name.Location = New System.Drawing.Point(122, 4)
        Me.TextEdit_Name.Name = "TextEdit_Name"
        Me.TextEdit_Name.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_Name.StyleController = Me.LayoutControl_Details
        Me.TextEdit_Name.TabIndex = 5
        '
        'SimpleButton_Update
        '
        Me.SimpleButton_Update.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Update.Location = New System.Drawing.Point(183, 366)
        Me.SimpleButton_Update.Name = "SimpleButton_Update"
        Me.SimpleButton_Update.Size = New System.Drawing.Size(176, 22)
        Me.SimpleButton_Update.StyleController = Me.LayoutControl_Details
        Me.SimpleButton_Update.TabIndex = 19
        Me.SimpleButton_Update.Text = "UPDATE"
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(4, 366)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(175, 22)
        Me.SimpleButton_Cancel.StyleController = Me.LayoutControl_Details
        Me.SimpleButton_Cancel.TabIndex = 18
        Me.SimpleButton_Cancel.Text = "CANCEL"
        '
        'TextEdit_HD90
        '
        Me.TextEdit_HD90.Location = New System.Drawing.Point(122, 222)
        Me.TextEdit_HD90.Name = "TextEdit_HD90"
        Me.TextEdit_HD90.Properties.Mask.BeepOnError = True
        Me.TextEdit_HD90.Properties.Mask.EditMask = "f"
        Me.TextEdit_HD90.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_HD90.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_HD90.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_HD90.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_HD90.StyleController = Me.LayoutControl_Details
        Me.TextEdit_HD90.TabIndex = 17
        '
        'TextEdit_Pseudonym
        '
        Me.TextEdit_Pseudonym.Location = New System.Drawing.Point(122, 52)
        Me.TextEdit_Pseudonym.Name = "TextEdit_Pseudonym"
        Me.TextEdit_Pseudonym.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_Pseudonym.StyleController = Me.LayoutControl_Details
        Me.TextEdit_Pseudonym.TabIndex = 7
        '
        'TextEdit_Type
        '
        Me.TextEdit_Type.Location = New System.Drawing.Point(122, 28)
        Me.TextEdit_Type.Name = "TextEdit_Type"
        Me.TextEdit_Type.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_Type.StyleController = Me.LayoutControl_Details
        Me.TextEdit_Type.TabIndex = 6
        '
        'TextEdit_MLFH
        '
        Me.TextEdit_MLFH.Location = New System.Drawing.Point(122, 342)
        Me.TextEdit_MLFH.Name = "TextEdit_MLFH"
        Me.TextEdit_MLFH.Properties.Mask.BeepOnError = True
        Me.TextEdit_MLFH.Properties.Mask.EditMask = "f"
        Me.TextEdit_MLFH.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_MLFH.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_MLFH.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_MLFH.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_MLFH.StyleController = Me.LayoutControl_Details
        Me.TextEdit_MLFH.TabIndex = 16
        '
        'TextEdit_Scale
        '
        Me.TextEdit_Scale.Location = New System.Drawing.Point(122, 76)
        Me.TextEdit_Scale.Name = "TextEdit_Scale"
        Me.TextEdit_Scale.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_Scale.StyleController = Me.LayoutControl_Details
        Me.TextEdit_Scale.TabIndex = 8
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(122, 100)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit1.StyleController = Me.LayoutControl_Details
        Me.TextEdit1.TabIndex = 9
        '
        'TextEdit_ZZ
        '
        Me.TextEdit_ZZ.Location = New System.Drawing.Point(122, 198)
        Me.TextEdit_ZZ.Name = "TextEdit_ZZ"
        Me.TextEdit_ZZ.Properties.Mask.BeepOnError = True
        Me.TextEdit_ZZ.Properties.Mask.EditMask = "f"
        Me.TextEdit_ZZ.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_ZZ.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_ZZ.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_ZZ.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_ZZ.StyleController = Me.LayoutControl_Details
        Me.TextEdit_ZZ.TabIndex = 15
        '
        'TextEdit_DeadspacePNPA
        '
        Me.TextEdit_DeadspacePNPA.Location = New System.Drawing.Point(122, 126)
        Me.TextEdit_DeadspacePNPA.Name = "TextEdit_DeadspacePNPA"
        Me.TextEdit_DeadspacePNPA.Properties.Mask.BeepOnError = True
        Me.TextEdit_DeadspacePNPA.Properties.Mask.EditMask = "f"
        Me.TextEdit_DeadspacePNPA.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_DeadspacePNPA.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_DeadspacePNPA.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_DeadspacePNPA.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_DeadspacePNPA.StyleController = Me.LayoutControl_Details
        Me.TextEdit_DeadspacePNPA.TabIndex = 8
        '
        'TextEdit_DeadSpacePSNPA
        '
        Me.TextEdit_DeadSpacePSNPA.Location = New System.Drawing.Point(122, 150)
        Me.TextEdit_DeadSpacePSNPA.Name = "TextEdit_DeadSpacePSNPA"
        Me.TextEdit_DeadSpacePSNPA.Properties.Mask.BeepOnError = True
        Me.TextEdit_DeadSpacePSNPA.Properties.Mask.EditMask = "f"
        Me.TextEdit_DeadSpacePSNPA.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_DeadSpacePSNPA.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_DeadSpacePSNPA.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_DeadSpacePSNPA.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_DeadSpacePSNPA.StyleController = Me.LayoutControl_Details
        Me.TextEdit_DeadSpacePSNPA.TabIndex = 9
        '
        'TextEdit_XX
        '
        Me.TextEdit_XX.Location = New System.Drawing.Point(122, 318)
        Me.TextEdit_XX.Name = "TextEdit_XX"
        Me.TextEdit_XX.Properties.Mask.BeepOnError = True
        Me.TextEdit_XX.Properties.Mask.EditMask = "f"
        Me.TextEdit_XX.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_XX.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_XX.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_XX.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_XX.StyleController = Me.LayoutControl_Details
        Me.TextEdit_XX.TabIndex = 14
        '
        'TextEdit_CarriageWidth
        '
        Me.TextEdit_CarriageWidth.Location = New System.Drawing.Point(122, 270)
        Me.TextEdit_CarriageWidth.Name = "TextEdit_CarriageWidth"
        Me.TextEdit_CarriageWidth.Properties.Mask.BeepOnError = True
        Me.TextEdit_CarriageWidth.Properties.Mask.EditMask = "f"
        Me.TextEdit_CarriageWidth.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_CarriageWidth.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_CarriageWidth.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_CarriageWidth.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_CarriageWidth.StyleController = Me.LayoutControl_Details
        Me.TextEdit_CarriageWidth.TabIndex = 10
        '
        'TextEdit_PrinterWidth
        '
        Me.TextEdit_PrinterWidth.Location = New System.Drawing.Point(122, 174)
        Me.TextEdit_PrinterWidth.Name = "TextEdit_PrinterWidth"
        Me.TextEdit_PrinterWidth.Properties.Mask.BeepOnError = True
        Me.TextEdit_PrinterWidth.Properties.Mask.EditMask = "f"
        Me.TextEdit_PrinterWidth.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_PrinterWidth.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_PrinterWidth.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_PrinterWidth.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_PrinterWidth.StyleController = Me.LayoutControl_Details
        Me.TextEdit_PrinterWidth.TabIndex = 11
        '
        'TextEdit_PDCDR
        '
        Me.TextEdit_PDCDR.Location = New System.Drawing.Point(122, 246)
        Me.TextEdit_PDCDR.Name = "TextEdit_PDCDR"
        Me.TextEdit_PDCDR.Properties.Mask.BeepOnError = True
        Me.TextEdit_PDCDR.Properties.Mask.EditMask = "f"
        Me.TextEdit_PDCDR.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_PDCDR.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_PDCDR.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_PDCDR.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_PDCDR.StyleController = Me.LayoutControl_Details
        Me.TextEdit_PDCDR.TabIndex = 13
        '
        'TextEdit_PDCDL
        '
        Me.TextEdit_PDCDL.Location = New System.Drawing.Point(122, 294)
        Me.TextEdit_PDCDL.Name = "TextEdit_PDCDL"
        Me.TextEdit_PDCDL.Properties.Mask.BeepOnError = True
        Me.TextEdit_PDCDL.Properties.Mask.EditMask = "f"
        Me.TextEdit_PDCDL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_PDCDL.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_PDCDL.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_PDCDL.Size = New System.Drawing.Size(237, 20)
        Me.TextEdit_PDCDL.StyleController = Me.LayoutControl_Details
        Me.TextEdit_PDCDL.TabIndex = 12
        '
        'LayoutControlGroup_Details
        '
        Me.LayoutControlGroup_Details.CustomizationFormText = "LayoutControlGroup_Root"
        Me.LayoutControlGroup_Details.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Details.GroupBordersVisible = False
        Me.LayoutControlGroup_Details.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Name, Me.LayoutControlItem_Type, Me.LayoutControlItem_Pseudonym, Me.LayoutControlItem_Scale, Me.LayoutControlItem_Renderer, Me.LayoutControlItem_DeadSpace, Me.LayoutControlItem_CW, Me.LayoutControlItem_PDCDL, Me.LayoutControlItem_XX, Me.LayoutControlItem_MLFH, Me.SimpleSeparator1, Me.LayoutControlItemDeadSpace2, Me.LayoutControlItem_PW, Me.LayoutControlItem_PDCDR, Me.LayoutControlItem_ZZ, Me.LayoutControlItem_HD90, Me.LayoutControlItem_Cancel, Me.LayoutControlItem_Update})
        Me.LayoutControlGroup_Details.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Details.Name = "LayoutControlGroup_Details"
        Me.LayoutControlGroup_Details.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup_Details.Size = New System.Drawing.Size(363, 395)
        Me.LayoutControlGroup_Details.Text = "Details"
        Me.LayoutControlGroup_Details.TextVisible = False
        '
        'LayoutControlItem_Name
        '
        Me.LayoutControlItem_Name.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_Name.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_Name.Control = Me.TextEdit_Name
        Me.LayoutControlItem_Name.CustomizationFormText = "Name"
        Me.LayoutControlItem_Name.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Name.Name = "LayoutControlItem_Name"
        Me.LayoutControlItem_Name.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_Name.Text = "Name"
        Me.LayoutControlItem_Name.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_Type
        '
        Me.LayoutControlItem_Type.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_Type.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_Type.Control = Me.TextEdit_Type
        Me.LayoutControlItem_Type.CustomizationFormText = "Type"
        Me.LayoutControlItem_Type.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem_Type.Name = "LayoutControlItem_Type"
        Me.LayoutControlItem_Type.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_Type.Text = "Type"
        Me.LayoutControlItem_Type.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_Pseudonym
        '
        Me.LayoutControlItem_Pseudonym.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_Pseudonym.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_Pseudonym.Control = Me.TextEdit_Pseudonym
        Me.LayoutControlItem_Pseudonym.CustomizationFormText = "Pseudonym"
        Me.LayoutControlItem_Pseudonym.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem_Pseudonym.Name = "LayoutControlItem_Pseudonym"
        Me.LayoutControlItem_Pseudonym.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_Pseudonym.Text = "Pseudonym"
        Me.LayoutControlItem_Pseudonym.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_Scale
        '
        Me.LayoutControlItem_Scale.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_Scale.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_Scale.Control = Me.TextEdit_Scale
        Me.LayoutControlItem_Scale.CustomizationFormText = "Scale"
        Me.LayoutControlItem_Scale.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem_Scale.Name = "LayoutControlItem_Scale"
        Me.LayoutControlItem_Scale.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_Scale.Text = "Scale"
        Me.LayoutControlItem_Scale.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_Renderer
        '
        Me.LayoutControlItem_Renderer.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_Renderer.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_Renderer.Control = Me.TextEdit1
        Me.LayoutControlItem_Renderer.CustomizationFormText = "Renderer"
        Me.LayoutControlItem_Renderer.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem_Renderer.Name = "LayoutControlItem_Renderer"
        Me.LayoutControlItem_Renderer.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_Renderer.Text = "Renderer"
        Me.LayoutControlItem_Renderer.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_DeadSpace
        '
        Me.LayoutControlItem_DeadSpace.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_DeadSpace.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_DeadSpace.Control = Me.TextEdit_DeadspacePNPA
        Me.LayoutControlItem_DeadSpace.CustomizationFormText = "Dead Space (PNPA)"
        Me.LayoutControlItem_DeadSpace.Location = New System.Drawing.Point(0, 122)
        Me.LayoutControlItem_DeadSpace.Name = "LayoutControlItem_DeadSpace"
        Me.LayoutControlItem_DeadSpace.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_DeadSpace.Text = "Dead Space (PNPA)"
        Me.LayoutControlItem_DeadSpace.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_CW
        '
        Me.LayoutControlItem_CW.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_CW.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_CW.Control = Me.TextEdit_CarriageWidth
        Me.LayoutControlItem_CW.CustomizationFormText = "CW"
        Me.LayoutControlItem_CW.Location = New System.Drawing.Point(0, 266)
        Me.LayoutControlItem_CW.Name = "LayoutControlItem_CW"
        Me.LayoutControlItem_CW.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_CW.Text = "CW"
        Me.LayoutControlItem_CW.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_PDCDL
        '
        Me.LayoutControlItem_PDCDL.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_PDCDL.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_PDCDL.Control = Me.TextEdit_PDCDL
        Me.LayoutControlItem_PDCDL.CustomizationFormText = "PDCDL"
        Me.LayoutControlItem_PDCDL.Location = New System.Drawing.Point(0, 290)
        Me.LayoutControlItem_PDCDL.Name = "LayoutControlItem_PDCDL"
        Me.LayoutControlItem_PDCDL.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_PDCDL.Text = "PDCDL"
        Me.LayoutControlItem_PDCDL.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_XX
        '
        Me.LayoutControlItem_XX.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_XX.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_XX.Control = Me.TextEdit_XX
        Me.LayoutControlItem_XX.CustomizationFormText = "XX"
        Me.LayoutControlItem_XX.Location = New System.Drawing.Point(0, 314)
        Me.LayoutControlItem_XX.Name = "LayoutControlItem_XX"
        Me.LayoutControlItem_XX.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_XX.Text = "XX"
        Me.LayoutControlItem_XX.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_MLFH
        '
        Me.LayoutControlItem_MLFH.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_MLFH.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_MLFH.Control = Me.TextEdit_MLFH
        Me.LayoutControlItem_MLFH.CustomizationFormText = "MLFH"
        Me.LayoutControlItem_MLFH.Location = New System.Drawing.Point(0, 338)
        Me.LayoutControlItem_MLFH.Name = "LayoutControlItem_MLFH"
        Me.LayoutControlItem_MLFH.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_MLFH.Text = "MLFH"
        Me.LayoutControlItem_MLFH.TextSize = New System.Drawing.Size(115, 13)
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.CustomizationFormText = "SimpleSeparator1"
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 120)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(359, 2)
        '
        'LayoutControlItemDeadSpace2
        '
        Me.LayoutControlItemDeadSpace2.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItemDeadSpace2.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItemDeadSpace2.Control = Me.TextEdit_DeadSpacePSNPA
        Me.LayoutControlItemDeadSpace2.CustomizationFormText = "Dead Space (PSNPA)"
        Me.LayoutControlItemDeadSpace2.Location = New System.Drawing.Point(0, 146)
        Me.LayoutControlItemDeadSpace2.Name = "LayoutControlItemDeadSpace2"
        Me.LayoutControlItemDeadSpace2.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItemDeadSpace2.Text = "Dead Space (PSNPA)"
        Me.LayoutControlItemDeadSpace2.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_PW
        '
        Me.LayoutControlItem_PW.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_PW.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_PW.Control = Me.TextEdit_PrinterWidth
        Me.LayoutControlItem_PW.CustomizationFormText = "PW"
        Me.LayoutControlItem_PW.Location = New System.Drawing.Point(0, 170)
        Me.LayoutControlItem_PW.Name = "LayoutControlItem_PW"
        Me.LayoutControlItem_PW.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_PW.Text = "PW"
        Me.LayoutControlItem_PW.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_PDCDR
        '
        Me.LayoutControlItem_PDCDR.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_PDCDR.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_PDCDR.Control = Me.TextEdit_PDCDR
        Me.LayoutControlItem_PDCDR.CustomizationFormText = "PDCDR"
        Me.LayoutControlItem_PDCDR.Location = New System.Drawing.Point(0, 242)
        Me.LayoutControlItem_PDCDR.Name = "LayoutControlItem_PDCDR"
        Me.LayoutControlItem_PDCDR.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_PDCDR.Text = "PDCDR"
        Me.LayoutControlItem_PDCDR.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_ZZ
        '
        Me.LayoutControlItem_ZZ.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_ZZ.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_ZZ.Control = Me.TextEdit_ZZ
        Me.LayoutControlItem_ZZ.CustomizationFormText = "ZZ"
        Me.LayoutControlItem_ZZ.Location = New System.Drawing.Point(0, 194)
        Me.LayoutControlItem_ZZ.Name = "LayoutControlItem_ZZ"
        Me.LayoutControlItem_ZZ.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_ZZ.Text = "ZZ"
        Me.LayoutControlItem_ZZ.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_HD90
        '
        Me.LayoutControlItem_HD90.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem_HD90.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem_HD90.Control = Me.TextEdit_HD90
        Me.LayoutControlItem_HD90.CustomizationFormText = "HD90"
        Me.LayoutControlItem_HD90.Location = New System.Drawing.Point(0, 218)
        Me.LayoutControlItem_HD90.Name = "LayoutControlItem_HD90"
        Me.LayoutControlItem_HD90.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem_HD90.Text = "HD90"
        Me.LayoutControlItem_HD90.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_Cancel
        '
        Me.LayoutControlItem_Cancel.Control = Me.SimpleButton_Cancel
        Me.LayoutControlItem_Cancel.CustomizationFormText = "Cancel"
        Me.LayoutControlItem_Cancel.Location = New System.Drawing.Point(0, 362)
        Me.LayoutControlItem_Cancel.Name = "LayoutControlItem_Cancel"
        Me.LayoutControlItem_Cancel.Size = New System.Drawing.Size(179, 29)
        Me.LayoutControlItem_Cancel.Text = "Cancel"
        Me.LayoutControlItem_Cancel.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Cancel.TextVisible = False
        '
        'LayoutControlItem_Update
        '
        Me.LayoutControlItem_Update.Control = Me.SimpleButton_Update
        Me.LayoutControlItem_Update.CustomizationFormText = "Update"
        Me.LayoutControlItem_Update.Location = New System.Drawing.Point(179, 362)
        Me.LayoutControlItem_Update.Name = "LayoutControlItem_Update"
        Me.LayoutControlItem_Update.Size = New System.Drawing.Size(180, 29)
        Me.LayoutControlItem_Update.Text = "Update"
        Me.LayoutControlItem_Update.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Update.TextVisible = False
        '
        'DialogPrinterEditor
        '
        Me.AcceptButton = Me.SimpleButton_Done
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton_Done
        Me.ClientSize = New System.Drawing.Size(722, 472)
        Me.Controls.Add(Me.SimpleButton_Done)
        Me.Controls.Add(Me.GroupControl_Grid)
        Me.Controls.Add(Me.GroupControl_Fields)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogPrinterEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PRINTER EDITOR"
        CType(Me.GroupControl_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_Grid.ResumeLayout(False)
        CType(Me.LayoutControl_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Grid.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrinterItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrinterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_Printer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_New, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Edit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl_Fields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_Fields.ResumeLayout(False)
        CType(Me.LayoutControl_Details, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Details.ResumeLayout(False)
        CType(Me.TextEdit_Name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_HD90.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_Pseudonym.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_Type.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_MLFH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_Scale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_ZZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_DeadspacePNPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_DeadSpacePSNPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_XX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_CarriageWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_PrinterWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_PDCDR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_PDCDL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Pseudonym, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Scale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Renderer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_DeadSpace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_CW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_PDCDL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_XX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_MLFH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemDeadSpace2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_PDCDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ZZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_HD90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Update, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SimpleButton_Done As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl_Grid As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView_Printer As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colScale As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPseudonym As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton_New As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Edit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Delete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl_Fields As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Update As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit_CarriageWidth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_DeadspacePNPA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_Name As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PrinterItemsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PrinterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TextEdit_Type As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_Scale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_PDCDL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_PrinterWidth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_DeadSpacePSNPA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_PDCDR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_HD90 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_MLFH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_ZZ As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_XX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_Pseudonym As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControl_Details As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Details As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Name As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Type As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Pseudonym As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Scale As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Renderer As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_DeadSpace As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItemDeadSpace2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_CW As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_PDCDL As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_PW As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_PDCDR As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_XX As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_ZZ As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_MLFH As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_HD90 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents LayoutControlItem_Cancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Update As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControl_Grid As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Grid As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Grid As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_New As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Delete As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Edit As DevExpress.XtraLayout.LayoutControlItem
End Class
