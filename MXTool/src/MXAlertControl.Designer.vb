<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MXAlertControl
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
        Me.LabelControl_Caption = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl_Message = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl_Date = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton_Save = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Email = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_View = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Acknowledge = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveFileDialog_Results = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog_Results = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'LabelControl_Caption
        '
        Me.LabelControl_Caption.Appearance.BackColor = System.Drawing.Color.LightSalmon
        Me.LabelControl_Caption.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl_Caption.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl_Caption.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_Caption.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl_Caption.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl_Caption.Name = "LabelControl_Caption"
        Me.LabelControl_Caption.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl_Caption.Size = New System.Drawing.Size(361, 25)
        Me.LabelControl_Caption.TabIndex = 0
        Me.LabelControl_Caption.Text = "Alert_Caption"
        '
        'LabelControl_Message
        '
        Me.LabelControl_Message.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Message.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl_Message.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_Message.Location = New System.Drawing.Point(3, 50)
        Me.LabelControl_Message.Name = "LabelControl_Message"
        Me.LabelControl_Message.Padding = New System.Windows.Forms.Padding(3)
        Me.LabelControl_Message.Size = New System.Drawing.Size(279, 39)
        Me.LabelControl_Message.TabIndex = 1
        Me.LabelControl_Message.Text = "Message"
        '
        'LabelControl_Date
        '
        Me.LabelControl_Date.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Date.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_Date.Location = New System.Drawing.Point(3, 29)
        Me.LabelControl_Date.Name = "LabelControl_Date"
        Me.LabelControl_Date.Padding = New System.Windows.Forms.Padding(3)
        Me.LabelControl_Date.Size = New System.Drawing.Size(282, 16)
        Me.LabelControl_Date.TabIndex = 4
        Me.LabelControl_Date.Text = "Message"
        '
        'SimpleButton_Save
        '
        Me.SimpleButton_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Save.Image = My.Resources.Resources.Disk_24x24
        Me.SimpleButton_Save.Location = New System.Drawing.Point(326, 63)
        Me.SimpleButton_Save.LookAndFeel.SkinName = "Office 2013"
        Me.SimpleButton_Save.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton_Save.Name = "SimpleButton_Save"
        Me.SimpleButton_Save.Size = New System.Drawing.Size(32, 26)
        Me.SimpleButton_Save.TabIndex = 6
        Me.SimpleButton_Save.ToolTip = "Save"
        '
        'SimpleButton_Email
        '
        Me.SimpleButton_Email.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Email.Image = My.Resources.Resources.Email_24x24
        Me.SimpleButton_Email.Location = New System.Drawing.Point(288, 63)
        Me.SimpleButton_Email.LookAndFeel.SkinName = "Office 2013"
        Me.SimpleButton_Email.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton_Email.Name = "SimpleButton_Email"
        Me.SimpleButton_Email.Size = New System.Drawing.Size(32, 26)
        Me.SimpleButton_Email.TabIndex = 5
        Me.SimpleButton_Email.ToolTip = "Email"
        '
        'SimpleButton_View
        '
        Me.SimpleButton_View.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_View.Image = My.Resources.Resources.View_24x24
        Me.SimpleButton_View.Location = New System.Drawing.Point(326, 31)
        Me.SimpleButton_View.LookAndFeel.SkinName = "Office 2013"
        Me.SimpleButton_View.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton_View.Name = "SimpleButton_View"
        Me.SimpleButton_View.Size = New System.Drawing.Size(32, 26)
        Me.SimpleButton_View.TabIndex = 3
        Me.SimpleButton_View.ToolTip = "View Detail"
        '
        'SimpleButton_Acknowledge
        '
        Me.SimpleButton_Acknowledge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Acknowledge.Image = My.Resources.Resources.Tick_24x24
        Me.SimpleButton_Acknowledge.Location = New System.Drawing.Point(288, 31)
        Me.SimpleButton_Acknowledge.LookAndFeel.SkinName = "Office 2013"
        Me.SimpleButton_Acknowledge.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton_Acknowledge.Name = "SimpleButton_Acknowledge"
        Me.SimpleButton_Acknowledge.Size = New System.Drawing.Size(32, 26)
        Me.SimpleButton_Acknowledge.TabIndex = 2
        Me.SimpleButton_Acknowledge.ToolTip = "Acknowledge"
        '
        'OpenFileDialog_Results
        '
        Me.OpenFileDialog_Results.Filter = "MX Alert Results|*.mex;*.mcr"
        '
        'MXAlertControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.SimpleButton_Save)
        Me.Controls.Add(Me.SimpleButton_Email)
        Me.Controls.Add(Me.SimpleButton_View)
        Me.Controls.Add(Me.SimpleButton_Acknowledge)
        Me.Controls.Add(Me.LabelControl_Message)
        Me.Controls.Add(Me.LabelControl_Caption)
        Me.Controls.Add(Me.LabelControl_Date)
        Me.Name = "MXAlertControl"
        Me.Size = New System.Drawing.Size(361, 96)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl_Caption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl_Message As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton_Acknowledge As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_View As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl_Date As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton_Email As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Save As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog_Results As SaveFileDialog
    Friend WithEvents OpenFileDialog_Results As OpenFileDialog
End Class
