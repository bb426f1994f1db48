<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.SimpleButton_Start = New System.Windows.Forms.Button
        Me.SimpleButton_Done = New System.Windows.Forms.Button
        Me.LabelControl1 = New System.Windows.Forms.Label
        Me.LabelControl2 = New System.Windows.Forms.Label
        Me.LabelControl4 = New System.Windows.Forms.Label
        Me.MemoEdit1 = New System.Windows.Forms.TextBox
        Me.PictureEdit4 = New System.Windows.Forms.PictureBox
        Me.PictureEdit2 = New System.Windows.Forms.PictureBox
        Me.PictureEdit1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton_Start
        '
        Me.SimpleButton_Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Start.Location = New System.Drawing.Point(378, 404)
        Me.SimpleButton_Start.Name = "SimpleButton_Start"
        Me.SimpleButton_Start.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Start.TabIndex = 0
        Me.SimpleButton_Start.Text = "Start"
        '
        'SimpleButton_Done
        '
        Me.SimpleButton_Done.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Done.Location = New System.Drawing.Point(459, 404)
        Me.SimpleButton_Done.Name = "SimpleButton_Done"
        Me.SimpleButton_Done.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Done.TabIndex = 1
        Me.SimpleButton_Done.Text = "Done"
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(55, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(479, 38)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Remove old font"
        Me.LabelControl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(56, 57)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(478, 38)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "Clean registry"
        Me.LabelControl2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(56, 101)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(478, 38)
        Me.LabelControl4.TabIndex = 9
        Me.LabelControl4.Text = "Completed with success"
        Me.LabelControl4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MemoEdit1.BackColor = System.Drawing.Color.White
        Me.MemoEdit1.Location = New System.Drawing.Point(13, 145)
        Me.MemoEdit1.Multiline = True
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.ReadOnly = True
        Me.MemoEdit1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MemoEdit1.Size = New System.Drawing.Size(521, 253)
        Me.MemoEdit1.TabIndex = 10
        '
        'PictureEdit4
        '
        Me.PictureEdit4.BackColor = System.Drawing.Color.White
        Me.PictureEdit4.Location = New System.Drawing.Point(13, 101)
        Me.PictureEdit4.Name = "PictureEdit4"
        Me.PictureEdit4.Size = New System.Drawing.Size(36, 38)
        Me.PictureEdit4.TabIndex = 8
        Me.PictureEdit4.TabStop = False
        '
        'PictureEdit2
        '
        Me.PictureEdit2.BackColor = System.Drawing.Color.White
        Me.PictureEdit2.Location = New System.Drawing.Point(13, 57)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Size = New System.Drawing.Size(36, 38)
        Me.PictureEdit2.TabIndex = 4
        Me.PictureEdit2.TabStop = False
        '
        'PictureEdit1
        '
        Me.PictureEdit1.BackColor = System.Drawing.Color.White
        Me.PictureEdit1.Location = New System.Drawing.Point(13, 13)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(36, 38)
        Me.PictureEdit1.TabIndex = 2
        Me.PictureEdit1.TabStop = False
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(546, 437)
        Me.Controls.Add(Me.MemoEdit1)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.PictureEdit4)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.PictureEdit2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.SimpleButton_Done)
        Me.Controls.Add(Me.SimpleButton_Start)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HotFix 0001"
        CType(Me.PictureEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SimpleButton_Start As System.Windows.Forms.Button
    Friend WithEvents SimpleButton_Done As System.Windows.Forms.Button
    Friend WithEvents PictureEdit1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl1 As System.Windows.Forms.Label
    Friend WithEvents LabelControl2 As System.Windows.Forms.Label
    Friend WithEvents PictureEdit2 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl4 As System.Windows.Forms.Label
    Friend WithEvents PictureEdit4 As System.Windows.Forms.PictureBox
    Friend WithEvents MemoEdit1 As System.Windows.Forms.TextBox

End Class
