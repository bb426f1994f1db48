<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ProgressBar_Marquee = New System.Windows.Forms.ProgressBar()
        Me.PictureBox_AB = New System.Windows.Forms.PictureBox()
        Me.Label_Caption = New System.Windows.Forms.Label()
        CType(Me.PictureBox_AB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgressBar_Marquee
        '
        Me.ProgressBar_Marquee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_Marquee.Location = New System.Drawing.Point(12, 143)
        Me.ProgressBar_Marquee.MarqueeAnimationSpeed = 50
        Me.ProgressBar_Marquee.Name = "ProgressBar_Marquee"
        Me.ProgressBar_Marquee.Size = New System.Drawing.Size(522, 23)
        Me.ProgressBar_Marquee.Step = 1
        Me.ProgressBar_Marquee.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar_Marquee.TabIndex = 0
        '
        'PictureBox_AB
        '
        Me.PictureBox_AB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PictureBox_AB.Image = Global.Splash.My.Resources.Resources.ABLogo
        Me.PictureBox_AB.Location = New System.Drawing.Point(12, 13)
        Me.PictureBox_AB.Name = "PictureBox_AB"
        Me.PictureBox_AB.Size = New System.Drawing.Size(522, 108)
        Me.PictureBox_AB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_AB.TabIndex = 1
        Me.PictureBox_AB.TabStop = False
        '
        'Label_Caption
        '
        Me.Label_Caption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Caption.Location = New System.Drawing.Point(12, 124)
        Me.Label_Caption.Name = "Label_Caption"
        Me.Label_Caption.Size = New System.Drawing.Size(522, 16)
        Me.Label_Caption.TabIndex = 2
        Me.Label_Caption.Text = "Starting application..."
        '
        'FormSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(546, 178)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_Caption)
        Me.Controls.Add(Me.PictureBox_AB)
        Me.Controls.Add(Me.ProgressBar_Marquee)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox_AB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBar_Marquee As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox_AB As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Caption As System.Windows.Forms.Label

End Class
