<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogNewDesign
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogNewDesign))
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControl_Design = New DevExpress.XtraLayout.LayoutControl()
        Me.ComboBoxEdit_DynamicKeyboardType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit_ID = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton_Ok = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBoxEdit_Stationery = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit_PrinterType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit_Name = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup_Design = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_ID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Name = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Stationery = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Printer = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Ok = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Cancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_DynamicKeyboardType = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl_Design, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Design.SuspendLayout()
        CType(Me.ComboBoxEdit_DynamicKeyboardType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_Stationery.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_PrinterType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_Name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Design, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Stationery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Printer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Ok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_DynamicKeyboardType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(159, 127)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(136, 22)
        Me.SimpleButton_Cancel.StyleController = Me.LayoutControl_Design
        Me.SimpleButton_Cancel.TabIndex = 4
        Me.SimpleButton_Cancel.Text = "Cancel"
        '
        'LayoutControl_Design
        '
        Me.LayoutControl_Design.AllowCustomization = False
        Me.LayoutControl_Design.AutoScroll = False
        Me.LayoutControl_Design.Controls.Add(Me.ComboBoxEdit_DynamicKeyboardType)
        Me.LayoutControl_Design.Controls.Add(Me.TextEdit_ID)
        Me.LayoutControl_Design.Controls.Add(Me.SimpleButton_Cancel)
        Me.LayoutControl_Design.Controls.Add(Me.SimpleButton_Ok)
        Me.LayoutControl_Design.Controls.Add(Me.ComboBoxEdit_Stationery)
        Me.LayoutControl_Design.Controls.Add(Me.ComboBoxEdit_PrinterType)
        Me.LayoutControl_Design.Controls.Add(Me.TextEdit_Name)
        Me.LayoutControl_Design.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Design.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Design.Name = "LayoutControl_Design"
        Me.LayoutControl_Design.Root = Me.LayoutControlGroup_Design
        Me.LayoutControl_Design.Size = New System.Drawing.Size(302, 157)
        Me.LayoutControl_Design.TabIndex = 6
        Me.LayoutControl_Design.Text = "LayoutControl1"
        '
        'ComboBoxEdit_DynamicKeyboardType
        '
        Me.ComboBoxEdit_DynamicKeyboardType.Location = New System.Drawing.Point(105, 55)
        Me.ComboBoxEdit_DynamicKeyboardType.Name = "ComboBoxEdit_DynamicKeyboardType"
        Me.ComboBoxEdit_DynamicKeyboardType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_DynamicKeyboardType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_DynamicKeyboardType.Size = New System.Drawing.Size(190, 20)
        Me.ComboBoxEdit_DynamicKeyboardType.StyleController = Me.LayoutControl_Design
        Me.ComboBoxEdit_DynamicKeyboardType.TabIndex = 6
        '
        'TextEdit_ID
        '
        Me.TextEdit_ID.Location = New System.Drawing.Point(105, 7)
        Me.TextEdit_ID.Name = "TextEdit_ID"
        Me.TextEdit_ID.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit_ID.Properties.Mask.BeepOnError = True
        Me.TextEdit_ID.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit_ID.Properties.Mask.PlaceHolder = Global.Microsoft.VisualBasic.ChrW(48)
        Me.TextEdit_ID.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit_ID.Properties.MaxLength = 3
        Me.TextEdit_ID.Size = New System.Drawing.Size(190, 20)
        Me.TextEdit_ID.StyleController = Me.LayoutControl_Design
        Me.TextEdit_ID.TabIndex = 0
        '
        'SimpleButton_Ok
        '
        Me.SimpleButton_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_Ok.Enabled = False
        Me.SimpleButton_Ok.Location = New System.Drawing.Point(7, 127)
        Me.SimpleButton_Ok.Name = "SimpleButton_Ok"
        Me.SimpleButton_Ok.Size = New System.Drawing.Size(148, 22)
        Me.SimpleButton_Ok.StyleController = Me.LayoutControl_Design
        Me.SimpleButton_Ok.TabIndex = 5
        Me.SimpleButton_Ok.Text = "Ok"
        '
        'ComboBoxEdit_Stationery
        '
        Me.ComboBoxEdit_Stationery.Location = New System.Drawing.Point(105, 79)
        Me.ComboBoxEdit_Stationery.Name = "ComboBoxEdit_Stationery"
        Me.ComboBoxEdit_Stationery.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "Create / Edit Stationery", Nothing, Nothing, False)})
        Me.ComboBoxEdit_Stationery.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_Stationery.Properties.Sorted = True
        Me.ComboBoxEdit_Stationery.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_Stationery.Size = New System.Drawing.Size(190, 20)
        Me.ComboBoxEdit_Stationery.StyleController = Me.LayoutControl_Design
        Me.ComboBoxEdit_Stationery.TabIndex = 2
        '
        'ComboBoxEdit_PrinterType
        '
        Me.ComboBoxEdit_PrinterType.Location = New System.Drawing.Point(105, 103)
        Me.ComboBoxEdit_PrinterType.Name = "ComboBoxEdit_PrinterType"
        Me.ComboBoxEdit_PrinterType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "Create / Edit Printers", Nothing, Nothing, False)})
        Me.ComboBoxEdit_PrinterType.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_PrinterType.Properties.Sorted = True
        Me.ComboBoxEdit_PrinterType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_PrinterType.Size = New System.Drawing.Size(190, 20)
        Me.ComboBoxEdit_PrinterType.StyleController = Me.LayoutControl_Design
        Me.ComboBoxEdit_PrinterType.TabIndex = 3
        '
        'TextEdit_Name
        '
        Me.TextEdit_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit_Name.Location = New System.Drawing.Point(105, 31)
        Me.TextEdit_Name.Name = "TextEdit_Name"
        Me.TextEdit_Name.Size = New System.Drawing.Size(190, 20)
        Me.TextEdit_Name.StyleController = Me.LayoutControl_Design
        Me.TextEdit_Name.TabIndex = 1
        '
        'LayoutControlGroup_Design
        '
        Me.LayoutControlGroup_Design.CustomizationFormText = "LayoutControlGroup1_Design"
        Me.LayoutControlGroup_Design.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Design.GroupBordersVisible = False
        Me.LayoutControlGroup_Design.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_ID, Me.LayoutControlItem_Name, Me.LayoutControlItem_Stationery, Me.LayoutControlItem_Printer, Me.LayoutControlItem_Ok, Me.LayoutControlItem_Cancel, Me.LayoutControlItem_DynamicKeyboardType})
        Me.LayoutControlGroup_Design.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Design.Name = "LayoutControlGroup_Design"
        Me.LayoutControlGroup_Design.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Design.Size = New System.Drawing.Size(302, 157)
        Me.LayoutControlGroup_Design.Text = "Enter Design Details"
        Me.LayoutControlGroup_Design.TextVisible = False
        '
        'LayoutControlItem_ID
        '
        Me.LayoutControlItem_ID.Control = Me.TextEdit_ID
        Me.LayoutControlItem_ID.CustomizationFormText = "ID"
        Me.LayoutControlItem_ID.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_ID.Name = "LayoutControlItem_ID"
        Me.LayoutControlItem_ID.Size = New System.Drawing.Size(292, 24)
        Me.LayoutControlItem_ID.Text = "ID"
        Me.LayoutControlItem_ID.TextSize = New System.Drawing.Size(95, 13)
        '
        'LayoutControlItem_Name
        '
        Me.LayoutControlItem_Name.Control = Me.TextEdit_Name
        Me.LayoutControlItem_Name.CustomizationFormText = "Name"
        Me.LayoutControlItem_Name.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem_Name.Name = "LayoutControlItem_Name"
        Me.LayoutControlItem_Name.Size = New System.Drawing.Size(292, 24)
        Me.LayoutControlItem_Name.Text = "Name"
        Me.LayoutControlItem_Name.TextSize = New System.Drawing.Size(95, 13)
        '
        'LayoutControlItem_Stationery
        '
        Me.LayoutControlItem_Stationery.Control = Me.ComboBoxEdit_Stationery
        Me.LayoutControlItem_Stationery.CustomizationFormText = "Stationery"
        Me.LayoutControlItem_Stationery.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem_Stationery.Name = "LayoutControlItem_Stationery"
        Me.LayoutControlItem_Stationery.Size = New System.Drawing.Size(292, 24)
        Me.LayoutControlItem_Stationery.Text = "Stationery"
        Me.LayoutControlItem_Stationery.TextSize = New System.Drawing.Size(95, 13)
        '
        'LayoutControlItem_Printer
        '
        Me.LayoutControlItem_Printer.Control = Me.ComboBoxEdit_PrinterType
        Me.LayoutControlItem_Printer.CustomizationFormText = "Printer"
        Me.LayoutControlItem_Printer.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem_Printer.Name = "LayoutControlItem_Printer"
        Me.LayoutControlItem_Printer.Size = New System.Drawing.Size(292, 24)
        Me.LayoutControlItem_Printer.Text = "Printer"
        Me.LayoutControlItem_Printer.TextSize = New System.Drawing.Size(95, 13)
        '
        'LayoutControlItem_Ok
        '
        Me.LayoutControlItem_Ok.Control = Me.SimpleButton_Ok
        Me.LayoutControlItem_Ok.CustomizationFormText = "Ok"
        Me.LayoutControlItem_Ok.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem_Ok.Name = "LayoutControlItem_Ok"
        Me.LayoutControlItem_Ok.Size = New System.Drawing.Size(152, 27)
        Me.LayoutControlItem_Ok.Text = "Ok"
        Me.LayoutControlItem_Ok.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Ok.TextVisible = False
        '
        'LayoutControlItem_Cancel
        '
        Me.LayoutControlItem_Cancel.Control = Me.SimpleButton_Cancel
        Me.LayoutControlItem_Cancel.CustomizationFormText = "Cancel"
        Me.LayoutControlItem_Cancel.Location = New System.Drawing.Point(152, 120)
        Me.LayoutControlItem_Cancel.Name = "LayoutControlItem_Cancel"
        Me.LayoutControlItem_Cancel.Size = New System.Drawing.Size(140, 27)
        Me.LayoutControlItem_Cancel.Text = "Cancel"
        Me.LayoutControlItem_Cancel.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Cancel.TextVisible = False
        '
        'LayoutControlItem_DynamicKeyboardType
        '
        Me.LayoutControlItem_DynamicKeyboardType.Control = Me.ComboBoxEdit_DynamicKeyboardType
        Me.LayoutControlItem_DynamicKeyboardType.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem_DynamicKeyboardType.Name = "LayoutControlItem_DynamicKeyboardType"
        Me.LayoutControlItem_DynamicKeyboardType.Size = New System.Drawing.Size(292, 24)
        Me.LayoutControlItem_DynamicKeyboardType.Text = "Keyboard Hierarchy"
        Me.LayoutControlItem_DynamicKeyboardType.TextSize = New System.Drawing.Size(95, 13)
        '
        'DialogNewDesign
        '
        Me.AcceptButton = Me.SimpleButton_Ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton_Cancel
        Me.ClientSize = New System.Drawing.Size(302, 157)
        Me.Controls.Add(Me.LayoutControl_Design)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogNewDesign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enter Design Details"
        CType(Me.LayoutControl_Design, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Design.ResumeLayout(False)
        CType(Me.ComboBoxEdit_DynamicKeyboardType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_Stationery.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_PrinterType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_Name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Design, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Stationery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Printer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Ok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_DynamicKeyboardType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SimpleButton_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Ok As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit_Name As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit_PrinterType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit_Stationery As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControl_Design As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Design As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_ID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Name As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Stationery As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Printer As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Ok As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_Cancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ComboBoxEdit_DynamicKeyboardType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem_DynamicKeyboardType As DevExpress.XtraLayout.LayoutControlItem
End Class
