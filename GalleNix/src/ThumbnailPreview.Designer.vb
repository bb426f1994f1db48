<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThumbnailPreview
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
        Me.GroupControl_Thumbnails = New DevExpress.XtraEditors.GroupControl()
        Me.MXFlowLayoutPanel_Thumbnails = New GalleNix.MXFlowLayoutPanel()
        CType(Me.GroupControl_Thumbnails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_Thumbnails.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl_Thumbnails
        '
        Me.GroupControl_Thumbnails.Controls.Add(Me.MXFlowLayoutPanel_Thumbnails)
        Me.GroupControl_Thumbnails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl_Thumbnails.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl_Thumbnails.Name = "GroupControl_Thumbnails"
        Me.GroupControl_Thumbnails.Size = New System.Drawing.Size(339, 278)
        Me.GroupControl_Thumbnails.TabIndex = 1
        Me.GroupControl_Thumbnails.Text = "Caption"
        '
        'FlowLayoutPanel_Thumbnails
        '
        Me.MXFlowLayoutPanel_Thumbnails.AutoScroll = True
        Me.MXFlowLayoutPanel_Thumbnails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MXFlowLayoutPanel_Thumbnails.Location = New System.Drawing.Point(2, 22)
        Me.MXFlowLayoutPanel_Thumbnails.Name = "FlowLayoutPanel_Thumbnails"
        Me.MXFlowLayoutPanel_Thumbnails.Size = New System.Drawing.Size(335, 254)
        Me.MXFlowLayoutPanel_Thumbnails.TabIndex = 0
        '
        'ThumbnailPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupControl_Thumbnails)
        Me.DoubleBuffered = True
        Me.Name = "ThumbnailPreview"
        Me.Size = New System.Drawing.Size(339, 278)
        CType(Me.GroupControl_Thumbnails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_Thumbnails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl_Thumbnails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents MXFlowLayoutPanel_Thumbnails As GalleNix.MXFlowLayoutPanel

End Class
