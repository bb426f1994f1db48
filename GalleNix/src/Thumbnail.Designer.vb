<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Thumbnail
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
        Me.components = New System.ComponentModel.Container()
        Me.Panel_Thumbnail = New System.Windows.Forms.Panel()
        Me.Label_Caption = New System.Windows.Forms.Label()
        Me.PictureBox_Thumbnail = New System.Windows.Forms.PictureBox()
        Me.ToolTip_Thumbnail = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox_State = New System.Windows.Forms.PictureBox()
        Me.Panel_Thumbnail.SuspendLayout()
        CType(Me.PictureBox_Thumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_State, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_Thumbnail
        '
        Me.Panel_Thumbnail.Controls.Add(Me.PictureBox_State)
        Me.Panel_Thumbnail.Controls.Add(Me.Label_Caption)
        Me.Panel_Thumbnail.Controls.Add(Me.PictureBox_Thumbnail)
        Me.Panel_Thumbnail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Thumbnail.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Thumbnail.Name = "Panel_Thumbnail"
        Me.Panel_Thumbnail.Size = New System.Drawing.Size(98, 120)
        Me.Panel_Thumbnail.TabIndex = 0
        '
        'Label_Caption
        '
        Me.Label_Caption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Caption.AutoEllipsis = True
        Me.Label_Caption.BackColor = System.Drawing.Color.Transparent
        Me.Label_Caption.Location = New System.Drawing.Point(0, 103)
        Me.Label_Caption.Name = "Label_Caption"
        Me.Label_Caption.Size = New System.Drawing.Size(99, 19)
        Me.Label_Caption.TabIndex = 1
        Me.Label_Caption.Text = "Label1"
        Me.Label_Caption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_Thumbnail
        '
        Me.PictureBox_Thumbnail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_Thumbnail.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Thumbnail.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_Thumbnail.Name = "PictureBox_Thumbnail"
        Me.PictureBox_Thumbnail.Size = New System.Drawing.Size(98, 100)
        Me.PictureBox_Thumbnail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Thumbnail.TabIndex = 2
        Me.PictureBox_Thumbnail.TabStop = False
        '
        'PictureBox_State
        '
        Me.PictureBox_State.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_State.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_State.Location = New System.Drawing.Point(71, 73)
        Me.PictureBox_State.Name = "PictureBox_State"
        Me.PictureBox_State.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox_State.TabIndex = 3
        Me.PictureBox_State.TabStop = False
        Me.PictureBox_State.Visible = False
        '
        'Thumbnail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Panel_Thumbnail)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DoubleBuffered = True
        Me.Name = "Thumbnail"
        Me.Size = New System.Drawing.Size(98, 120)
        Me.Panel_Thumbnail.ResumeLayout(False)
        CType(Me.PictureBox_Thumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_State, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Thumbnail As System.Windows.Forms.Panel
    Friend WithEvents Label_Caption As System.Windows.Forms.Label
    Friend WithEvents PictureBox_Thumbnail As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip_Thumbnail As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox_State As System.Windows.Forms.PictureBox

End Class
