Imports DevExpress.XtraEditors
Imports DevExpress.Utils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpinningWaitPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.PictureEdit_Spinner = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl_Caption = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PictureEdit_Spinner.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureEdit_Spinner
        '
        Me.PictureEdit_Spinner.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit_Spinner.EditValue = My.Resources.Resources.BlueSpinner
        Me.PictureEdit_Spinner.Location = New System.Drawing.Point(3, 3)
        Me.PictureEdit_Spinner.Name = "PictureEdit_Spinner"
        Me.PictureEdit_Spinner.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit_Spinner.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit_Spinner.Properties.ShowMenu = False
        Me.PictureEdit_Spinner.Size = New System.Drawing.Size(210, 91)
        Me.PictureEdit_Spinner.TabIndex = 2
        '
        'LabelControl_Caption
        '
        Me.LabelControl_Caption.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Caption.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl_Caption.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl_Caption.AutoEllipsis = True
        Me.LabelControl_Caption.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_Caption.Location = New System.Drawing.Point(5, 69)
        Me.LabelControl_Caption.Name = "LabelControl_Caption"
        Me.LabelControl_Caption.Size = New System.Drawing.Size(207, 17)
        Me.LabelControl_Caption.TabIndex = 3
        Me.LabelControl_Caption.Text = "Caption"
        '
        'SpinningWaitPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.LabelControl_Caption)
        Me.Controls.Add(Me.PictureEdit_Spinner)
        Me.DoubleBuffered = True
        Me.Name = "SpinningWaitPanel"
        Me.Size = New System.Drawing.Size(216, 97)
        CType(Me.PictureEdit_Spinner.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureEdit_Spinner As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl_Caption As LabelControl

End Class
