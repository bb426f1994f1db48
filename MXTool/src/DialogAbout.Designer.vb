<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogAbout))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.ImageListBoxControl_Components = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ImageCollection_About = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SimpleButton_Ok = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl_Version = New DevExpress.XtraEditors.LabelControl()
        Me.PictureEdit_Main = New DevExpress.XtraEditors.PictureEdit()
        Me.XtraTabControl_Info = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage_Licenses = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControl_Licenses = New DevExpress.XtraGrid.GridControl()
        Me.GridView_Licenes = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn_Name = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_FeatureCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_LicenseType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemImageComboBox_LicenseType = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.ImageCollection_Licenses = New DevExpress.Utils.ImageCollection(Me.components)
        Me.GridColumn_TimeLeft = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_LockingCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_CapacityCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_Activate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_Activate2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit_Activate = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit_Activated = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit_Upgrade = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit_AddCapacity = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.XtraTabPage1_Componenets = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2_License = New DevExpress.XtraTab.XtraTabPage()
        Me.RichEditControl_License = New DevExpress.XtraRichEdit.RichEditControl()
        Me.LabelControl_CopyRight = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl_DatabaseInstanceName = New DevExpress.XtraEditors.LabelControl()
        CType(Me.ImageListBoxControl_Components, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection_About, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit_Main.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl_Info.SuspendLayout()
        Me.XtraTabPage_Licenses.SuspendLayout()
        CType(Me.GridControl_Licenses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_Licenes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox_LicenseType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection_Licenses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit_Activate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit_Activated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit_Upgrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit_AddCapacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1_Componenets.SuspendLayout()
        Me.XtraTabPage2_License.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageListBoxControl_Components
        '
        Me.ImageListBoxControl_Components.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageListBoxControl_Components.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ImageListBoxControl_Components.HotTrackItems = True
        Me.ImageListBoxControl_Components.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnHotTrackEx
        Me.ImageListBoxControl_Components.ImageList = Me.ImageCollection_About
        Me.ImageListBoxControl_Components.Location = New System.Drawing.Point(0, 0)
        Me.ImageListBoxControl_Components.Name = "ImageListBoxControl_Components"
        Me.ImageListBoxControl_Components.Size = New System.Drawing.Size(666, 154)
        Me.ImageListBoxControl_Components.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.ImageListBoxControl_Components.TabIndex = 4
        '
        'ImageCollection_About
        '
        Me.ImageCollection_About.ImageStream = CType(resources.GetObject("ImageCollection_About.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'SimpleButton_Ok
        '
        Me.SimpleButton_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_Ok.Location = New System.Drawing.Point(605, 351)
        Me.SimpleButton_Ok.Name = "SimpleButton_Ok"
        Me.SimpleButton_Ok.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Ok.TabIndex = 6
        Me.SimpleButton_Ok.Text = "Close"
        '
        'LabelControl_Version
        '
        Me.LabelControl_Version.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl_Version.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl_Version.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl_Version.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl_Version.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_Version.Location = New System.Drawing.Point(12, 133)
        Me.LabelControl_Version.Name = "LabelControl_Version"
        Me.LabelControl_Version.Size = New System.Drawing.Size(574, 18)
        Me.LabelControl_Version.TabIndex = 7
        Me.LabelControl_Version.Text = "0.0.0.0"
        '
        'PictureEdit_Main
        '
        Me.PictureEdit_Main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit_Main.EditValue = Global.MXTool.My.Resources.Resources.ZALVIRIO_Splash
        Me.PictureEdit_Main.Location = New System.Drawing.Point(12, 0)
        Me.PictureEdit_Main.Name = "PictureEdit_Main"
        Me.PictureEdit_Main.Properties.AllowFocused = False
        Me.PictureEdit_Main.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit_Main.Properties.PictureAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.PictureEdit_Main.Properties.ShowMenu = False
        Me.PictureEdit_Main.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit_Main.Size = New System.Drawing.Size(668, 151)
        Me.PictureEdit_Main.TabIndex = 3
        '
        'XtraTabControl_Info
        '
        Me.XtraTabControl_Info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl_Info.Location = New System.Drawing.Point(12, 157)
        Me.XtraTabControl_Info.Name = "XtraTabControl_Info"
        Me.XtraTabControl_Info.SelectedTabPage = Me.XtraTabPage_Licenses
        Me.XtraTabControl_Info.Size = New System.Drawing.Size(668, 179)
        Me.XtraTabControl_Info.TabIndex = 9
        Me.XtraTabControl_Info.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage_Licenses, Me.XtraTabPage1_Componenets, Me.XtraTabPage2_License})
        '
        'XtraTabPage_Licenses
        '
        Me.XtraTabPage_Licenses.Controls.Add(Me.GridControl_Licenses)
        Me.XtraTabPage_Licenses.Name = "XtraTabPage_Licenses"
        Me.XtraTabPage_Licenses.Size = New System.Drawing.Size(666, 154)
        Me.XtraTabPage_Licenses.Text = "Licenses"
        '
        'GridControl_Licenses
        '
        Me.GridControl_Licenses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl_Licenses.Location = New System.Drawing.Point(0, 0)
        Me.GridControl_Licenses.MainView = Me.GridView_Licenes
        Me.GridControl_Licenses.Name = "GridControl_Licenses"
        Me.GridControl_Licenses.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemImageComboBox_LicenseType, Me.RepositoryItemButtonEdit_Activate, Me.RepositoryItemButtonEdit_Activated, Me.RepositoryItemButtonEdit_Upgrade, Me.RepositoryItemButtonEdit_AddCapacity})
        Me.GridControl_Licenses.Size = New System.Drawing.Size(666, 154)
        Me.GridControl_Licenses.TabIndex = 0
        Me.GridControl_Licenses.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_Licenes})
        '
        'GridView_Licenes
        '
        Me.GridView_Licenes.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn_Name, Me.GridColumn_FeatureCode, Me.GridColumn_LicenseType, Me.GridColumn_TimeLeft, Me.GridColumn_LockingCode, Me.GridColumn_CapacityCount, Me.GridColumn_Activate, Me.GridColumn_Activate2})
        Me.GridView_Licenes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.GridView_Licenes.GridControl = Me.GridControl_Licenses
        Me.GridView_Licenes.Images = Me.ImageCollection_Licenses
        Me.GridView_Licenes.Name = "GridView_Licenes"
        Me.GridView_Licenes.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_Licenes.OptionsCustomization.AllowColumnResizing = False
        Me.GridView_Licenes.OptionsCustomization.AllowFilter = False
        Me.GridView_Licenes.OptionsCustomization.AllowGroup = False
        Me.GridView_Licenes.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView_Licenes.OptionsCustomization.AllowSort = False
        Me.GridView_Licenes.OptionsDetail.EnableMasterViewMode = False
        Me.GridView_Licenes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView_Licenes.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridView_Licenes.OptionsSelection.UseIndicatorForSelection = False
        Me.GridView_Licenes.OptionsView.ShowGroupPanel = False
        Me.GridView_Licenes.OptionsView.ShowIndicator = False
        '
        'GridColumn_Name
        '
        Me.GridColumn_Name.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn_Name.AppearanceCell.Options.UseFont = True
        Me.GridColumn_Name.Caption = "Name"
        Me.GridColumn_Name.FieldName = "Name"
        Me.GridColumn_Name.Name = "GridColumn_Name"
        Me.GridColumn_Name.OptionsColumn.AllowEdit = False
        Me.GridColumn_Name.Visible = True
        Me.GridColumn_Name.VisibleIndex = 0
        Me.GridColumn_Name.Width = 171
        '
        'GridColumn_FeatureCode
        '
        Me.GridColumn_FeatureCode.Caption = "Feature Code"
        Me.GridColumn_FeatureCode.FieldName = "FeatureCode"
        Me.GridColumn_FeatureCode.Name = "GridColumn_FeatureCode"
        Me.GridColumn_FeatureCode.OptionsColumn.AllowEdit = False
        '
        'GridColumn_LicenseType
        '
        Me.GridColumn_LicenseType.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn_LicenseType.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn_LicenseType.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn_LicenseType.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn_LicenseType.Caption = "License Type"
        Me.GridColumn_LicenseType.ColumnEdit = Me.RepositoryItemImageComboBox_LicenseType
        Me.GridColumn_LicenseType.FieldName = "LicenseType"
        Me.GridColumn_LicenseType.MaxWidth = 90
        Me.GridColumn_LicenseType.Name = "GridColumn_LicenseType"
        Me.GridColumn_LicenseType.OptionsColumn.AllowEdit = False
        Me.GridColumn_LicenseType.Visible = True
        Me.GridColumn_LicenseType.VisibleIndex = 2
        Me.GridColumn_LicenseType.Width = 77
        '
        'RepositoryItemImageComboBox_LicenseType
        '
        Me.RepositoryItemImageComboBox_LicenseType.AutoHeight = False
        Me.RepositoryItemImageComboBox_LicenseType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox_LicenseType.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemImageComboBox_LicenseType.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.RepositoryItemImageComboBox_LicenseType.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Full", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Evaluation", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Expired", 2, 2)})
        Me.RepositoryItemImageComboBox_LicenseType.LargeImages = Me.ImageCollection_Licenses
        Me.RepositoryItemImageComboBox_LicenseType.Name = "RepositoryItemImageComboBox_LicenseType"
        Me.RepositoryItemImageComboBox_LicenseType.SmallImages = Me.ImageCollection_Licenses
        '
        'ImageCollection_Licenses
        '
        Me.ImageCollection_Licenses.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection_Licenses.ImageStream = CType(resources.GetObject("ImageCollection_Licenses.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection_Licenses.Images.SetKeyName(0, "Tick_24x24.png")
        Me.ImageCollection_Licenses.Images.SetKeyName(1, "Tick_Yellow_24x24.png")
        Me.ImageCollection_Licenses.Images.SetKeyName(2, "CircleStar1_32x32.png")
        '
        'GridColumn_TimeLeft
        '
        Me.GridColumn_TimeLeft.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn_TimeLeft.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn_TimeLeft.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn_TimeLeft.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn_TimeLeft.Caption = "Expires"
        Me.GridColumn_TimeLeft.DisplayFormat.FormatString = "D"
        Me.GridColumn_TimeLeft.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn_TimeLeft.FieldName = "TimeLeft"
        Me.GridColumn_TimeLeft.MaxWidth = 150
        Me.GridColumn_TimeLeft.MinWidth = 25
        Me.GridColumn_TimeLeft.Name = "GridColumn_TimeLeft"
        Me.GridColumn_TimeLeft.OptionsColumn.AllowEdit = False
        Me.GridColumn_TimeLeft.Visible = True
        Me.GridColumn_TimeLeft.VisibleIndex = 3
        Me.GridColumn_TimeLeft.Width = 112
        '
        'GridColumn_LockingCode
        '
        Me.GridColumn_LockingCode.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn_LockingCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn_LockingCode.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn_LockingCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn_LockingCode.Caption = "Locking Code"
        Me.GridColumn_LockingCode.FieldName = "LockingCode"
        Me.GridColumn_LockingCode.MaxWidth = 110
        Me.GridColumn_LockingCode.Name = "GridColumn_LockingCode"
        Me.GridColumn_LockingCode.OptionsColumn.AllowEdit = False
        Me.GridColumn_LockingCode.Visible = True
        Me.GridColumn_LockingCode.VisibleIndex = 4
        Me.GridColumn_LockingCode.Width = 82
        '
        'GridColumn_CapacityCount
        '
        Me.GridColumn_CapacityCount.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn_CapacityCount.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn_CapacityCount.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn_CapacityCount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn_CapacityCount.Caption = "Capacity"
        Me.GridColumn_CapacityCount.FieldName = "CapacityCount"
        Me.GridColumn_CapacityCount.MaxWidth = 90
        Me.GridColumn_CapacityCount.Name = "GridColumn_CapacityCount"
        Me.GridColumn_CapacityCount.OptionsColumn.AllowEdit = False
        Me.GridColumn_CapacityCount.Visible = True
        Me.GridColumn_CapacityCount.VisibleIndex = 1
        Me.GridColumn_CapacityCount.Width = 70
        '
        'GridColumn_Activate
        '
        Me.GridColumn_Activate.Caption = " "
        Me.GridColumn_Activate.FieldName = "Activate"
        Me.GridColumn_Activate.MinWidth = 50
        Me.GridColumn_Activate.Name = "GridColumn_Activate"
        Me.GridColumn_Activate.Visible = True
        Me.GridColumn_Activate.VisibleIndex = 5
        Me.GridColumn_Activate.Width = 70
        '
        'GridColumn_Activate2
        '
        Me.GridColumn_Activate2.Caption = " "
        Me.GridColumn_Activate2.FieldName = "Activate2"
        Me.GridColumn_Activate2.MinWidth = 50
        Me.GridColumn_Activate2.Name = "GridColumn_Activate2"
        Me.GridColumn_Activate2.Visible = True
        Me.GridColumn_Activate2.VisibleIndex = 6
        Me.GridColumn_Activate2.Width = 70
        '
        'RepositoryItemButtonEdit_Activate
        '
        Me.RepositoryItemButtonEdit_Activate.AutoHeight = False
        Me.RepositoryItemButtonEdit_Activate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Activate", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.RepositoryItemButtonEdit_Activate.Name = "RepositoryItemButtonEdit_Activate"
        Me.RepositoryItemButtonEdit_Activate.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemButtonEdit_Activated
        '
        Me.RepositoryItemButtonEdit_Activated.AutoHeight = False
        Me.RepositoryItemButtonEdit_Activated.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Activated", -1, False, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.RepositoryItemButtonEdit_Activated.Name = "RepositoryItemButtonEdit_Activated"
        Me.RepositoryItemButtonEdit_Activated.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemButtonEdit_Upgrade
        '
        Me.RepositoryItemButtonEdit_Upgrade.AutoHeight = False
        Me.RepositoryItemButtonEdit_Upgrade.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Upgrade", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.RepositoryItemButtonEdit_Upgrade.Name = "RepositoryItemButtonEdit_Upgrade"
        Me.RepositoryItemButtonEdit_Upgrade.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemButtonEdit_AddCapacity
        '
        Me.RepositoryItemButtonEdit_AddCapacity.AutoHeight = False
        Me.RepositoryItemButtonEdit_AddCapacity.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Add Capacity", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.RepositoryItemButtonEdit_AddCapacity.Name = "RepositoryItemButtonEdit_AddCapacity"
        Me.RepositoryItemButtonEdit_AddCapacity.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'XtraTabPage1_Componenets
        '
        Me.XtraTabPage1_Componenets.Controls.Add(Me.ImageListBoxControl_Components)
        Me.XtraTabPage1_Componenets.Name = "XtraTabPage1_Componenets"
        Me.XtraTabPage1_Componenets.Size = New System.Drawing.Size(666, 154)
        Me.XtraTabPage1_Componenets.Text = "Installed Components"
        '
        'XtraTabPage2_License
        '
        Me.XtraTabPage2_License.Controls.Add(Me.RichEditControl_License)
        Me.XtraTabPage2_License.Name = "XtraTabPage2_License"
        Me.XtraTabPage2_License.Size = New System.Drawing.Size(666, 154)
        Me.XtraTabPage2_License.Text = "End User License Agreement"
        '
        'RichEditControl_License
        '
        Me.RichEditControl_License.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.RichEditControl_License.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichEditControl_License.EnableToolTips = True
        Me.RichEditControl_License.Location = New System.Drawing.Point(0, 0)
        Me.RichEditControl_License.Name = "RichEditControl_License"
        Me.RichEditControl_License.Options.Export.PlainText.ExportFinalParagraphMark = DevExpress.XtraRichEdit.Export.PlainText.ExportFinalParagraphMark.Never
        Me.RichEditControl_License.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.RichEditControl_License.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.RichEditControl_License.ReadOnly = True
        Me.RichEditControl_License.Size = New System.Drawing.Size(666, 154)
        Me.RichEditControl_License.TabIndex = 0
        '
        'LabelControl_CopyRight
        '
        Me.LabelControl_CopyRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_CopyRight.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_CopyRight.Location = New System.Drawing.Point(12, 342)
        Me.LabelControl_CopyRight.Name = "LabelControl_CopyRight"
        Me.LabelControl_CopyRight.Size = New System.Drawing.Size(343, 13)
        Me.LabelControl_CopyRight.TabIndex = 16
        Me.LabelControl_CopyRight.Text = "Copyright © Gardevan Telbevio 2016"
        '
        'LabelControl_DatabaseInstanceName
        '
        Me.LabelControl_DatabaseInstanceName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_DatabaseInstanceName.Location = New System.Drawing.Point(12, 361)
        Me.LabelControl_DatabaseInstanceName.Name = "LabelControl_DatabaseInstanceName"
        Me.LabelControl_DatabaseInstanceName.Size = New System.Drawing.Size(121, 13)
        Me.LabelControl_DatabaseInstanceName.TabIndex = 17
        Me.LabelControl_DatabaseInstanceName.Text = "Database Instance Name"
        '
        'DialogAbout
        '
        Me.AcceptButton = Me.SimpleButton_Ok
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton_Ok
        Me.ClientSize = New System.Drawing.Size(692, 418)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl_DatabaseInstanceName)
        Me.Controls.Add(Me.LabelControl_CopyRight)
        Me.Controls.Add(Me.XtraTabControl_Info)
        Me.Controls.Add(Me.LabelControl_Version)
        Me.Controls.Add(Me.SimpleButton_Ok)
        Me.Controls.Add(Me.PictureEdit_Main)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Metropolis"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.ImageListBoxControl_Components, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection_About, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit_Main.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl_Info.ResumeLayout(False)
        Me.XtraTabPage_Licenses.ResumeLayout(False)
        CType(Me.GridControl_Licenses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_Licenes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox_LicenseType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection_Licenses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit_Activate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit_Activated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit_Upgrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit_AddCapacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1_Componenets.ResumeLayout(False)
        Me.XtraTabPage2_License.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureEdit_Main As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents ImageListBoxControl_Components As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents SimpleButton_Ok As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl_Version As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ImageCollection_About As DevExpress.Utils.ImageCollection
    Friend WithEvents XtraTabControl_Info As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1_Componenets As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2_License As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents RichEditControl_License As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents XtraTabPage_Licenses As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControl_Licenses As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView_Licenes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn_Name As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_FeatureCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_LicenseType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_TimeLeft As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_LockingCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_CapacityCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemImageComboBox_LicenseType As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents ImageCollection_Licenses As DevExpress.Utils.ImageCollection
    Friend WithEvents RepositoryItemButtonEdit_Activate As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents LabelControl_CopyRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RepositoryItemButtonEdit_Activated As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit_Upgrade As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents LabelControl_DatabaseInstanceName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RepositoryItemButtonEdit_AddCapacity As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridColumn_Activate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_Activate2 As DevExpress.XtraGrid.Columns.GridColumn
End Class
