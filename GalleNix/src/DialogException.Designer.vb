<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogException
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogException))
        Me.MemoEdit_Exception = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl_Short = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Retry = New DevExpress.XtraEditors.SimpleButton()
        Me.xtraTabControl_Error = New DevExpress.XtraTab.XtraTabControl()
        Me.xtraTabPage_Message = New DevExpress.XtraTab.XtraTabPage()
        Me.xtraTabPage_Detail = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.PictureEdit_Logo = New DevExpress.XtraEditors.PictureEdit()
        CType(Me.MemoEdit_Exception.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtraTabControl_Error, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtraTabControl_Error.SuspendLayout()
        Me.xtraTabPage_Message.SuspendLayout()
        Me.xtraTabPage_Detail.SuspendLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit_Logo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MemoEdit_Exception
        '
        Me.MemoEdit_Exception.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit_Exception.Location = New System.Drawing.Point(3, 3)
        Me.MemoEdit_Exception.Name = "MemoEdit_Exception"
        Me.MemoEdit_Exception.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.MemoEdit_Exception.Properties.ReadOnly = True
        Me.MemoEdit_Exception.Size = New System.Drawing.Size(637, 128)
        Me.MemoEdit_Exception.TabIndex = 2
        Me.MemoEdit_Exception.TabStop = False
        '
        'LabelControl_Short
        '
        Me.LabelControl_Short.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl_Short.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl_Short.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.LabelControl_Short.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl_Short.AutoEllipsis = True
        Me.LabelControl_Short.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl_Short.Location = New System.Drawing.Point(96, 12)
        Me.LabelControl_Short.Name = "LabelControl_Short"
        Me.LabelControl_Short.Size = New System.Drawing.Size(565, 78)
        Me.LabelControl_Short.TabIndex = 1
        Me.LabelControl_Short.Text = "LabelControl_Short"
        '
        'SimpleButton_OK
        '
        Me.SimpleButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_OK.Location = New System.Drawing.Point(586, 264)
        Me.SimpleButton_OK.Name = "SimpleButton_OK"
        Me.SimpleButton_OK.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_OK.TabIndex = 0
        Me.SimpleButton_OK.Text = "OK"
        '
        'SimpleButton_Retry
        '
        Me.SimpleButton_Retry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Retry.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.SimpleButton_Retry.Location = New System.Drawing.Point(505, 264)
        Me.SimpleButton_Retry.Name = "SimpleButton_Retry"
        Me.SimpleButton_Retry.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton_Retry.TabIndex = 4
        Me.SimpleButton_Retry.Text = "RETRY"
        Me.SimpleButton_Retry.Visible = False
        '
        'xtraTabControl_Error
        '
        Me.xtraTabControl_Error.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xtraTabControl_Error.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[False]
        Me.xtraTabControl_Error.Location = New System.Drawing.Point(12, 96)
        Me.xtraTabControl_Error.Name = "xtraTabControl_Error"
        Me.xtraTabControl_Error.SelectedTabPage = Me.xtraTabPage_Message
        Me.xtraTabControl_Error.Size = New System.Drawing.Size(649, 162)
        Me.xtraTabControl_Error.TabIndex = 6
        Me.xtraTabControl_Error.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtraTabPage_Message, Me.xtraTabPage_Detail})
        '
        'xtraTabPage_Message
        '
        Me.xtraTabPage_Message.Controls.Add(Me.MemoEdit_Exception)
        Me.xtraTabPage_Message.Name = "xtraTabPage_Message"
        Me.xtraTabPage_Message.Padding = New System.Windows.Forms.Padding(3)
        Me.xtraTabPage_Message.Size = New System.Drawing.Size(643, 134)
        Me.xtraTabPage_Message.Text = "EXCEPTION MESSAGE"
        '
        'xtraTabPage_Detail
        '
        Me.xtraTabPage_Detail.AutoScroll = True
        Me.xtraTabPage_Detail.Controls.Add(Me.MemoEdit1)
        Me.xtraTabPage_Detail.Name = "xtraTabPage_Detail"
        Me.xtraTabPage_Detail.Padding = New System.Windows.Forms.Padding(3)
        Me.xtraTabPage_Detail.Size = New System.Drawing.Size(643, 134)
        Me.xtraTabPage_Detail.Text = "DETAIL"
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit1.Location = New System.Drawing.Point(3, 3)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.MemoEdit1.Properties.ReadOnly = True
        Me.MemoEdit1.Size = New System.Drawing.Size(637, 128)
        Me.MemoEdit1.TabIndex = 3
        Me.MemoEdit1.TabStop = False
        '
        'PictureEdit_Logo
        '
        Me.PictureEdit_Logo.EditValue = My.Resources.Resources.Radioactive
        Me.PictureEdit_Logo.Location = New System.Drawing.Point(12, 12)
        Me.PictureEdit_Logo.Name = "PictureEdit_Logo"
        Me.PictureEdit_Logo.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit_Logo.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit_Logo.Properties.ShowMenu = False
        Me.PictureEdit_Logo.Size = New System.Drawing.Size(78, 78)
        Me.PictureEdit_Logo.TabIndex = 7
        '
        'DialogException
        '
        Me.AcceptButton = Me.SimpleButton_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton_OK
        Me.ClientSize = New System.Drawing.Size(673, 299)
        Me.Controls.Add(Me.PictureEdit_Logo)
        Me.Controls.Add(Me.xtraTabControl_Error)
        Me.Controls.Add(Me.SimpleButton_Retry)
        Me.Controls.Add(Me.SimpleButton_OK)
        Me.Controls.Add(Me.LabelControl_Short)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DialogException"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AN EXCEPTION HAS OCCURED"
        Me.TopMost = True
        CType(Me.MemoEdit_Exception.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtraTabControl_Error, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtraTabControl_Error.ResumeLayout(False)
        Me.xtraTabPage_Message.ResumeLayout(False)
        Me.xtraTabPage_Detail.ResumeLayout(False)
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit_Logo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MemoEdit_Exception As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl_Short As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Retry As DevExpress.XtraEditors.SimpleButton
    Private WithEvents xtraTabControl_Error As DevExpress.XtraTab.XtraTabControl
    Private WithEvents xtraTabPage_Message As DevExpress.XtraTab.XtraTabPage
    Private WithEvents xtraTabPage_Detail As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Public WithEvents PictureEdit_Logo As DevExpress.XtraEditors.PictureEdit
End Class
