<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogFailedTotalsDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogFailedTotalsDetails))
        Me.SimpleButton_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.DxValidationProvider_Project = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider()
        Me.GridControl_Main = New DevExpress.XtraGrid.GridControl()
        Me.GridView_Main = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colFilename = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colException = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReprocessingFailure = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit_Boolean = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colLastProcessedTableName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControl_Errors = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_ErrorGrid = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.DxValidationProvider_Project, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit_Boolean, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl_Errors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Errors.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ErrorGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton_OK
        '
        Me.SimpleButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_OK.Location = New System.Drawing.Point(679, 482)
        Me.SimpleButton_OK.Name = "SimpleButton_OK"
        Me.SimpleButton_OK.Size = New System.Drawing.Size(75, 22)
        Me.SimpleButton_OK.TabIndex = 5
        Me.SimpleButton_OK.Text = "OK"
        '
        'DxValidationProvider_Project
        '
        Me.DxValidationProvider_Project.ValidationMode = DevExpress.XtraEditors.DXErrorProvider.ValidationMode.[Manual]
        '
        'GridControl_Main
        '
        Me.GridControl_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl_Main.Location = New System.Drawing.Point(24, 42)
        Me.GridControl_Main.MainView = Me.GridView_Main
        Me.GridControl_Main.Name = "GridControl_Main"
        Me.GridControl_Main.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit_Boolean})
        Me.GridControl_Main.Size = New System.Drawing.Size(718, 410)
        Me.GridControl_Main.TabIndex = 6
        Me.GridControl_Main.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_Main})
        '
        'GridView_Main
        '
        Me.GridView_Main.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Main.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView_Main.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Main.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView_Main.Appearance.Row.Options.UseTextOptions = True
        Me.GridView_Main.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GridView_Main.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView_Main.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colFilename, Me.colException, Me.colIsReprocessingFailure, Me.colLastProcessedTableName})
        Me.GridView_Main.GridControl = Me.GridControl_Main
        Me.GridView_Main.GroupCount = 1
        Me.GridView_Main.GroupFormat = "{2}"
        Me.GridView_Main.Name = "GridView_Main"
        Me.GridView_Main.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView_Main.OptionsBehavior.Editable = False
        Me.GridView_Main.OptionsDetail.EnableMasterViewMode = False
        Me.GridView_Main.OptionsView.AutoCalcPreviewLineCount = True
        Me.GridView_Main.OptionsView.BestFitMaxRowCount = 100
        Me.GridView_Main.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView_Main.OptionsView.EnableAppearanceOddRow = True
        Me.GridView_Main.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridView_Main.OptionsView.ShowGroupPanel = False
        Me.GridView_Main.OptionsView.ShowPreview = True
        Me.GridView_Main.PreviewFieldName = "Error"
        Me.GridView_Main.PreviewIndent = 10
        Me.GridView_Main.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colIsReprocessingFailure, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colFilename, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colFilename
        '
        Me.colFilename.Caption = "Filename"
        Me.colFilename.FieldName = "Filename"
        Me.colFilename.Name = "colFilename"
        Me.colFilename.SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        Me.colFilename.Visible = True
        Me.colFilename.VisibleIndex = 0
        Me.colFilename.Width = 250
        '
        'colException
        '
        Me.colException.AppearanceCell.Options.UseTextOptions = True
        Me.colException.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colException.Caption = "Error"
        Me.colException.FieldName = "Error"
        Me.colException.Name = "colException"
        Me.colException.Width = 343
        '
        'colIsReprocessingFailure
        '
        Me.colIsReprocessingFailure.Caption = "Reprocessing Failure"
        Me.colIsReprocessingFailure.ColumnEdit = Me.RepositoryItemCheckEdit_Boolean
        Me.colIsReprocessingFailure.FieldName = "IsReprocessingFailure"
        Me.colIsReprocessingFailure.Name = "colIsReprocessingFailure"
        Me.colIsReprocessingFailure.Width = 272
        '
        'RepositoryItemCheckEdit_Boolean
        '
        Me.RepositoryItemCheckEdit_Boolean.AutoHeight = False
        Me.RepositoryItemCheckEdit_Boolean.Name = "RepositoryItemCheckEdit_Boolean"
        '
        'colLastProcessedTableName
        '
        Me.colLastProcessedTableName.Caption = "Table Name"
        Me.colLastProcessedTableName.FieldName = "LastProcessedTableName"
        Me.colLastProcessedTableName.Name = "colLastProcessedTableName"
        Me.colLastProcessedTableName.Visible = True
        Me.colLastProcessedTableName.VisibleIndex = 1
        Me.colLastProcessedTableName.Width = 131
        '
        'LayoutControl_Errors
        '
        Me.LayoutControl_Errors.AllowCustomization = False
        Me.LayoutControl_Errors.Controls.Add(Me.GridControl_Main)
        Me.LayoutControl_Errors.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl_Errors.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Errors.Name = "LayoutControl_Errors"
        Me.LayoutControl_Errors.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(913, 38, 250, 350)
        Me.LayoutControl_Errors.Root = Me.LayoutControlGroup1
        Me.LayoutControl_Errors.Size = New System.Drawing.Size(766, 476)
        Me.LayoutControl_Errors.TabIndex = 7
        Me.LayoutControl_Errors.Text = "LayoutControl1"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(766, 476)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Server Details"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_ErrorGrid})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(746, 456)
        Me.LayoutControlGroup3.Text = "Below is a list of all totals import failures."
        '
        'LayoutControlItem_ErrorGrid
        '
        Me.LayoutControlItem_ErrorGrid.Control = Me.GridControl_Main
        Me.LayoutControlItem_ErrorGrid.CustomizationFormText = "Totals Errors"
        Me.LayoutControlItem_ErrorGrid.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_ErrorGrid.Name = "LayoutControlItem_ErrorGrid"
        Me.LayoutControlItem_ErrorGrid.Size = New System.Drawing.Size(722, 414)
        Me.LayoutControlItem_ErrorGrid.Text = "Totals Errors"
        Me.LayoutControlItem_ErrorGrid.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_ErrorGrid.TextVisible = False
        '
        'DialogFailedTotalsDetails
        '
        Me.AcceptButton = Me.SimpleButton_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.SimpleButton_OK
        Me.ClientSize = New System.Drawing.Size(766, 516)
        Me.Controls.Add(Me.LayoutControl_Errors)
        Me.Controls.Add(Me.SimpleButton_OK)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogFailedTotalsDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Totals Errors"
        CType(Me.DxValidationProvider_Project, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl_Main, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_Main, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit_Boolean, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl_Errors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Errors.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ErrorGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SimpleButton_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DxValidationProvider_Project As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents GridControl_Main As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView_Main As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colFilename As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colException As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReprocessingFailure As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastProcessedTableName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit_Boolean As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LayoutControl_Errors As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_ErrorGrid As DevExpress.XtraLayout.LayoutControlItem
End Class
