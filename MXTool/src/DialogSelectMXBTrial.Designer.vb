<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSelectMXBTrial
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogSelectMXBTrial))
        Me.SimpleButton_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl_Trial = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControl_Trial = New DevExpress.XtraLayout.LayoutControl()
        Me.CheckEdit_MXBPRO = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit_MXB = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl_Trial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Trial.SuspendLayout()
        CType(Me.CheckEdit_MXBPRO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_MXB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton_OK
        '
        Me.SimpleButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_OK.Location = New System.Drawing.Point(406, 202)
        Me.SimpleButton_OK.Name = "SimpleButton_OK"
        Me.SimpleButton_OK.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_OK.TabIndex = 1
        Me.SimpleButton_OK.Text = "OK"
        '
        'LabelControl_Trial
        '
        Me.LabelControl_Trial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Trial.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl_Trial.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Trial.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl_Trial.Name = "LabelControl_Trial"
        Me.LabelControl_Trial.Size = New System.Drawing.Size(468, 112)
        Me.LabelControl_Trial.StyleController = Me.LayoutControl_Trial
        Me.LabelControl_Trial.TabIndex = 2
        Me.LabelControl_Trial.Text = resources.GetString("LabelControl_Trial.Text")
        '
        'LayoutControl_Trial
        '
        Me.LayoutControl_Trial.AllowCustomization = False
        Me.LayoutControl_Trial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LayoutControl_Trial.Controls.Add(Me.CheckEdit_MXBPRO)
        Me.LayoutControl_Trial.Controls.Add(Me.CheckEdit_MXB)
        Me.LayoutControl_Trial.Controls.Add(Me.LabelControl_Trial)
        Me.LayoutControl_Trial.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Trial.Name = "LayoutControl_Trial"
        Me.LayoutControl_Trial.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(796, 163, 250, 350)
        Me.LayoutControl_Trial.Root = Me.LayoutControlGroup1
        Me.LayoutControl_Trial.Size = New System.Drawing.Size(492, 200)
        Me.LayoutControl_Trial.TabIndex = 6
        Me.LayoutControl_Trial.Text = "LayoutControl1"
        '
        'CheckEdit_MXBPRO
        '
        Me.CheckEdit_MXBPRO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckEdit_MXBPRO.Location = New System.Drawing.Point(12, 160)
        Me.CheckEdit_MXBPRO.Name = "CheckEdit_MXBPRO"
        Me.CheckEdit_MXBPRO.Properties.AllowFocused = False
        Me.CheckEdit_MXBPRO.Properties.Caption = "MXBusiness Pro - This is intended for multi-store installations."
        Me.CheckEdit_MXBPRO.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_MXBPRO.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_MXBPRO.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_MXBPRO.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_MXBPRO.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_MXBPRO.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_MXBPRO.Properties.RadioGroupIndex = 0
        Me.CheckEdit_MXBPRO.Size = New System.Drawing.Size(468, 28)
        Me.CheckEdit_MXBPRO.StyleController = Me.LayoutControl_Trial
        Me.CheckEdit_MXBPRO.TabIndex = 4
        Me.CheckEdit_MXBPRO.TabStop = False
        '
        'CheckEdit_MXB
        '
        Me.CheckEdit_MXB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckEdit_MXB.EditValue = True
        Me.CheckEdit_MXB.Location = New System.Drawing.Point(12, 128)
        Me.CheckEdit_MXB.Name = "CheckEdit_MXB"
        Me.CheckEdit_MXB.Properties.AllowFocused = False
        Me.CheckEdit_MXB.Properties.Caption = "MXBusiness - This is intended for single store installations."
        Me.CheckEdit_MXB.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_MXB.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_MXB.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_MXB.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_MXB.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_MXB.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_MXB.Properties.RadioGroupIndex = 0
        Me.CheckEdit_MXB.Size = New System.Drawing.Size(468, 28)
        Me.CheckEdit_MXB.StyleController = Me.LayoutControl_Trial
        Me.CheckEdit_MXB.TabIndex = 3
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(492, 200)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.LabelControl_Trial
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(15, 30)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(472, 116)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "MXBusiness"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CheckEdit_MXB
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 116)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(472, 32)
        Me.LayoutControlItem2.Text = "MXBusiness - This is intended for single store installations."
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.CheckEdit_MXBPRO
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 148)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(472, 32)
        Me.LayoutControlItem3.Text = "MXBusiness Pro - This is intended for multi-store installations."
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'DialogSelectMXBTrial
        '
        Me.AcceptButton = Me.SimpleButton_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(493, 237)
        Me.Controls.Add(Me.LayoutControl_Trial)
        Me.Controls.Add(Me.SimpleButton_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSelectMXBTrial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Application Mode"
        CType(Me.LayoutControl_Trial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Trial.ResumeLayout(False)
        CType(Me.CheckEdit_MXBPRO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_MXB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SimpleButton_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl_Trial As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEdit_MXB As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit_MXBPRO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControl_Trial As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
