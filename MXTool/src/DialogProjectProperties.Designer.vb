<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogProjectProperties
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
        Dim ConditionValidationRule3 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim ConditionValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim ConditionValidationRule2 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim ConditionValidationRule4 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim ConditionValidationRule5 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogProjectProperties))
        Me.SimpleButton_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControl_Project = New DevExpress.XtraLayout.LayoutControl()
        Me.ComboBoxEdit_Country = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit_ProjectName = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_CustomerName = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_MXiCategory = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit_ScaleType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit_Version = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ButtonEdit_Filename = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup_Project = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Version = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_ScaleType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_MXiCategory = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Filename = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Country = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.DxValidationProvider_Project = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider()
        CType(Me.LayoutControl_Project, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Project.SuspendLayout()
        CType(Me.ComboBoxEdit_Country.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_ProjectName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_CustomerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_MXiCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_ScaleType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_Version.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit_Filename.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Project, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Version, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ScaleType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_MXiCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Filename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Country, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider_Project, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton_OK
        '
        Me.SimpleButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_OK.Location = New System.Drawing.Point(219, 183)
        Me.SimpleButton_OK.Name = "SimpleButton_OK"
        Me.SimpleButton_OK.Size = New System.Drawing.Size(75, 22)
        Me.SimpleButton_OK.TabIndex = 5
        Me.SimpleButton_OK.Text = "OK"
        '
        'LayoutControl_Project
        '
        Me.LayoutControl_Project.AllowCustomization = False
        Me.LayoutControl_Project.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LayoutControl_Project.AutoScroll = False
        Me.LayoutControl_Project.Controls.Add(Me.ComboBoxEdit_Country)
        Me.LayoutControl_Project.Controls.Add(Me.TextEdit_ProjectName)
        Me.LayoutControl_Project.Controls.Add(Me.TextEdit_CustomerName)
        Me.LayoutControl_Project.Controls.Add(Me.TextEdit_MXiCategory)
        Me.LayoutControl_Project.Controls.Add(Me.ComboBoxEdit_ScaleType)
        Me.LayoutControl_Project.Controls.Add(Me.ComboBoxEdit_Version)
        Me.LayoutControl_Project.Controls.Add(Me.ButtonEdit_Filename)
        Me.LayoutControl_Project.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Project.Name = "LayoutControl_Project"
        Me.LayoutControl_Project.Root = Me.LayoutControlGroup_Project
        Me.LayoutControl_Project.Size = New System.Drawing.Size(387, 181)
        Me.LayoutControl_Project.TabIndex = 23
        Me.LayoutControl_Project.Text = "LayoutControl1"
        '
        'ComboBoxEdit_Country
        '
        Me.ComboBoxEdit_Country.Location = New System.Drawing.Point(74, 153)
        Me.ComboBoxEdit_Country.Name = "ComboBoxEdit_Country"
        Me.ComboBoxEdit_Country.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_Country.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_Country.Size = New System.Drawing.Size(306, 20)
        Me.ComboBoxEdit_Country.StyleController = Me.LayoutControl_Project
        Me.ComboBoxEdit_Country.TabIndex = 26
        '
        'TextEdit_ProjectName
        '
        Me.TextEdit_ProjectName.Location = New System.Drawing.Point(74, 31)
        Me.TextEdit_ProjectName.Name = "TextEdit_ProjectName"
        Me.TextEdit_ProjectName.Size = New System.Drawing.Size(306, 20)
        Me.TextEdit_ProjectName.StyleController = Me.LayoutControl_Project
        Me.TextEdit_ProjectName.TabIndex = 25
        ConditionValidationRule3.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule3.ErrorText = "."
        Me.DxValidationProvider_Project.SetValidationRule(Me.TextEdit_ProjectName, ConditionValidationRule3)
        '
        'TextEdit_CustomerName
        '
        Me.TextEdit_CustomerName.Location = New System.Drawing.Point(74, 7)
        Me.TextEdit_CustomerName.Name = "TextEdit_CustomerName"
        Me.TextEdit_CustomerName.Size = New System.Drawing.Size(306, 20)
        Me.TextEdit_CustomerName.StyleController = Me.LayoutControl_Project
        Me.TextEdit_CustomerName.TabIndex = 24
        ConditionValidationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule1.ErrorText = "."
        Me.DxValidationProvider_Project.SetValidationRule(Me.TextEdit_CustomerName, ConditionValidationRule1)
        '
        'TextEdit_MXiCategory
        '
        Me.TextEdit_MXiCategory.Location = New System.Drawing.Point(74, 103)
        Me.TextEdit_MXiCategory.Name = "TextEdit_MXiCategory"
        Me.TextEdit_MXiCategory.Size = New System.Drawing.Size(306, 20)
        Me.TextEdit_MXiCategory.StyleController = Me.LayoutControl_Project
        Me.TextEdit_MXiCategory.TabIndex = 4
        ConditionValidationRule2.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule2.ErrorText = "."
        Me.DxValidationProvider_Project.SetValidationRule(Me.TextEdit_MXiCategory, ConditionValidationRule2)
        '
        'ComboBoxEdit_ScaleType
        '
        Me.ComboBoxEdit_ScaleType.Location = New System.Drawing.Point(74, 55)
        Me.ComboBoxEdit_ScaleType.Name = "ComboBoxEdit_ScaleType"
        Me.ComboBoxEdit_ScaleType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_ScaleType.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_ScaleType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_ScaleType.Size = New System.Drawing.Size(306, 20)
        Me.ComboBoxEdit_ScaleType.StyleController = Me.LayoutControl_Project
        Me.ComboBoxEdit_ScaleType.TabIndex = 1
        ConditionValidationRule4.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule4.ErrorText = "."
        Me.DxValidationProvider_Project.SetValidationRule(Me.ComboBoxEdit_ScaleType, ConditionValidationRule4)
        '
        'ComboBoxEdit_Version
        '
        Me.ComboBoxEdit_Version.Location = New System.Drawing.Point(74, 79)
        Me.ComboBoxEdit_Version.Name = "ComboBoxEdit_Version"
        Me.ComboBoxEdit_Version.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_Version.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_Version.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_Version.Size = New System.Drawing.Size(306, 20)
        Me.ComboBoxEdit_Version.StyleController = Me.LayoutControl_Project
        Me.ComboBoxEdit_Version.TabIndex = 2
        ConditionValidationRule5.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule5.ErrorText = "."
        Me.DxValidationProvider_Project.SetValidationRule(Me.ComboBoxEdit_Version, ConditionValidationRule5)
        '
        'ButtonEdit_Filename
        '
        Me.ButtonEdit_Filename.Location = New System.Drawing.Point(74, 127)
        Me.ButtonEdit_Filename.Name = "ButtonEdit_Filename"
        Me.ButtonEdit_Filename.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.View_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "Browse To...", Nothing, Nothing, True)})
        Me.ButtonEdit_Filename.Properties.ReadOnly = True
        Me.ButtonEdit_Filename.Size = New System.Drawing.Size(306, 22)
        Me.ButtonEdit_Filename.StyleController = Me.LayoutControl_Project
        Me.ButtonEdit_Filename.TabIndex = 24
        '
        'LayoutControlGroup_Project
        '
        Me.LayoutControlGroup_Project.CustomizationFormText = "Project"
        Me.LayoutControlGroup_Project.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Project.GroupBordersVisible = False
        Me.LayoutControlGroup_Project.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Version, Me.LayoutControlItem_ScaleType, Me.LayoutControlItem_MXiCategory, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem_Filename, Me.LayoutControlItem_Country})
        Me.LayoutControlGroup_Project.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Project.Name = "LayoutControlGroup_Project"
        Me.LayoutControlGroup_Project.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Project.Size = New System.Drawing.Size(387, 181)
        Me.LayoutControlGroup_Project.Text = "Project"
        Me.LayoutControlGroup_Project.TextVisible = False
        '
        'LayoutControlItem_Version
        '
        Me.LayoutControlItem_Version.Control = Me.ComboBoxEdit_Version
        Me.LayoutControlItem_Version.CustomizationFormText = "Version"
        Me.LayoutControlItem_Version.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem_Version.Name = "LayoutControlItem_Version"
        Me.LayoutControlItem_Version.Size = New System.Drawing.Size(377, 24)
        Me.LayoutControlItem_Version.Text = "Version"
        Me.LayoutControlItem_Version.TextSize = New System.Drawing.Size(64, 13)
        '
        'LayoutControlItem_ScaleType
        '
        Me.LayoutControlItem_ScaleType.Control = Me.ComboBoxEdit_ScaleType
        Me.LayoutControlItem_ScaleType.CustomizationFormText = "Scale Type"
        Me.LayoutControlItem_ScaleType.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem_ScaleType.Name = "LayoutControlItem_ScaleType"
        Me.LayoutControlItem_ScaleType.Size = New System.Drawing.Size(377, 24)
        Me.LayoutControlItem_ScaleType.Text = "Scale Type"
        Me.LayoutControlItem_ScaleType.TextSize = New System.Drawing.Size(64, 13)
        '
        'LayoutControlItem_MXiCategory
        '
        Me.LayoutControlItem_MXiCategory.Control = Me.TextEdit_MXiCategory
        Me.LayoutControlItem_MXiCategory.CustomizationFormText = "MXi Category"
        Me.LayoutControlItem_MXiCategory.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem_MXiCategory.Name = "LayoutControlItem_MXiCategory"
        Me.LayoutControlItem_MXiCategory.Size = New System.Drawing.Size(377, 24)
        Me.LayoutControlItem_MXiCategory.Text = "MXi Category"
        Me.LayoutControlItem_MXiCategory.TextSize = New System.Drawing.Size(64, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.TextEdit_CustomerName
        Me.LayoutControlItem1.CustomizationFormText = "Customer"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(377, 24)
        Me.LayoutControlItem1.Text = "Customer"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(64, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.TextEdit_ProjectName
        Me.LayoutControlItem2.CustomizationFormText = "Project Name"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(377, 24)
        Me.LayoutControlItem2.Text = "Project Name"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(64, 13)
        '
        'LayoutControlItem_Filename
        '
        Me.LayoutControlItem_Filename.Control = Me.ButtonEdit_Filename
        Me.LayoutControlItem_Filename.CustomizationFormText = "Filename"
        Me.LayoutControlItem_Filename.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem_Filename.Name = "LayoutControlItem_Filename"
        Me.LayoutControlItem_Filename.Size = New System.Drawing.Size(377, 26)
        Me.LayoutControlItem_Filename.Text = "Filename"
        Me.LayoutControlItem_Filename.TextSize = New System.Drawing.Size(64, 13)
        '
        'LayoutControlItem_Country
        '
        Me.LayoutControlItem_Country.Control = Me.ComboBoxEdit_Country
        Me.LayoutControlItem_Country.Location = New System.Drawing.Point(0, 146)
        Me.LayoutControlItem_Country.Name = "LayoutControlItem_Country"
        Me.LayoutControlItem_Country.Size = New System.Drawing.Size(377, 25)
        Me.LayoutControlItem_Country.Text = "Country"
        Me.LayoutControlItem_Country.TextSize = New System.Drawing.Size(64, 13)
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(300, 183)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(75, 22)
        Me.SimpleButton_Cancel.TabIndex = 4
        Me.SimpleButton_Cancel.Text = "CANCEL"
        '
        'DxValidationProvider_Project
        '
        Me.DxValidationProvider_Project.ValidationMode = DevExpress.XtraEditors.DXErrorProvider.ValidationMode.Manual
        '
        'DialogProjectProperties
        '
        Me.AcceptButton = Me.SimpleButton_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton_Cancel
        Me.ClientSize = New System.Drawing.Size(387, 217)
        Me.Controls.Add(Me.LayoutControl_Project)
        Me.Controls.Add(Me.SimpleButton_OK)
        Me.Controls.Add(Me.SimpleButton_Cancel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Blue"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogProjectProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project Details"
        CType(Me.LayoutControl_Project, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Project.ResumeLayout(False)
        CType(Me.ComboBoxEdit_Country.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_ProjectName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_CustomerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_MXiCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_ScaleType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_Version.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit_Filename.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Project, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Version, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ScaleType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_MXiCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Filename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Country, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider_Project, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SimpleButton_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBoxEdit_Version As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit_ScaleType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControl_Project As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Project As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Version As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_ScaleType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TextEdit_MXiCategory As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem_MXiCategory As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DxValidationProvider_Project As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents TextEdit_ProjectName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_CustomerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ButtonEdit_Filename As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem_Filename As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ComboBoxEdit_Country As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem_Country As DevExpress.XtraLayout.LayoutControlItem

End Class
