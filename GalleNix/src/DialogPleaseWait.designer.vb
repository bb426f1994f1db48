<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogPleaseWait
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogPleaseWait))
        Me.PictureEdit_Animation = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl_Caption = New DevExpress.XtraEditors.LabelControl()
        Me.Timer_AutoClose = New System.Windows.Forms.Timer()
        Me.Panel_Wait = New System.Windows.Forms.Panel()
        Me.LabelControl_Description = New DevExpress.XtraEditors.LabelControl()
        Me.Timer_CheckForClose = New System.Windows.Forms.Timer()
        CType(Me.PictureEdit_Animation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Wait.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureEdit_Animation
        '
        Me.PictureEdit_Animation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit_Animation.EditValue = Global.GalleNix.My.Resources.Resources.BusyWaves
        Me.PictureEdit_Animation.Location = New System.Drawing.Point(12, 68)
        Me.PictureEdit_Animation.Name = "PictureEdit_Animation"
        Me.PictureEdit_Animation.Properties.AllowFocused = False
        Me.PictureEdit_Animation.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit_Animation.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit_Animation.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit_Animation.Properties.ShowMenu = False
        Me.PictureEdit_Animation.Size = New System.Drawing.Size(268, 57)
        Me.PictureEdit_Animation.TabIndex = 11
        '
        'LabelControl_Caption
        '
        Me.LabelControl_Caption.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Caption.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl_Caption.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.LabelControl_Caption.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl_Caption.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Caption.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Caption.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl_Caption.Name = "LabelControl_Caption"
        Me.LabelControl_Caption.Size = New System.Drawing.Size(286, 46)
        Me.LabelControl_Caption.TabIndex = 0
        Me.LabelControl_Caption.Text = "CAPTION"
        '
        'Timer_AutoClose
        '
        Me.Timer_AutoClose.Interval = 11000
        '
        'Panel_Wait
        '
        Me.Panel_Wait.BackColor = System.Drawing.Color.White
        Me.Panel_Wait.Controls.Add(Me.LabelControl_Description)
        Me.Panel_Wait.Controls.Add(Me.PictureEdit_Animation)
        Me.Panel_Wait.Controls.Add(Me.LabelControl_Caption)
        Me.Panel_Wait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Wait.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Wait.Name = "Panel_Wait"
        Me.Panel_Wait.Size = New System.Drawing.Size(292, 137)
        Me.Panel_Wait.TabIndex = 12
        '
        'LabelControl_Description
        '
        Me.LabelControl_Description.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Description.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl_Description.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LabelControl_Description.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl_Description.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Description.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl_Description.AppearanceDisabled.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl_Description.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl_Description.Location = New System.Drawing.Point(3, 41)
        Me.LabelControl_Description.Name = "LabelControl_Description"
        Me.LabelControl_Description.Size = New System.Drawing.Size(286, 32)
        Me.LabelControl_Description.TabIndex = 12
        Me.LabelControl_Description.Text = "DESCRIPTION"
        '
        'Timer_CheckForClose
        '
        Me.Timer_CheckForClose.Interval = 1000
        '
        'DialogPleaseWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 137)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Wait)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DialogPleaseWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.PictureEdit_Animation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Wait.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureEdit_Animation As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl_Caption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Timer_AutoClose As System.Windows.Forms.Timer
    Friend WithEvents Panel_Wait As System.Windows.Forms.Panel
    Friend WithEvents LabelControl_Description As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Timer_CheckForClose As System.Windows.Forms.Timer
End Class
