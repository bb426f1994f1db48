<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSelectVersion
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogSelectVersion))
        Me.SimpleButton_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControl_Project = New DevExpress.XtraLayout.LayoutControl()
        Me.ComboBoxEdit_ScaleType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit_Version = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LayoutControlGroup_Project = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Version = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_ScaleType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.DxValidationProvider_Project = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.LabelControl_Caption = New DevExpress.XtraEditors.LabelControl()
        CType(Me.LayoutControl_Project, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Project.SuspendLayout()
        CType(Me.ComboBoxEdit_ScaleType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_Version.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Project, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Version, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ScaleType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider_Project, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton_OK
        '
        Me.SimpleButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_OK.Enabled = False
        Me.SimpleButton_OK.Location = New System.Drawing.Point(186, 93)
        Me.SimpleButton_OK.Name = "SimpleButton_OK"
        Me.SimpleButton_OK.Size = New System.Drawing.Size(75, 22)
        Me.SimpleButton_OK.TabIndex = 5
        Me.SimpleButton_OK.Text = "OK"
        '
        'LayoutControl_Project
        '
        Me.LayoutControl_Project.AllowCustomization = False
        Me.LayoutControl_Project.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LayoutControl_Project.AutoScroll = False
        Me.LayoutControl_Project.Controls.Add(Me.ComboBoxEdit_ScaleType)
        Me.LayoutControl_Project.Controls.Add(Me.ComboBoxEdit_Version)
        Me.LayoutControl_Project.Location = New System.Drawing.Point(0, 33)
        Me.LayoutControl_Project.Name = "LayoutControl_Project"
        Me.LayoutControl_Project.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(728, 195, 250, 350)
        Me.LayoutControl_Project.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignMode.CustomSize
        Me.LayoutControl_Project.Root = Me.LayoutControlGroup_Project
        Me.LayoutControl_Project.Size = New System.Drawing.Size(354, 56)
        Me.LayoutControl_Project.TabIndex = 23
        Me.LayoutControl_Project.Text = "LayoutControl1"
        '
        'ComboBoxEdit_ScaleType
        '
        Me.ComboBoxEdit_ScaleType.Location = New System.Drawing.Point(62, 7)
        Me.ComboBoxEdit_ScaleType.Name = "ComboBoxEdit_ScaleType"
        Me.ComboBoxEdit_ScaleType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_ScaleType.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_ScaleType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit_ScaleType.Size = New System.Drawing.Size(285, 20)
        Me.ComboBoxEdit_ScaleType.StyleController = Me.LayoutControl_Project
        Me.ComboBoxEdit_ScaleType.TabIndex = 1
        '
        'ComboBoxEdit_Version
        '
        Me.ComboBoxEdit_Version.Location = New System.Drawing.Point(62, 31)
        Me.ComboBoxEdit_Version.Name = "ComboBoxEdit_Version"
        Me.ComboBoxEdit_Version.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_Version.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_Version.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit_Version.Size = New System.Drawing.Size(285, 20)
        Me.ComboBoxEdit_Version.StyleController = Me.LayoutControl_Project
        Me.ComboBoxEdit_Version.TabIndex = 2
        '
        'LayoutControlGroup_Project
        '
        Me.LayoutControlGroup_Project.CustomizationFormText = "Project"
        Me.LayoutControlGroup_Project.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Project.GroupBordersVisible = False
        Me.LayoutControlGroup_Project.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Version, Me.LayoutControlItem_ScaleType})
        Me.LayoutControlGroup_Project.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Project.Name = "Root"
        Me.LayoutControlGroup_Project.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Project.Size = New System.Drawing.Size(354, 58)
        Me.LayoutControlGroup_Project.Text = "Project"
        Me.LayoutControlGroup_Project.TextVisible = False
        '
        'LayoutControlItem_Version
        '
        Me.LayoutControlItem_Version.Control = Me.ComboBoxEdit_Version
        Me.LayoutControlItem_Version.CustomizationFormText = "Version"
        Me.LayoutControlItem_Version.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem_Version.Name = "LayoutControlItem_Version"
        Me.LayoutControlItem_Version.Size = New System.Drawing.Size(344, 24)
        Me.LayoutControlItem_Version.Text = "Version"
        Me.LayoutControlItem_Version.TextSize = New System.Drawing.Size(52, 13)
        '
        'LayoutControlItem_ScaleType
        '
        Me.LayoutControlItem_ScaleType.Control = Me.ComboBoxEdit_ScaleType
        Me.LayoutControlItem_ScaleType.CustomizationFormText = "Scale Type"
        Me.LayoutControlItem_ScaleType.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_ScaleType.Name = "LayoutControlItem_ScaleType"
        Me.LayoutControlItem_ScaleType.Size = New System.Drawing.Size(344, 24)
        Me.LayoutControlItem_ScaleType.Text = "Scale Type"
        Me.LayoutControlItem_ScaleType.TextSize = New System.Drawing.Size(52, 13)
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(267, 93)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(75, 22)
        Me.SimpleButton_Cancel.TabIndex = 4
        Me.SimpleButton_Cancel.Text = "Cancel"
        '
        'DxValidationProvider_Project
        '
        Me.DxValidationProvider_Project.ValidationMode = DevExpress.XtraEditors.DXErrorProvider.ValidationMode.[Auto]
        '
        'LabelControl_Caption
        '
        Me.LabelControl_Caption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Caption.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Caption.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Caption.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl_Caption.Name = "LabelControl_Caption"
        Me.LabelControl_Caption.Size = New System.Drawing.Size(335, 13)
        Me.LabelControl_Caption.TabIndex = 4
        Me.LabelControl_Caption.Text = "Select scale type and version required."
        '
        'DialogSelectVersion
        '
        Me.AcceptButton = Me.SimpleButton_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.SimpleButton_Cancel
        Me.ClientSize = New System.Drawing.Size(354, 127)
        Me.Controls.Add(Me.LabelControl_Caption)
        Me.Controls.Add(Me.LayoutControl_Project)
        Me.Controls.Add(Me.SimpleButton_Cancel)
        Me.Controls.Add(Me.SimpleButton_OK)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSelectVersion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Conversion"
        CType(Me.LayoutControl_Project, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Project.ResumeLayout(False)
        CType(Me.ComboBoxEdit_ScaleType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_Version.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Project, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Version, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ScaleType, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents DxValidationProvider_Project As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents LabelControl_Caption As DevExpress.XtraEditors.LabelControl
End Class
