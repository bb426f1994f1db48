<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogEmailProject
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
        Me.LabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.ComboBoxEdit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckEdit_Media = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.ComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_Media.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl
        '
        Me.LabelControl.Location = New System.Drawing.Point(13, 13)
        Me.LabelControl.Name = "LabelControl"
        Me.LabelControl.Size = New System.Drawing.Size(148, 13)
        Me.LabelControl.TabIndex = 0
        Me.LabelControl.Text = "Please select a project to email"
        '
        'ComboBoxEdit
        '
        Me.ComboBoxEdit.Location = New System.Drawing.Point(12, 32)
        Me.ComboBoxEdit.Name = "ComboBoxEdit"
        Me.ComboBoxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit.Size = New System.Drawing.Size(279, 20)
        Me.ComboBoxEdit.TabIndex = 6
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(216, 98)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Cancel.TabIndex = 9
        Me.SimpleButton_Cancel.Text = "Cancel"
        '
        'SimpleButton_OK
        '
        Me.SimpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_OK.Location = New System.Drawing.Point(135, 98)
        Me.SimpleButton_OK.Name = "SimpleButton_OK"
        Me.SimpleButton_OK.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_OK.TabIndex = 8
        Me.SimpleButton_OK.Text = "OK"
        '
        'CheckEdit_Media
        '
        Me.CheckEdit_Media.Location = New System.Drawing.Point(12, 58)
        Me.CheckEdit_Media.Name = "CheckEdit_Media"
        Me.CheckEdit_Media.Properties.Caption = "Include Media"
        Me.CheckEdit_Media.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_Media.Properties.PictureChecked = My.Resources.Resources.Tick_24x24
        Me.CheckEdit_Media.Properties.PictureUnchecked = My.Resources.Resources.Cross_Disabled_24x24
        Me.CheckEdit_Media.Size = New System.Drawing.Size(124, 28)
        Me.CheckEdit_Media.TabIndex = 7
        '
        'DialogEmailProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 135)
        Me.Controls.Add(Me.SimpleButton_Cancel)
        Me.Controls.Add(Me.SimpleButton_OK)
        Me.Controls.Add(Me.CheckEdit_Media)
        Me.Controls.Add(Me.ComboBoxEdit)
        Me.Controls.Add(Me.LabelControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogEmailProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Email Project"
        CType(Me.ComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_Media.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SimpleButton_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckEdit_Media As DevExpress.XtraEditors.CheckEdit
End Class
