<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDesignManagement
    Inherits WeifenLuo.WinFormsUI.Docking.DockContent

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDesignManagement))
        Me.MXFlowLayoutPanel_Thumbs = New GalleNix.MXFlowLayoutPanel()
        Me.PopupMenu_Actions = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem_Copy = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Delete = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Merge = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_Edit = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager_Main = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar_Management = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_Undelete = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_SelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem_None = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.SimpleButton_Done = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControl_Design = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup_Design = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Design = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PanelControl_Confirm = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl_Delete = New DevExpress.XtraLayout.LayoutControl()
        Me.LabelControl_Delete = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton_Confirm = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.ListBoxControl_Confirm = New DevExpress.XtraEditors.ListBoxControl()
        Me.LayoutControlGroup_Delete = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Delete = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Confirm = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Cancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Confirm2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FileSystemWatcher_Designs = New System.IO.FileSystemWatcher()
        CType(Me.PopupMenu_Actions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl_Design, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Design.SuspendLayout()
        CType(Me.LayoutControlGroup_Design, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Design, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl_Confirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl_Confirm.SuspendLayout()
        CType(Me.LayoutControl_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Delete.SuspendLayout()
        CType(Me.ListBoxControl_Confirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Confirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Confirm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher_Designs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MXFlowLayoutPanel_Thumbs
        '
        Me.MXFlowLayoutPanel_Thumbs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MXFlowLayoutPanel_Thumbs.AutoScroll = True
        Me.MXFlowLayoutPanel_Thumbs.BackColor = System.Drawing.Color.White
        Me.MXFlowLayoutPanel_Thumbs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MXFlowLayoutPanel_Thumbs.Location = New System.Drawing.Point(7, 7)
        Me.MXFlowLayoutPanel_Thumbs.Name = "MXFlowLayoutPanel_Thumbs"
        Me.MXFlowLayoutPanel_Thumbs.Size = New System.Drawing.Size(759, 542)
        Me.MXFlowLayoutPanel_Thumbs.TabIndex = 5
        '
        'PopupMenu_Actions
        '
        Me.PopupMenu_Actions.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Copy), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Delete), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Merge), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Edit, True)})
        Me.PopupMenu_Actions.Manager = Me.BarManager_Main
        Me.PopupMenu_Actions.Name = "PopupMenu_Actions"
        '
        'BarButtonItem_Copy
        '
        Me.BarButtonItem_Copy.Caption = "Copy"
        Me.BarButtonItem_Copy.Enabled = False
        Me.BarButtonItem_Copy.Glyph = My.Resources.Resources.Copy
        Me.BarButtonItem_Copy.Hint = "Copy"
        Me.BarButtonItem_Copy.Id = 1
        Me.BarButtonItem_Copy.Name = "BarButtonItem_Copy"
        '
        'BarButtonItem_Delete
        '
        Me.BarButtonItem_Delete.Caption = "Delete"
        Me.BarButtonItem_Delete.Enabled = False
        Me.BarButtonItem_Delete.Glyph = My.Resources.Resources.Delete
        Me.BarButtonItem_Delete.Hint = "Delete"
        Me.BarButtonItem_Delete.Id = 0
        Me.BarButtonItem_Delete.Name = "BarButtonItem_Delete"
        '
        'BarButtonItem_Merge
        '
        Me.BarButtonItem_Merge.Caption = "Merge"
        Me.BarButtonItem_Merge.Enabled = False
        Me.BarButtonItem_Merge.Glyph = My.Resources.Resources.Join_16x16
        Me.BarButtonItem_Merge.Hint = "Merge"
        Me.BarButtonItem_Merge.Id = 10
        Me.BarButtonItem_Merge.Name = "BarButtonItem_Merge"
        '
        'BarButtonItem_Edit
        '
        Me.BarButtonItem_Edit.Caption = "Edit"
        Me.BarButtonItem_Edit.Enabled = False
        Me.BarButtonItem_Edit.Glyph = My.Resources.Resources.RenameSmall
        Me.BarButtonItem_Edit.Hint = "Edit"
        Me.BarButtonItem_Edit.Id = 2
        Me.BarButtonItem_Edit.Name = "BarButtonItem_Edit"
        '
        'BarManager_Main
        '
        Me.BarManager_Main.AllowCustomization = False
        Me.BarManager_Main.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar_Management})
        Me.BarManager_Main.DockControls.Add(Me.barDockControlTop)
        Me.BarManager_Main.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager_Main.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager_Main.DockControls.Add(Me.barDockControlRight)
        Me.BarManager_Main.Form = Me
        Me.BarManager_Main.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem_Delete, Me.BarButtonItem_Copy, Me.BarButtonItem_Edit, Me.BarButtonItem_SelectAll, Me.BarButtonItem_None, Me.BarButtonItem_Undelete, Me.BarButtonItem_Merge})
        Me.BarManager_Main.MaxItemId = 13
        '
        'Bar_Management
        '
        Me.Bar_Management.BarName = "Management"
        Me.Bar_Management.DockCol = 0
        Me.Bar_Management.DockRow = 0
        Me.Bar_Management.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar_Management.FloatLocation = New System.Drawing.Point(46, 135)
        Me.Bar_Management.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Copy), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Edit), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Delete), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Undelete), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_Merge), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_SelectAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_None)})
        Me.Bar_Management.OptionsBar.AllowQuickCustomization = False
        Me.Bar_Management.OptionsBar.DisableClose = True
        Me.Bar_Management.OptionsBar.DisableCustomization = True
        Me.Bar_Management.OptionsBar.DrawDragBorder = False
        Me.Bar_Management.OptionsBar.UseWholeRow = True
        Me.Bar_Management.Text = "Custom 2"
        '
        'BarButtonItem_Undelete
        '
        Me.BarButtonItem_Undelete.Caption = "Undelete"
        Me.BarButtonItem_Undelete.Enabled = False
        Me.BarButtonItem_Undelete.Glyph = My.Resources.Resources.Recycle_16x16
        Me.BarButtonItem_Undelete.Hint = "Undelete"
        Me.BarButtonItem_Undelete.Id = 9
        Me.BarButtonItem_Undelete.Name = "BarButtonItem_Undelete"
        '
        'BarButtonItem_SelectAll
        '
        Me.BarButtonItem_SelectAll.Caption = "Select All"
        Me.BarButtonItem_SelectAll.Id = 5
        Me.BarButtonItem_SelectAll.Name = "BarButtonItem_SelectAll"
        '
        'BarButtonItem_None
        '
        Me.BarButtonItem_None.Caption = "Select None"
        Me.BarButtonItem_None.Id = 6
        Me.BarButtonItem_None.Name = "BarButtonItem_None"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(773, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 620)
        Me.barDockControlBottom.Size = New System.Drawing.Size(773, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 589)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(773, 31)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 589)
        '
        'SimpleButton_Done
        '
        Me.SimpleButton_Done.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Done.Location = New System.Drawing.Point(690, 586)
        Me.SimpleButton_Done.Name = "SimpleButton_Done"
        Me.SimpleButton_Done.Size = New System.Drawing.Size(71, 22)
        Me.SimpleButton_Done.TabIndex = 6
        Me.SimpleButton_Done.Text = "Done"
        '
        'LayoutControl_Design
        '
        Me.LayoutControl_Design.AllowCustomization = False
        Me.LayoutControl_Design.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LayoutControl_Design.Controls.Add(Me.MXFlowLayoutPanel_Thumbs)
        Me.LayoutControl_Design.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControl_Design.Name = "LayoutControl_Design"
        Me.LayoutControl_Design.Root = Me.LayoutControlGroup_Design
        Me.LayoutControl_Design.Size = New System.Drawing.Size(773, 556)
        Me.LayoutControl_Design.TabIndex = 11
        Me.LayoutControl_Design.Text = "Design Management"
        '
        'LayoutControlGroup_Design
        '
        Me.LayoutControlGroup_Design.CustomizationFormText = "Design Management"
        Me.LayoutControlGroup_Design.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Design.GroupBordersVisible = False
        Me.LayoutControlGroup_Design.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Design})
        Me.LayoutControlGroup_Design.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Design.Name = "Root"
        Me.LayoutControlGroup_Design.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Design.Size = New System.Drawing.Size(773, 556)
        Me.LayoutControlGroup_Design.Text = "Design Management"
        Me.LayoutControlGroup_Design.TextVisible = False
        '
        'LayoutControlItem_Design
        '
        Me.LayoutControlItem_Design.Control = Me.MXFlowLayoutPanel_Thumbs
        Me.LayoutControlItem_Design.CustomizationFormText = "Design Management"
        Me.LayoutControlItem_Design.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Design.Name = "LayoutControlItem_Design"
        Me.LayoutControlItem_Design.Size = New System.Drawing.Size(763, 546)
        Me.LayoutControlItem_Design.Text = "Design Management"
        Me.LayoutControlItem_Design.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Design.TextVisible = False
        '
        'PanelControl_Confirm
        '
        Me.PanelControl_Confirm.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelControl_Confirm.Controls.Add(Me.LayoutControl_Delete)
        Me.PanelControl_Confirm.Location = New System.Drawing.Point(193, 185)
        Me.PanelControl_Confirm.Name = "PanelControl_Confirm"
        Me.PanelControl_Confirm.Size = New System.Drawing.Size(386, 274)
        Me.PanelControl_Confirm.TabIndex = 10
        Me.PanelControl_Confirm.Visible = False
        '
        'LayoutControl_Delete
        '
        Me.LayoutControl_Delete.AllowCustomization = False
        Me.LayoutControl_Delete.Controls.Add(Me.LabelControl_Delete)
        Me.LayoutControl_Delete.Controls.Add(Me.SimpleButton_Confirm)
        Me.LayoutControl_Delete.Controls.Add(Me.SimpleButton_Cancel)
        Me.LayoutControl_Delete.Controls.Add(Me.ListBoxControl_Confirm)
        Me.LayoutControl_Delete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Delete.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl_Delete.Name = "LayoutControl_Delete"
        Me.LayoutControl_Delete.Root = Me.LayoutControlGroup_Delete
        Me.LayoutControl_Delete.Size = New System.Drawing.Size(382, 270)
        Me.LayoutControl_Delete.TabIndex = 4
        Me.LayoutControl_Delete.Text = "Design Management"
        '
        'LabelControl_Delete
        '
        Me.LabelControl_Delete.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Delete.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Delete.Location = New System.Drawing.Point(7, 7)
        Me.LabelControl_Delete.Name = "LabelControl_Delete"
        Me.LabelControl_Delete.Size = New System.Drawing.Size(368, 13)
        Me.LabelControl_Delete.StyleController = Me.LayoutControl_Delete
        Me.LabelControl_Delete.TabIndex = 3
        Me.LabelControl_Delete.Text = "Confirm that you want to delete the selected designs?"
        '
        'SimpleButton_Confirm
        '
        Me.SimpleButton_Confirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Confirm.Location = New System.Drawing.Point(192, 241)
        Me.SimpleButton_Confirm.Name = "SimpleButton_Confirm"
        Me.SimpleButton_Confirm.Size = New System.Drawing.Size(183, 22)
        Me.SimpleButton_Confirm.StyleController = Me.LayoutControl_Delete
        Me.SimpleButton_Confirm.TabIndex = 1
        Me.SimpleButton_Confirm.Text = "Confirm"
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(7, 241)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(181, 22)
        Me.SimpleButton_Cancel.StyleController = Me.LayoutControl_Delete
        Me.SimpleButton_Cancel.TabIndex = 2
        Me.SimpleButton_Cancel.Text = "Cancel"
        '
        'ListBoxControl_Confirm
        '
        Me.ListBoxControl_Confirm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxControl_Confirm.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ListBoxControl_Confirm.HotTrackItems = True
        Me.ListBoxControl_Confirm.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnHotTrackEx
        Me.ListBoxControl_Confirm.Location = New System.Drawing.Point(7, 24)
        Me.ListBoxControl_Confirm.Name = "ListBoxControl_Confirm"
        Me.ListBoxControl_Confirm.Size = New System.Drawing.Size(368, 213)
        Me.ListBoxControl_Confirm.StyleController = Me.LayoutControl_Delete
        Me.ListBoxControl_Confirm.TabIndex = 0
        '
        'LayoutControlGroup_Delete
        '
        Me.LayoutControlGroup_Delete.CustomizationFormText = "Design Management"
        Me.LayoutControlGroup_Delete.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Delete.GroupBordersVisible = False
        Me.LayoutControlGroup_Delete.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Delete, Me.LayoutControlItem_Confirm, Me.LayoutControlItem_Cancel, Me.LayoutControlItem_Confirm2})
        Me.LayoutControlGroup_Delete.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Delete.Name = "LayoutControlGroup_Delete"
        Me.LayoutControlGroup_Delete.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Delete.Size = New System.Drawing.Size(382, 270)
        Me.LayoutControlGroup_Delete.Text = "Design Management"
        Me.LayoutControlGroup_Delete.TextVisible = False
        '
        'LayoutControlItem_Delete
        '
        Me.LayoutControlItem_Delete.Control = Me.LabelControl_Delete
        Me.LayoutControlItem_Delete.CustomizationFormText = "Delete"
        Me.LayoutControlItem_Delete.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Delete.Name = "LayoutControlItem_Delete"
        Me.LayoutControlItem_Delete.Size = New System.Drawing.Size(372, 17)
        Me.LayoutControlItem_Delete.Text = "Delete"
        Me.LayoutControlItem_Delete.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Delete.TextVisible = False
        '
        'LayoutControlItem_Confirm
        '
        Me.LayoutControlItem_Confirm.Control = Me.ListBoxControl_Confirm
        Me.LayoutControlItem_Confirm.CustomizationFormText = "Confirm"
        Me.LayoutControlItem_Confirm.Location = New System.Drawing.Point(0, 17)
        Me.LayoutControlItem_Confirm.Name = "LayoutControlItem_Confirm"
        Me.LayoutControlItem_Confirm.Size = New System.Drawing.Size(372, 217)
        Me.LayoutControlItem_Confirm.Text = "Confirm"
        Me.LayoutControlItem_Confirm.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Confirm.TextVisible = False
        '
        'LayoutControlItem_Cancel
        '
        Me.LayoutControlItem_Cancel.Control = Me.SimpleButton_Cancel
        Me.LayoutControlItem_Cancel.CustomizationFormText = "Cancel"
        Me.LayoutControlItem_Cancel.Location = New System.Drawing.Point(0, 234)
        Me.LayoutControlItem_Cancel.Name = "LayoutControlItem_Cancel"
        Me.LayoutControlItem_Cancel.Size = New System.Drawing.Size(185, 26)
        Me.LayoutControlItem_Cancel.Text = "Cancel"
        Me.LayoutControlItem_Cancel.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Cancel.TextVisible = False
        '
        'LayoutControlItem_Confirm2
        '
        Me.LayoutControlItem_Confirm2.Control = Me.SimpleButton_Confirm
        Me.LayoutControlItem_Confirm2.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem_Confirm2.Location = New System.Drawing.Point(185, 234)
        Me.LayoutControlItem_Confirm2.Name = "LayoutControlItem_Confirm2"
        Me.LayoutControlItem_Confirm2.Size = New System.Drawing.Size(187, 26)
        Me.LayoutControlItem_Confirm2.Text = "Confirm"
        Me.LayoutControlItem_Confirm2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Confirm2.TextVisible = False
        '
        'FileSystemWatcher_Designs
        '
        Me.FileSystemWatcher_Designs.EnableRaisingEvents = True
        Me.FileSystemWatcher_Designs.IncludeSubdirectories = True
        Me.FileSystemWatcher_Designs.SynchronizingObject = Me
        '
        'FormDesignManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 620)
        Me.Controls.Add(Me.PanelControl_Confirm)
        Me.Controls.Add(Me.LayoutControl_Design)
        Me.Controls.Add(Me.SimpleButton_Done)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormDesignManagement"
        Me.TabText = "Design Management"
        Me.Text = "Design Management"
        CType(Me.PopupMenu_Actions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager_Main, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl_Design, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Design.ResumeLayout(False)
        CType(Me.LayoutControlGroup_Design, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Design, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl_Confirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl_Confirm.ResumeLayout(False)
        CType(Me.LayoutControl_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Delete.ResumeLayout(False)
        CType(Me.ListBoxControl_Confirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Confirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Confirm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher_Designs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MXFlowLayoutPanel_Thumbs As GalleNix.MXFlowLayoutPanel
    Friend WithEvents PopupMenu_Actions As DevExpress.XtraBars.PopupMenu
    Friend WithEvents SimpleButton_Done As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarButtonItem_Copy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem_Delete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem_Edit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager_Main As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PanelControl_Confirm As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Confirm As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ListBoxControl_Confirm As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl_Delete As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FileSystemWatcher_Designs As System.IO.FileSystemWatcher
    Friend WithEvents LayoutControl_Design As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Design As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Design As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControl_Delete As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Delete As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Delete As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Confirm As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Cancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Confirm2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Bar_Management As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem_SelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem_None As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem_Undelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem_Merge As DevExpress.XtraBars.BarButtonItem
End Class
