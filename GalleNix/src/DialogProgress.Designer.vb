Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraLayout
Imports Localisation


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogProgress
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
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(DialogProgress))
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.LayoutControl_Progress = New DevExpress.XtraLayout.LayoutControl()
        Me.LabelControl_Caption = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlGroup_Progress = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Caption = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Progress = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl_Progress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Progress.SuspendLayout()
        CType(Me.LayoutControlGroup_Progress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Caption,System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Progress,System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl1.Location = New System.Drawing.Point(2, 19)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl1.Size = New System.Drawing.Size(288, 70)
        Me.ProgressBarControl1.StyleController = Me.LayoutControl_Progress
        Me.ProgressBarControl1.TabIndex = 0
        '
        'LayoutControl_Progress
        '
        Me.LayoutControl_Progress.AllowCustomization = false
        Me.LayoutControl_Progress.Controls.Add(Me.LabelControl_Caption)
        Me.LayoutControl_Progress.Controls.Add(Me.ProgressBarControl1)
        Me.LayoutControl_Progress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Progress.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Progress.Name = "LayoutControl_Progress"
        Me.LayoutControl_Progress.Root = Me.LayoutControlGroup_Progress
        Me.LayoutControl_Progress.Size = New System.Drawing.Size(292, 91)
        Me.LayoutControl_Progress.TabIndex = 2
        Me.LayoutControl_Progress.Text = "LayoutControl1"
        '
        'LabelControl_Caption
        '
        Me.LabelControl_Caption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Caption.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl_Caption.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Caption.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl_Caption.Name = "LabelControl_Caption"
        Me.LabelControl_Caption.Size = New System.Drawing.Size(288, 13)
        Me.LabelControl_Caption.StyleController = Me.LayoutControl_Progress
        Me.LabelControl_Caption.TabIndex = 1
        Me.LabelControl_Caption.Text = "Caption"
        '
        'LayoutControlGroup_Progress
        '
        Me.LayoutControlGroup_Progress.CustomizationFormText = "LayoutControlGroup_Progress"
        Me.LayoutControlGroup_Progress.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Progress.GroupBordersVisible = false
        Me.LayoutControlGroup_Progress.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Caption, Me.LayoutControlItem_Progress})
        Me.LayoutControlGroup_Progress.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Progress.Name = "LayoutControlGroup_Progress"
        Me.LayoutControlGroup_Progress.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Progress.Size = New System.Drawing.Size(292, 91)
        Me.LayoutControlGroup_Progress.TextVisible = false
        '
        'LayoutControlItem_Caption
        '
        Me.LayoutControlItem_Caption.Control = Me.LabelControl_Caption
        Me.LayoutControlItem_Caption.CustomizationFormText = "LayoutControlItem_Caption"
        Me.LayoutControlItem_Caption.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Caption.Name = "LayoutControlItem_Caption"
        Me.LayoutControlItem_Caption.Size = New System.Drawing.Size(292, 17)
        Me.LayoutControlItem_Caption.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Caption.TextVisible = false
        '
        'LayoutControlItem_Progress
        '
        Me.LayoutControlItem_Progress.Control = Me.ProgressBarControl1
        Me.LayoutControlItem_Progress.CustomizationFormText = "LayoutControlItem_Progress"
        Me.LayoutControlItem_Progress.Location = New System.Drawing.Point(0, 17)
        Me.LayoutControlItem_Progress.MinSize = New System.Drawing.Size(54, 16)
        Me.LayoutControlItem_Progress.Name = "LayoutControlItem_Progress"
        Me.LayoutControlItem_Progress.Size = New System.Drawing.Size(292, 74)
        Me.LayoutControlItem_Progress.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem_Progress.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Progress.TextVisible = false
        '
        'DialogProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 91)
        Me.ControlBox = false
        Me.Controls.Add(Me.LayoutControl_Progress)
        Me.DoubleBuffered = true
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "DialogProgress"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Progress"
        Me.TopMost = true
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl_Progress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Progress.ResumeLayout(false)
        CType(Me.LayoutControlGroup_Progress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Caption,System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Progress,System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)
    End Sub
    Friend WithEvents ProgressBarControl1 As ProgressBarControl
    Friend WithEvents LabelControl_Caption As LabelControl
    Friend WithEvents LayoutControl_Progress As LayoutControl
    Friend WithEvents LayoutControlGroup_Progress As LayoutControlGroup
    Friend WithEvents LayoutControlItem_Caption As LayoutControlItem
    Friend WithEvents LayoutControlItem_Progress As LayoutControlItem
End Class
