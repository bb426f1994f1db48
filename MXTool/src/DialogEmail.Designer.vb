<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogEmail))
        Me.TextEdit_Subject = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControl_Email = New DevExpress.XtraLayout.LayoutControl()
        Me.MemoEdit_Message = New DevExpress.XtraEditors.MemoEdit()
        Me.SimpleButton_Send = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEdit_To = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup_Email = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_Header = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_To = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Subject = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup_Message = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Message = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.TextEdit_Subject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Email.SuspendLayout()
        CType(Me.MemoEdit_Message.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_To.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Header, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_To, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Subject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Message, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Message, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextEdit_Subject
        '
        Me.TextEdit_Subject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit_Subject.Location = New System.Drawing.Point(54, 58)
        Me.TextEdit_Subject.Name = "TextEdit_Subject"
        Me.TextEdit_Subject.Size = New System.Drawing.Size(677, 20)
        Me.TextEdit_Subject.StyleController = Me.LayoutControl_Email
        Me.TextEdit_Subject.TabIndex = 3
        '
        'LayoutControl_Email
        '
        Me.LayoutControl_Email.AllowCustomization = False
        Me.LayoutControl_Email.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LayoutControl_Email.Controls.Add(Me.MemoEdit_Message)
        Me.LayoutControl_Email.Controls.Add(Me.TextEdit_Subject)
        Me.LayoutControl_Email.Controls.Add(Me.TextEdit_To)
        Me.LayoutControl_Email.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Email.Name = "LayoutControl_Email"
        Me.LayoutControl_Email.OptionsView.AllowHotTrack = True
        Me.LayoutControl_Email.Root = Me.LayoutControlGroup_Email
        Me.LayoutControl_Email.Size = New System.Drawing.Size(746, 380)
        Me.LayoutControl_Email.TabIndex = 6
        Me.LayoutControl_Email.Text = "Email"
        '
        'MemoEdit_Message
        '
        Me.MemoEdit_Message.Location = New System.Drawing.Point(15, 117)
        Me.MemoEdit_Message.Name = "MemoEdit_Message"
        Me.MemoEdit_Message.Size = New System.Drawing.Size(716, 248)
        Me.MemoEdit_Message.StyleController = Me.LayoutControl_Email
        Me.MemoEdit_Message.TabIndex = 1
        '
        'SimpleButton_Send
        '
        Me.SimpleButton_Send.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Send.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_Send.Location = New System.Drawing.Point(578, 386)
        Me.SimpleButton_Send.Name = "SimpleButton_Send"
        Me.SimpleButton_Send.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Send.TabIndex = 3
        Me.SimpleButton_Send.Text = "Send"
        '
        'TextEdit_To
        '
        Me.TextEdit_To.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit_To.Location = New System.Drawing.Point(54, 34)
        Me.TextEdit_To.Name = "TextEdit_To"
        Me.TextEdit_To.Size = New System.Drawing.Size(677, 20)
        Me.TextEdit_To.StyleController = Me.LayoutControl_Email
        Me.TextEdit_To.TabIndex = 0
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(659, 386)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Cancel.TabIndex = 4
        Me.SimpleButton_Cancel.Text = "Cancel"
        '
        'LayoutControlGroup_Email
        '
        Me.LayoutControlGroup_Email.CustomizationFormText = "Email"
        Me.LayoutControlGroup_Email.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Email.GroupBordersVisible = False
        Me.LayoutControlGroup_Email.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_Header, Me.LayoutControlGroup_Message})
        Me.LayoutControlGroup_Email.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Email.Name = "LayoutControlGroup_Email"
        Me.LayoutControlGroup_Email.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Email.ShowInCustomizationForm = False
        Me.LayoutControlGroup_Email.Size = New System.Drawing.Size(746, 380)
        Me.LayoutControlGroup_Email.Text = "Email"
        Me.LayoutControlGroup_Email.TextVisible = False
        '
        'LayoutControlGroup_Header
        '
        Me.LayoutControlGroup_Header.CustomizationFormText = "Header"
        Me.LayoutControlGroup_Header.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_To, Me.LayoutControlItem_Subject})
        Me.LayoutControlGroup_Header.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Header.Name = "LayoutControlGroup_Header"
        Me.LayoutControlGroup_Header.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Header.Size = New System.Drawing.Size(736, 83)
        Me.LayoutControlGroup_Header.Text = "Header"
        '
        'LayoutControlItem_To
        '
        Me.LayoutControlItem_To.Control = Me.TextEdit_To
        Me.LayoutControlItem_To.CustomizationFormText = "To"
        Me.LayoutControlItem_To.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_To.Name = "LayoutControlItem_To"
        Me.LayoutControlItem_To.Size = New System.Drawing.Size(720, 24)
        Me.LayoutControlItem_To.Text = "To"
        Me.LayoutControlItem_To.TextSize = New System.Drawing.Size(36, 13)
        '
        'LayoutControlItem_Subject
        '
        Me.LayoutControlItem_Subject.Control = Me.TextEdit_Subject
        Me.LayoutControlItem_Subject.CustomizationFormText = "Subject"
        Me.LayoutControlItem_Subject.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem_Subject.Name = "LayoutControlItem_Subject"
        Me.LayoutControlItem_Subject.Size = New System.Drawing.Size(720, 24)
        Me.LayoutControlItem_Subject.Text = "Subject"
        Me.LayoutControlItem_Subject.TextSize = New System.Drawing.Size(36, 13)
        '
        'LayoutControlGroup_Message
        '
        Me.LayoutControlGroup_Message.CustomizationFormText = "Message"
        Me.LayoutControlGroup_Message.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Message})
        Me.LayoutControlGroup_Message.Location = New System.Drawing.Point(0, 83)
        Me.LayoutControlGroup_Message.Name = "LayoutControlGroup_Message"
        Me.LayoutControlGroup_Message.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Message.Size = New System.Drawing.Size(736, 287)
        Me.LayoutControlGroup_Message.Text = "Message"
        '
        'LayoutControlItem_Message
        '
        Me.LayoutControlItem_Message.Control = Me.MemoEdit_Message
        Me.LayoutControlItem_Message.CustomizationFormText = "Message"
        Me.LayoutControlItem_Message.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Message.Name = "LayoutControlItem_Message"
        Me.LayoutControlItem_Message.Size = New System.Drawing.Size(720, 252)
        Me.LayoutControlItem_Message.Text = "Message"
        Me.LayoutControlItem_Message.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Message.TextToControlDistance = 0
        Me.LayoutControlItem_Message.TextVisible = False
        '
        'DialogEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 420)
        Me.Controls.Add(Me.LayoutControl_Email)
        Me.Controls.Add(Me.SimpleButton_Cancel)
        Me.Controls.Add(Me.SimpleButton_Send)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email"
        CType(Me.TextEdit_Subject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl_Email, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Email.ResumeLayout(False)
        CType(Me.MemoEdit_Message.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_To.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Header, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_To, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Subject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Message, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Message, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextEdit_To As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MemoEdit_Message As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SimpleButton_Send As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit_Subject As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControl_Email As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Email As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup_Header As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_To As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Subject As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup_Message As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Message As DevExpress.XtraLayout.LayoutControlItem
End Class
