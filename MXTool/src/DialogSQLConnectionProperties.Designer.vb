<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSQLConnectionProperties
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
        Dim ConditionValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim ConditionValidationRule2 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim ConditionValidationRule3 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Me.LayoutControl_SQL = New DevExpress.XtraLayout.LayoutControl()
        Me.TextEdit_Password = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_Usernane = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit_AuthenticationMode = New DevExpress.XtraEditors.CheckEdit()
        Me.TextEdit_ServerName = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.DxValidationProvider_SQL = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider()
        CType(Me.LayoutControl_SQL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_SQL.SuspendLayout()
        CType(Me.TextEdit_Password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_Usernane.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_AuthenticationMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_ServerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider_SQL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl_SQL
        '
        Me.LayoutControl_SQL.AllowCustomization = False
        Me.LayoutControl_SQL.Controls.Add(Me.TextEdit_Password)
        Me.LayoutControl_SQL.Controls.Add(Me.TextEdit_Usernane)
        Me.LayoutControl_SQL.Controls.Add(Me.CheckEdit_AuthenticationMode)
        Me.LayoutControl_SQL.Controls.Add(Me.TextEdit_ServerName)
        Me.LayoutControl_SQL.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl_SQL.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_SQL.Name = "LayoutControl_SQL"
        Me.LayoutControl_SQL.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(740, 9, 250, 350)
        Me.LayoutControl_SQL.Root = Me.LayoutControlGroup1
        Me.LayoutControl_SQL.Size = New System.Drawing.Size(368, 210)
        Me.LayoutControl_SQL.TabIndex = 0
        Me.LayoutControl_SQL.Text = "LayoutControl1"
        '
        'TextEdit_Password
        '
        Me.TextEdit_Password.Location = New System.Drawing.Point(175, 166)
        Me.TextEdit_Password.Name = "TextEdit_Password"
        Me.TextEdit_Password.Properties.UseSystemPasswordChar = True
        Me.TextEdit_Password.Size = New System.Drawing.Size(169, 20)
        Me.TextEdit_Password.StyleController = Me.LayoutControl_SQL
        Me.TextEdit_Password.TabIndex = 7
        ConditionValidationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule1.ErrorText = "*"
        Me.DxValidationProvider_SQL.SetValidationRule(Me.TextEdit_Password, ConditionValidationRule1)
        '
        'TextEdit_Usernane
        '
        Me.TextEdit_Usernane.Location = New System.Drawing.Point(175, 142)
        Me.TextEdit_Usernane.Name = "TextEdit_Usernane"
        Me.TextEdit_Usernane.Size = New System.Drawing.Size(169, 20)
        Me.TextEdit_Usernane.StyleController = Me.LayoutControl_SQL
        Me.TextEdit_Usernane.TabIndex = 6
        ConditionValidationRule2.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule2.ErrorText = "*"
        Me.DxValidationProvider_SQL.SetValidationRule(Me.TextEdit_Usernane, ConditionValidationRule2)
        '
        'CheckEdit_AuthenticationMode
        '
        Me.CheckEdit_AuthenticationMode.Location = New System.Drawing.Point(175, 110)
        Me.CheckEdit_AuthenticationMode.Name = "CheckEdit_AuthenticationMode"
        Me.CheckEdit_AuthenticationMode.Properties.Caption = ""
        Me.CheckEdit_AuthenticationMode.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_AuthenticationMode.Properties.PictureChecked = My.Resources.Resources.Tick_24x24
        Me.CheckEdit_AuthenticationMode.Properties.PictureUnchecked = My.Resources.Resources.Cross_Disabled_24x24
        Me.CheckEdit_AuthenticationMode.Size = New System.Drawing.Size(169, 28)
        Me.CheckEdit_AuthenticationMode.StyleController = Me.LayoutControl_SQL
        Me.CheckEdit_AuthenticationMode.TabIndex = 5
        '
        'TextEdit_ServerName
        '
        Me.TextEdit_ServerName.Location = New System.Drawing.Point(175, 43)
        Me.TextEdit_ServerName.Name = "TextEdit_ServerName"
        Me.TextEdit_ServerName.Size = New System.Drawing.Size(169, 20)
        Me.TextEdit_ServerName.StyleController = Me.LayoutControl_SQL
        Me.TextEdit_ServerName.TabIndex = 4
        ConditionValidationRule3.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule3.ErrorText = "."
        Me.DxValidationProvider_SQL.SetValidationRule(Me.TextEdit_ServerName, ConditionValidationRule3)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup3})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(368, 210)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "SQL Server Login"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem2})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 67)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(348, 123)
        Me.LayoutControlGroup2.Text = "SQL Server Login"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.TextEdit_Usernane
        Me.LayoutControlItem3.CustomizationFormText = "Username"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 32)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(324, 24)
        Me.LayoutControlItem3.Text = "Username"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(148, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.TextEdit_Password
        Me.LayoutControlItem4.CustomizationFormText = "Password"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 56)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(324, 24)
        Me.LayoutControlItem4.Text = "Password"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(148, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CheckEdit_AuthenticationMode
        Me.LayoutControlItem2.CustomizationFormText = "Windows Integrated Security"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(324, 32)
        Me.LayoutControlItem2.Text = "Use SQL Server Authentication"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(148, 13)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Server Details"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(348, 67)
        Me.LayoutControlGroup3.Text = "Server Details"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.TextEdit_ServerName
        Me.LayoutControlItem1.CustomizationFormText = "Server Name"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(324, 24)
        Me.LayoutControlItem1.Text = "Server Name"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(148, 13)
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(281, 212)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Cancel.TabIndex = 1
        Me.SimpleButton_Cancel.Text = "Cancel"
        '
        'SimpleButton_OK
        '
        Me.SimpleButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_OK.Location = New System.Drawing.Point(200, 212)
        Me.SimpleButton_OK.Name = "SimpleButton_OK"
        Me.SimpleButton_OK.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_OK.TabIndex = 2
        Me.SimpleButton_OK.Text = "OK"
        '
        'DxValidationProvider_SQL
        '
        Me.DxValidationProvider_SQL.ValidationMode = DevExpress.XtraEditors.DXErrorProvider.ValidationMode.Manual
        '
        'DialogSQLConnectionProperties
        '
        Me.AcceptButton = Me.SimpleButton_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton_Cancel
        Me.ClientSize = New System.Drawing.Size(368, 247)
        Me.Controls.Add(Me.SimpleButton_OK)
        Me.Controls.Add(Me.SimpleButton_Cancel)
        Me.Controls.Add(Me.LayoutControl_SQL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSQLConnectionProperties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SQL Server Connection Properties"
        CType(Me.LayoutControl_SQL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_SQL.ResumeLayout(False)
        CType(Me.TextEdit_Password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_Usernane.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_AuthenticationMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_ServerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider_SQL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl_SQL As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents CheckEdit_AuthenticationMode As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TextEdit_ServerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleButton_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit_Password As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_Usernane As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DxValidationProvider_SQL As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
End Class
