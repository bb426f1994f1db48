Partial Class DialogPreferences
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogPreferences))
        Me.xtraTabControl_Prefs = New DevExpress.XtraTab.XtraTabControl()
        Me.xtraTabPage_General = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl_General = New DevExpress.XtraLayout.LayoutControl()
        Me.CheckEdit_MultiScaleMode = New DevExpress.XtraEditors.CheckEdit()
        Me.BarManager_Preferences = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem_DeleteAllergen = New DevExpress.XtraBars.BarButtonItem()
        Me.StandaloneBarDockControl_Allergens = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.CheckEdit_MXBProTrial = New DevExpress.XtraEditors.CheckEdit()
        Me.SpinEdit_SQLCommandTimeOut = New DevExpress.XtraEditors.SpinEdit()
        Me.CheckEdit_IsPeer = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit_LoggingLevel = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CheckEdit_LoadDefaults = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit_AllowCustom = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit_Fade = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup_General = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_AllowCustom = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_LoadDefaults = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Fading = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_MXBProTrial = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.XtraTabPage_International = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl_Int = New DevExpress.XtraLayout.LayoutControl()
        Me.ComboBoxEdit_Country = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.MemoEdit_SysSettings = New DevExpress.XtraEditors.MemoEdit()
        Me.ComboBoxEdit_UILanguage = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LayoutControlGroup_Int = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_Lang = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_LangUI = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Country = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup_CurrentSuys = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Memo = New DevExpress.XtraLayout.LayoutControlItem()
        Me.XtraTabPage_Totals = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl_Backup = New DevExpress.XtraLayout.LayoutControl()
        Me.ButtonEdit_BackupLocation = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit_AlwaysPromptForPath = New DevExpress.XtraEditors.CheckEdit()
        Me.ButtonEdit_TotalsArchiveLocation = New DevExpress.XtraEditors.ButtonEdit()
        Me.TextEdit_LastArchiveDate = New DevExpress.XtraEditors.TextEdit()
        Me.ButtonEdit_AutoBackupLocation = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.XtraTabPage_Communications = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl_Comms = New DevExpress.XtraLayout.LayoutControl()
        Me.ComboBoxEdit_SystemCashUp = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SpinEdit_MXAPIReadTimeOutMultiplier = New DevExpress.XtraEditors.SpinEdit()
        Me.ComboBoxEdit_DriverDebug = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SpinEdit_MaxParalellInstances = New DevExpress.XtraEditors.SpinEdit()
        Me.CheckEdit_AutoDeleteCompletedJobs = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit_EnableTotals = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit_ContOnError = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit_DriverLogging = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit_RetryAttempts = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit_Overwrite = New DevExpress.XtraEditors.CheckEdit()
        Me.SpinEdit_DriverStartUpDelay = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit_EndPort = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit_StartPort = New DevExpress.XtraEditors.SpinEdit()
        Me.CheckEdit_SendOnlyAssignedDept = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup_Comms = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_Driver = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Port = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_RetryAtt = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_LoggingLevel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Debug = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_ContOnError = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup_DriverGen = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Overwrite = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_AutoDeleteCompleteJobs = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_SendOnlyAssignedDept = New DevExpress.XtraLayout.LayoutControlItem()
        Me.XtraTabPage_Email = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl_Email = New DevExpress.XtraLayout.LayoutControl()
        Me.TextEdit_SMTPPort = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit_EmailType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit_SMTPEmailAddress = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit_SSL = New DevExpress.XtraEditors.CheckEdit()
        Me.SimpleButton_TestEmail = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckEdit_Authenticate = New DevExpress.XtraEditors.CheckEdit()
        Me.TextEdit_SMTPClient = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_Password = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit_UserName = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup_Email = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup_EmailConfig = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_EmailType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_EmailAddress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_SMTP = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_SMTPPOrt = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup_SMTP = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Username = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Pass = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Authentication = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_SSL = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem_Test = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.XtraTabPage_Allergens = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl_Allergens = New DevExpress.XtraLayout.LayoutControl()
        Me.ComboBoxEdit_AllergenField = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GridControl_Allergens = New DevExpress.XtraGrid.GridControl()
        Me.GridView_Allergens = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemCheckEdit_ReadOnly = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.LayoutControlGroup_Allergens = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem_Allergens = New DevExpress.XtraLayout.LayoutControlItem()
        Me.XtraTabPage_Fonts = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.GridControl_Fonts = New DevExpress.XtraGrid.GridControl()
        Me.GridView_Fonts = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleButton_Save = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControl_Buttons = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup_Buttons = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem_Prefs = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleButton_SetToDefault = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.OpenFileDialog_MXIDriver = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog_Location = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.xtraTabControl_Prefs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtraTabControl_Prefs.SuspendLayout()
        Me.xtraTabPage_General.SuspendLayout()
        CType(Me.LayoutControl_General, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_General.SuspendLayout()
        CType(Me.CheckEdit_MultiScaleMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager_Preferences, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_MXBProTrial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit_SQLCommandTimeOut.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_IsPeer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_LoggingLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_LoadDefaults.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_AllowCustom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_Fade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_General, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_AllowCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_LoadDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Fading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_MXBProTrial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage_International.SuspendLayout()
        CType(Me.LayoutControl_Int, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Int.SuspendLayout()
        CType(Me.ComboBoxEdit_Country.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit_SysSettings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_UILanguage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Int, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Lang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_LangUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Country, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_CurrentSuys, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Memo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage_Totals.SuspendLayout()
        CType(Me.LayoutControl_Backup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Backup.SuspendLayout()
        CType(Me.ButtonEdit_BackupLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_AlwaysPromptForPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit_TotalsArchiveLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_LastArchiveDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit_AutoBackupLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage_Communications.SuspendLayout()
        CType(Me.LayoutControl_Comms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Comms.SuspendLayout()
        CType(Me.ComboBoxEdit_SystemCashUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit_MXAPIReadTimeOutMultiplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_DriverDebug.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit_MaxParalellInstances.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_AutoDeleteCompletedJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_EnableTotals.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_ContOnError.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_DriverLogging.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_RetryAttempts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_Overwrite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit_DriverStartUpDelay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit_EndPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit_StartPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_SendOnlyAssignedDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Comms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Driver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Port, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_RetryAtt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_LoggingLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Debug, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_ContOnError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_DriverGen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Overwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_AutoDeleteCompleteJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_SendOnlyAssignedDept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage_Email.SuspendLayout()
        CType(Me.LayoutControl_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Email.SuspendLayout()
        CType(Me.TextEdit_SMTPPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit_EmailType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_SMTPEmailAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_SSL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit_Authenticate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_SMTPClient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_Password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit_UserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_EmailConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_EmailType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_EmailAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_SMTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_SMTPPOrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_SMTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Username, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Pass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Authentication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_SSL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Test, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage_Allergens.SuspendLayout()
        CType(Me.LayoutControl_Allergens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Allergens.SuspendLayout()
        CType(Me.ComboBoxEdit_AllergenField.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl_Allergens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_Allergens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit_ReadOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup_Allergens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Allergens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage_Fonts.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.GridControl_Fonts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_Fonts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl_Buttons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl_Buttons.SuspendLayout()
        CType(Me.LayoutControlGroup_Buttons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem_Prefs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xtraTabControl_Prefs
        '
        Me.xtraTabControl_Prefs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xtraTabControl_Prefs.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[False]
        Me.xtraTabControl_Prefs.Location = New System.Drawing.Point(2, 2)
        Me.xtraTabControl_Prefs.Name = "xtraTabControl_Prefs"
        Me.xtraTabControl_Prefs.SelectedTabPage = Me.xtraTabPage_General
        Me.xtraTabControl_Prefs.Size = New System.Drawing.Size(599, 369)
        Me.xtraTabControl_Prefs.TabIndex = 7
        Me.xtraTabControl_Prefs.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtraTabPage_General, Me.XtraTabPage_International, Me.XtraTabPage_Totals, Me.XtraTabPage_Communications, Me.XtraTabPage_Email, Me.XtraTabPage_Allergens, Me.XtraTabPage_Fonts})
        '
        'xtraTabPage_General
        '
        Me.xtraTabPage_General.Controls.Add(Me.LayoutControl_General)
        Me.xtraTabPage_General.Name = "xtraTabPage_General"
        Me.xtraTabPage_General.Size = New System.Drawing.Size(593, 341)
        Me.xtraTabPage_General.Text = "General"
        '
        'LayoutControl_General
        '
        Me.LayoutControl_General.AllowCustomization = False
        Me.LayoutControl_General.Controls.Add(Me.CheckEdit_MultiScaleMode)
        Me.LayoutControl_General.Controls.Add(Me.CheckEdit_MXBProTrial)
        Me.LayoutControl_General.Controls.Add(Me.SpinEdit_SQLCommandTimeOut)
        Me.LayoutControl_General.Controls.Add(Me.CheckEdit_IsPeer)
        Me.LayoutControl_General.Controls.Add(Me.ComboBoxEdit_LoggingLevel)
        Me.LayoutControl_General.Controls.Add(Me.CheckEdit_LoadDefaults)
        Me.LayoutControl_General.Controls.Add(Me.CheckEdit_AllowCustom)
        Me.LayoutControl_General.Controls.Add(Me.CheckEdit_Fade)
        Me.LayoutControl_General.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_General.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_General.Name = "LayoutControl_General"
        Me.LayoutControl_General.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(758, 275, 250, 350)
        Me.LayoutControl_General.Root = Me.LayoutControlGroup_General
        Me.LayoutControl_General.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControl_General.TabIndex = 8
        Me.LayoutControl_General.Text = "LayoutControl1"
        '
        'CheckEdit_MultiScaleMode
        '
        Me.CheckEdit_MultiScaleMode.Location = New System.Drawing.Point(260, 129)
        Me.CheckEdit_MultiScaleMode.MenuManager = Me.BarManager_Preferences
        Me.CheckEdit_MultiScaleMode.Name = "CheckEdit_MultiScaleMode"
        Me.CheckEdit_MultiScaleMode.Properties.Caption = ""
        Me.CheckEdit_MultiScaleMode.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_MultiScaleMode.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_MultiScaleMode.Properties.PictureChecked = My.Resources.Resources.Tick_24x24
        Me.CheckEdit_MultiScaleMode.Properties.PictureUnchecked = My.Resources.Resources.Cross_Disabled_24x24
        Me.CheckEdit_MultiScaleMode.Size = New System.Drawing.Size(318, 28)
        Me.CheckEdit_MultiScaleMode.StyleController = Me.LayoutControl_General
        Me.CheckEdit_MultiScaleMode.TabIndex = 21
        '
        'BarManager_Preferences
        '
        Me.BarManager_Preferences.AllowCustomization = False
        Me.BarManager_Preferences.AllowQuickCustomization = False
        Me.BarManager_Preferences.AllowShowToolbarsPopup = False
        Me.BarManager_Preferences.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager_Preferences.DockControls.Add(Me.barDockControlTop)
        Me.BarManager_Preferences.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager_Preferences.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager_Preferences.DockControls.Add(Me.barDockControlRight)
        Me.BarManager_Preferences.DockControls.Add(Me.StandaloneBarDockControl_Allergens)
        Me.BarManager_Preferences.Form = Me
        Me.BarManager_Preferences.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem_DeleteAllergen})
        Me.BarManager_Preferences.MaxItemId = 4
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem_DeleteAllergen)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.StandaloneBarDockControl = Me.StandaloneBarDockControl_Allergens
        Me.Bar1.Text = "Tools"
        '
        'BarButtonItem_DeleteAllergen
        '
        Me.BarButtonItem_DeleteAllergen.Caption = "Delete"
        Me.BarButtonItem_DeleteAllergen.Glyph = My.Resources.Resources.Delete
        Me.BarButtonItem_DeleteAllergen.Id = 0
        Me.BarButtonItem_DeleteAllergen.Name = "BarButtonItem_DeleteAllergen"
        '
        'StandaloneBarDockControl_Allergens
        '
        Me.StandaloneBarDockControl_Allergens.CausesValidation = False
        Me.StandaloneBarDockControl_Allergens.Location = New System.Drawing.Point(15, 33)
        Me.StandaloneBarDockControl_Allergens.Name = "StandaloneBarDockControl_Allergens"
        Me.StandaloneBarDockControl_Allergens.Size = New System.Drawing.Size(563, 31)
        Me.StandaloneBarDockControl_Allergens.Text = "StandaloneBarDockControl1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(603, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 412)
        Me.barDockControlBottom.Size = New System.Drawing.Size(603, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 412)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(603, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 412)
        '
        'CheckEdit_MXBProTrial
        '
        Me.CheckEdit_MXBProTrial.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", My.MySettings.Default, "App_AllowMXBProTrial", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckEdit_MXBProTrial.EditValue = Nothing
        Me.CheckEdit_MXBProTrial.Location = New System.Drawing.Point(260, 241)
        Me.CheckEdit_MXBProTrial.Name = "CheckEdit_MXBProTrial"
        Me.CheckEdit_MXBProTrial.Properties.Caption = ""
        Me.CheckEdit_MXBProTrial.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_MXBProTrial.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_MXBProTrial.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_MXBProTrial.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_MXBProTrial.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_MXBProTrial.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_MXBProTrial.Size = New System.Drawing.Size(318, 28)
        Me.CheckEdit_MXBProTrial.StyleController = Me.LayoutControl_General
        Me.CheckEdit_MXBProTrial.TabIndex = 20
        '
        'SpinEdit_SQLCommandTimeOut
        '
        Me.SpinEdit_SQLCommandTimeOut.EditValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SpinEdit_SQLCommandTimeOut.Location = New System.Drawing.Point(260, 217)
        Me.SpinEdit_SQLCommandTimeOut.Name = "SpinEdit_SQLCommandTimeOut"
        Me.SpinEdit_SQLCommandTimeOut.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit_SQLCommandTimeOut.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.SpinEdit_SQLCommandTimeOut.Properties.Mask.EditMask = "f0"
        Me.SpinEdit_SQLCommandTimeOut.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SpinEdit_SQLCommandTimeOut.Properties.MinValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SpinEdit_SQLCommandTimeOut.Size = New System.Drawing.Size(318, 20)
        Me.SpinEdit_SQLCommandTimeOut.StyleController = Me.LayoutControl_General
        Me.SpinEdit_SQLCommandTimeOut.TabIndex = 16
        '
        'CheckEdit_IsPeer
        '
        Me.CheckEdit_IsPeer.Location = New System.Drawing.Point(260, 161)
        Me.CheckEdit_IsPeer.Name = "CheckEdit_IsPeer"
        Me.CheckEdit_IsPeer.Properties.Caption = ""
        Me.CheckEdit_IsPeer.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_IsPeer.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_IsPeer.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_IsPeer.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_IsPeer.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_IsPeer.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_IsPeer.Size = New System.Drawing.Size(318, 28)
        Me.CheckEdit_IsPeer.StyleController = Me.LayoutControl_General
        Me.CheckEdit_IsPeer.TabIndex = 18
        '
        'ComboBoxEdit_LoggingLevel
        '
        Me.ComboBoxEdit_LoggingLevel.EditValue = ""
        Me.ComboBoxEdit_LoggingLevel.Location = New System.Drawing.Point(260, 193)
        Me.ComboBoxEdit_LoggingLevel.Name = "ComboBoxEdit_LoggingLevel"
        Me.ComboBoxEdit_LoggingLevel.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit_LoggingLevel.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ComboBoxEdit_LoggingLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_LoggingLevel.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_LoggingLevel.Properties.Items.AddRange(New Object() {"Minimal", "Standard", "Debug", "Everything"})
        Me.ComboBoxEdit_LoggingLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_LoggingLevel.Size = New System.Drawing.Size(318, 20)
        Me.ComboBoxEdit_LoggingLevel.StyleController = Me.LayoutControl_General
        Me.ComboBoxEdit_LoggingLevel.TabIndex = 16
        '
        'CheckEdit_LoadDefaults
        '
        Me.CheckEdit_LoadDefaults.Location = New System.Drawing.Point(260, 97)
        Me.CheckEdit_LoadDefaults.Name = "CheckEdit_LoadDefaults"
        Me.CheckEdit_LoadDefaults.Properties.Caption = ""
        Me.CheckEdit_LoadDefaults.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_LoadDefaults.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_LoadDefaults.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_LoadDefaults.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_LoadDefaults.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_LoadDefaults.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_LoadDefaults.Size = New System.Drawing.Size(318, 28)
        Me.CheckEdit_LoadDefaults.StyleController = Me.LayoutControl_General
        Me.CheckEdit_LoadDefaults.TabIndex = 17
        '
        'CheckEdit_AllowCustom
        '
        Me.CheckEdit_AllowCustom.Location = New System.Drawing.Point(260, 65)
        Me.CheckEdit_AllowCustom.Name = "CheckEdit_AllowCustom"
        Me.CheckEdit_AllowCustom.Properties.Caption = ""
        Me.CheckEdit_AllowCustom.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_AllowCustom.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_AllowCustom.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_AllowCustom.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_AllowCustom.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_AllowCustom.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_AllowCustom.Size = New System.Drawing.Size(318, 28)
        Me.CheckEdit_AllowCustom.StyleController = Me.LayoutControl_General
        Me.CheckEdit_AllowCustom.TabIndex = 7
        '
        'CheckEdit_Fade
        '
        Me.CheckEdit_Fade.Location = New System.Drawing.Point(260, 33)
        Me.CheckEdit_Fade.Name = "CheckEdit_Fade"
        Me.CheckEdit_Fade.Properties.Caption = ""
        Me.CheckEdit_Fade.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_Fade.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_Fade.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_Fade.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_Fade.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_Fade.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_Fade.Size = New System.Drawing.Size(318, 28)
        Me.CheckEdit_Fade.StyleController = Me.LayoutControl_General
        Me.CheckEdit_Fade.TabIndex = 4
        '
        'LayoutControlGroup_General
        '
        Me.LayoutControlGroup_General.CustomizationFormText = "General"
        Me.LayoutControlGroup_General.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_General.GroupBordersVisible = False
        Me.LayoutControlGroup_General.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup1})
        Me.LayoutControlGroup_General.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_General.Name = "Root"
        Me.LayoutControlGroup_General.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup_General.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_General.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControlGroup_General.TextVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "General"
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_AllowCustom, Me.LayoutControlItem_LoadDefaults, Me.LayoutControlItem_Fading, Me.LayoutControlItem7, Me.LayoutControlItem12, Me.LayoutControlItem14, Me.LayoutControlItem_MXBProTrial, Me.LayoutControlItem17})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(583, 331)
        Me.LayoutControlGroup1.Text = "General"
        '
        'LayoutControlItem_AllowCustom
        '
        Me.LayoutControlItem_AllowCustom.Control = Me.CheckEdit_AllowCustom
        Me.LayoutControlItem_AllowCustom.CustomizationFormText = "Allow Database Column Customisation"
        Me.LayoutControlItem_AllowCustom.Location = New System.Drawing.Point(0, 32)
        Me.LayoutControlItem_AllowCustom.Name = "LayoutControlItem_AllowCustom"
        Me.LayoutControlItem_AllowCustom.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem_AllowCustom.Text = "Allow Database Column Customisation"
        Me.LayoutControlItem_AllowCustom.TextSize = New System.Drawing.Size(242, 13)
        '
        'LayoutControlItem_LoadDefaults
        '
        Me.LayoutControlItem_LoadDefaults.Control = Me.CheckEdit_LoadDefaults
        Me.LayoutControlItem_LoadDefaults.CustomizationFormText = "Load database defaults when converting a project"
        Me.LayoutControlItem_LoadDefaults.Location = New System.Drawing.Point(0, 64)
        Me.LayoutControlItem_LoadDefaults.Name = "LayoutControlItem_LoadDefaults"
        Me.LayoutControlItem_LoadDefaults.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem_LoadDefaults.Text = "Load database defaults when converting a project"
        Me.LayoutControlItem_LoadDefaults.TextSize = New System.Drawing.Size(242, 13)
        '
        'LayoutControlItem_Fading
        '
        Me.LayoutControlItem_Fading.Control = Me.CheckEdit_Fade
        Me.LayoutControlItem_Fading.CustomizationFormText = "Use fading effects"
        Me.LayoutControlItem_Fading.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Fading.Name = "LayoutControlItem_Fading"
        Me.LayoutControlItem_Fading.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem_Fading.Text = "Use fading effects"
        Me.LayoutControlItem_Fading.TextSize = New System.Drawing.Size(242, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.ComboBoxEdit_LoggingLevel
        Me.LayoutControlItem7.CustomizationFormText = "Application Logging Level"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 160)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem7.Text = "Application Logging Level"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(242, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.CheckEdit_IsPeer
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 128)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem12.Text = "Peer"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(242, 13)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.SpinEdit_SQLCommandTimeOut
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 184)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem14.Text = "SQL Command Timeout (seconds)"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(242, 13)
        '
        'LayoutControlItem_MXBProTrial
        '
        Me.LayoutControlItem_MXBProTrial.Control = Me.CheckEdit_MXBProTrial
        Me.LayoutControlItem_MXBProTrial.Location = New System.Drawing.Point(0, 208)
        Me.LayoutControlItem_MXBProTrial.Name = "LayoutControlItem_MXBProTrial"
        Me.LayoutControlItem_MXBProTrial.Size = New System.Drawing.Size(567, 89)
        Me.LayoutControlItem_MXBProTrial.Text = "Enable MXBusiness Pro Trial"
        Me.LayoutControlItem_MXBProTrial.TextSize = New System.Drawing.Size(242, 13)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.CheckEdit_MultiScaleMode
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem17.Text = "Multi Scale Mode"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(242, 13)
        '
        'XtraTabPage_International
        '
        Me.XtraTabPage_International.Controls.Add(Me.LayoutControl_Int)
        Me.XtraTabPage_International.Name = "XtraTabPage_International"
        Me.XtraTabPage_International.Size = New System.Drawing.Size(593, 341)
        Me.XtraTabPage_International.Text = "International"
        '
        'LayoutControl_Int
        '
        Me.LayoutControl_Int.AllowCustomization = False
        Me.LayoutControl_Int.Controls.Add(Me.ComboBoxEdit_Country)
        Me.LayoutControl_Int.Controls.Add(Me.MemoEdit_SysSettings)
        Me.LayoutControl_Int.Controls.Add(Me.ComboBoxEdit_UILanguage)
        Me.LayoutControl_Int.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Int.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Int.Name = "LayoutControl_Int"
        Me.LayoutControl_Int.Root = Me.LayoutControlGroup_Int
        Me.LayoutControl_Int.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControl_Int.TabIndex = 6
        Me.LayoutControl_Int.Text = "LayoutControl1"
        '
        'ComboBoxEdit_Country
        '
        Me.ComboBoxEdit_Country.Location = New System.Drawing.Point(138, 57)
        Me.ComboBoxEdit_Country.Name = "ComboBoxEdit_Country"
        Me.ComboBoxEdit_Country.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_Country.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_Country.Size = New System.Drawing.Size(440, 20)
        Me.ComboBoxEdit_Country.StyleController = Me.LayoutControl_Int
        Me.ComboBoxEdit_Country.TabIndex = 4
        '
        'MemoEdit_SysSettings
        '
        Me.MemoEdit_SysSettings.Location = New System.Drawing.Point(15, 115)
        Me.MemoEdit_SysSettings.Name = "MemoEdit_SysSettings"
        Me.MemoEdit_SysSettings.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit_SysSettings.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.MemoEdit_SysSettings.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit_SysSettings.Properties.Appearance.Options.UseForeColor = True
        Me.MemoEdit_SysSettings.Properties.ReadOnly = True
        Me.MemoEdit_SysSettings.Size = New System.Drawing.Size(563, 211)
        Me.MemoEdit_SysSettings.StyleController = Me.LayoutControl_Int
        Me.MemoEdit_SysSettings.TabIndex = 0
        '
        'ComboBoxEdit_UILanguage
        '
        Me.ComboBoxEdit_UILanguage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxEdit_UILanguage.Location = New System.Drawing.Point(138, 33)
        Me.ComboBoxEdit_UILanguage.Name = "ComboBoxEdit_UILanguage"
        Me.ComboBoxEdit_UILanguage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_UILanguage.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_UILanguage.Properties.Sorted = True
        Me.ComboBoxEdit_UILanguage.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_UILanguage.Size = New System.Drawing.Size(440, 20)
        Me.ComboBoxEdit_UILanguage.StyleController = Me.LayoutControl_Int
        Me.ComboBoxEdit_UILanguage.TabIndex = 1
        '
        'LayoutControlGroup_Int
        '
        Me.LayoutControlGroup_Int.CustomizationFormText = "International"
        Me.LayoutControlGroup_Int.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Int.GroupBordersVisible = False
        Me.LayoutControlGroup_Int.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_Lang, Me.LayoutControlGroup_CurrentSuys})
        Me.LayoutControlGroup_Int.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Int.Name = "LayoutControlGroup_Int"
        Me.LayoutControlGroup_Int.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup_Int.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Int.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControlGroup_Int.Text = "International"
        Me.LayoutControlGroup_Int.TextVisible = False
        '
        'LayoutControlGroup_Lang
        '
        Me.LayoutControlGroup_Lang.CustomizationFormText = "Language settings"
        Me.LayoutControlGroup_Lang.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_LangUI, Me.LayoutControlItem_Country})
        Me.LayoutControlGroup_Lang.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Lang.Name = "LayoutControlGroup_Lang"
        Me.LayoutControlGroup_Lang.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Lang.Size = New System.Drawing.Size(583, 82)
        Me.LayoutControlGroup_Lang.Text = "Language settings"
        '
        'LayoutControlItem_LangUI
        '
        Me.LayoutControlItem_LangUI.Control = Me.ComboBoxEdit_UILanguage
        Me.LayoutControlItem_LangUI.CustomizationFormText = "User Interface Language"
        Me.LayoutControlItem_LangUI.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_LangUI.Name = "LayoutControlItem_LangUI"
        Me.LayoutControlItem_LangUI.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem_LangUI.Text = "User Interface Language"
        Me.LayoutControlItem_LangUI.TextSize = New System.Drawing.Size(120, 13)
        '
        'LayoutControlItem_Country
        '
        Me.LayoutControlItem_Country.Control = Me.ComboBoxEdit_Country
        Me.LayoutControlItem_Country.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem_Country.Name = "LayoutControlItem_Country"
        Me.LayoutControlItem_Country.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem_Country.Text = "Country"
        Me.LayoutControlItem_Country.TextSize = New System.Drawing.Size(120, 13)
        '
        'LayoutControlGroup_CurrentSuys
        '
        Me.LayoutControlGroup_CurrentSuys.CustomizationFormText = "Current System Settings"
        Me.LayoutControlGroup_CurrentSuys.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Memo})
        Me.LayoutControlGroup_CurrentSuys.Location = New System.Drawing.Point(0, 82)
        Me.LayoutControlGroup_CurrentSuys.Name = "LayoutControlGroup_CurrentSuys"
        Me.LayoutControlGroup_CurrentSuys.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_CurrentSuys.Size = New System.Drawing.Size(583, 249)
        Me.LayoutControlGroup_CurrentSuys.Text = "Current System Settings"
        '
        'LayoutControlItem_Memo
        '
        Me.LayoutControlItem_Memo.Control = Me.MemoEdit_SysSettings
        Me.LayoutControlItem_Memo.CustomizationFormText = "System Settings"
        Me.LayoutControlItem_Memo.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Memo.Name = "LayoutControlItem_Memo"
        Me.LayoutControlItem_Memo.Size = New System.Drawing.Size(567, 215)
        Me.LayoutControlItem_Memo.Text = "Current System Settings"
        Me.LayoutControlItem_Memo.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Memo.TextVisible = False
        '
        'XtraTabPage_Totals
        '
        Me.XtraTabPage_Totals.Controls.Add(Me.LayoutControl_Backup)
        Me.XtraTabPage_Totals.Name = "XtraTabPage_Totals"
        Me.XtraTabPage_Totals.Size = New System.Drawing.Size(593, 341)
        Me.XtraTabPage_Totals.Text = "Backup"
        '
        'LayoutControl_Backup
        '
        Me.LayoutControl_Backup.AllowCustomization = False
        Me.LayoutControl_Backup.Controls.Add(Me.ButtonEdit_BackupLocation)
        Me.LayoutControl_Backup.Controls.Add(Me.CheckEdit_AlwaysPromptForPath)
        Me.LayoutControl_Backup.Controls.Add(Me.ButtonEdit_TotalsArchiveLocation)
        Me.LayoutControl_Backup.Controls.Add(Me.TextEdit_LastArchiveDate)
        Me.LayoutControl_Backup.Controls.Add(Me.ButtonEdit_AutoBackupLocation)
        Me.LayoutControl_Backup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Backup.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Backup.Name = "LayoutControl_Backup"
        Me.LayoutControl_Backup.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1080, 234, 250, 350)
        Me.LayoutControl_Backup.Root = Me.LayoutControlGroup2
        Me.LayoutControl_Backup.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControl_Backup.TabIndex = 0
        Me.LayoutControl_Backup.Text = "Always prompt to select location"
        '
        'ButtonEdit_BackupLocation
        '
        Me.ButtonEdit_BackupLocation.Location = New System.Drawing.Point(173, 33)
        Me.ButtonEdit_BackupLocation.Name = "ButtonEdit_BackupLocation"
        Me.ButtonEdit_BackupLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit_BackupLocation.Size = New System.Drawing.Size(405, 20)
        Me.ButtonEdit_BackupLocation.StyleController = Me.LayoutControl_Backup
        Me.ButtonEdit_BackupLocation.TabIndex = 16
        '
        'CheckEdit_AlwaysPromptForPath
        '
        Me.CheckEdit_AlwaysPromptForPath.Location = New System.Drawing.Point(173, 115)
        Me.CheckEdit_AlwaysPromptForPath.Name = "CheckEdit_AlwaysPromptForPath"
        Me.CheckEdit_AlwaysPromptForPath.Properties.Caption = ""
        Me.CheckEdit_AlwaysPromptForPath.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_AlwaysPromptForPath.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_AlwaysPromptForPath.Properties.PictureChecked = My.Resources.Resources.Tick_24x24
        Me.CheckEdit_AlwaysPromptForPath.Properties.PictureUnchecked = My.Resources.Resources.Cross_Disabled_24x24
        Me.CheckEdit_AlwaysPromptForPath.Size = New System.Drawing.Size(405, 28)
        Me.CheckEdit_AlwaysPromptForPath.StyleController = Me.LayoutControl_Backup
        Me.CheckEdit_AlwaysPromptForPath.TabIndex = 16
        '
        'ButtonEdit_TotalsArchiveLocation
        '
        Me.ButtonEdit_TotalsArchiveLocation.Location = New System.Drawing.Point(173, 147)
        Me.ButtonEdit_TotalsArchiveLocation.Name = "ButtonEdit_TotalsArchiveLocation"
        Me.ButtonEdit_TotalsArchiveLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit_TotalsArchiveLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ButtonEdit_TotalsArchiveLocation.Size = New System.Drawing.Size(405, 20)
        Me.ButtonEdit_TotalsArchiveLocation.StyleController = Me.LayoutControl_Backup
        Me.ButtonEdit_TotalsArchiveLocation.TabIndex = 4
        '
        'TextEdit_LastArchiveDate
        '
        Me.TextEdit_LastArchiveDate.Enabled = False
        Me.TextEdit_LastArchiveDate.Location = New System.Drawing.Point(173, 171)
        Me.TextEdit_LastArchiveDate.Name = "TextEdit_LastArchiveDate"
        Me.TextEdit_LastArchiveDate.Properties.Mask.EditMask = "r"
        Me.TextEdit_LastArchiveDate.Properties.NullText = "Never"
        Me.TextEdit_LastArchiveDate.Size = New System.Drawing.Size(405, 20)
        Me.TextEdit_LastArchiveDate.StyleController = Me.LayoutControl_Backup
        Me.TextEdit_LastArchiveDate.TabIndex = 17
        '
        'ButtonEdit_AutoBackupLocation
        '
        Me.ButtonEdit_AutoBackupLocation.Location = New System.Drawing.Point(173, 57)
        Me.ButtonEdit_AutoBackupLocation.Name = "ButtonEdit_AutoBackupLocation"
        Me.ButtonEdit_AutoBackupLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit_AutoBackupLocation.Size = New System.Drawing.Size(405, 20)
        Me.ButtonEdit_AutoBackupLocation.StyleController = Me.LayoutControl_Backup
        Me.ButtonEdit_AutoBackupLocation.TabIndex = 16
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Totals"
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.LayoutControlGroup5})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "Root"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControlGroup2.Text = "Totals"
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Archiving"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem3, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 82)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(583, 249)
        Me.LayoutControlGroup3.Text = "Totals Archiving"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.ButtonEdit_TotalsArchiveLocation
        Me.LayoutControlItem1.CustomizationFormText = "Default Totals Archive Location"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 32)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem1.Text = "Default Totals Archive Location"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(155, 13)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 80)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(567, 135)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CheckEdit_AlwaysPromptForPath
        Me.LayoutControlItem2.CustomizationFormText = "Always prompt to select location"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem2.Text = "Always prompt to select location"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(155, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.TextEdit_LastArchiveDate
        Me.LayoutControlItem3.CustomizationFormText = "Last Archive Date && Time"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 56)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem3.Text = "Last Archive Date && Time"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(155, 13)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "Database Backup"
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem13})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(583, 82)
        Me.LayoutControlGroup5.Text = "Database Backup"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.ButtonEdit_BackupLocation
        Me.LayoutControlItem5.CustomizationFormText = "Backup Location"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem5.Text = "Backup Location"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(155, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.ButtonEdit_AutoBackupLocation
        Me.LayoutControlItem13.CustomizationFormText = "Scheduled Backup Location"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem13.Text = "Scheduled Backup Location"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(155, 13)
        '
        'XtraTabPage_Communications
        '
        Me.XtraTabPage_Communications.Controls.Add(Me.LayoutControl_Comms)
        Me.XtraTabPage_Communications.Name = "XtraTabPage_Communications"
        Me.XtraTabPage_Communications.Size = New System.Drawing.Size(593, 341)
        Me.XtraTabPage_Communications.Text = "Communications"
        '
        'LayoutControl_Comms
        '
        Me.LayoutControl_Comms.AllowCustomization = False
        Me.LayoutControl_Comms.Controls.Add(Me.ComboBoxEdit_SystemCashUp)
        Me.LayoutControl_Comms.Controls.Add(Me.SpinEdit_MXAPIReadTimeOutMultiplier)
        Me.LayoutControl_Comms.Controls.Add(Me.ComboBoxEdit_DriverDebug)
        Me.LayoutControl_Comms.Controls.Add(Me.SpinEdit_MaxParalellInstances)
        Me.LayoutControl_Comms.Controls.Add(Me.CheckEdit_AutoDeleteCompletedJobs)
        Me.LayoutControl_Comms.Controls.Add(Me.CheckEdit_EnableTotals)
        Me.LayoutControl_Comms.Controls.Add(Me.CheckEdit_ContOnError)
        Me.LayoutControl_Comms.Controls.Add(Me.ComboBoxEdit_DriverLogging)
        Me.LayoutControl_Comms.Controls.Add(Me.TextEdit_RetryAttempts)
        Me.LayoutControl_Comms.Controls.Add(Me.CheckEdit_Overwrite)
        Me.LayoutControl_Comms.Controls.Add(Me.SpinEdit_DriverStartUpDelay)
        Me.LayoutControl_Comms.Controls.Add(Me.SpinEdit_EndPort)
        Me.LayoutControl_Comms.Controls.Add(Me.SpinEdit_StartPort)
        Me.LayoutControl_Comms.Controls.Add(Me.CheckEdit_SendOnlyAssignedDept)
        Me.LayoutControl_Comms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Comms.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Comms.Name = "LayoutControl_Comms"
        Me.LayoutControl_Comms.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(687, 263, 250, 350)
        Me.LayoutControl_Comms.Root = Me.LayoutControlGroup_Comms
        Me.LayoutControl_Comms.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControl_Comms.TabIndex = 9
        Me.LayoutControl_Comms.Text = "LayoutControl2"
        '
        'ComboBoxEdit_SystemCashUp
        '
        Me.ComboBoxEdit_SystemCashUp.Location = New System.Drawing.Point(143, 129)
        Me.ComboBoxEdit_SystemCashUp.Name = "ComboBoxEdit_SystemCashUp"
        Me.ComboBoxEdit_SystemCashUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_SystemCashUp.Properties.Items.AddRange(New Object() {"At scale", "At server scale or back office"})
        Me.ComboBoxEdit_SystemCashUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_SystemCashUp.Size = New System.Drawing.Size(145, 20)
        Me.ComboBoxEdit_SystemCashUp.StyleController = Me.LayoutControl_Comms
        Me.ComboBoxEdit_SystemCashUp.TabIndex = 20
        '
        'SpinEdit_MXAPIReadTimeOutMultiplier
        '
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.Location = New System.Drawing.Point(420, 105)
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.Name = "SpinEdit_MXAPIReadTimeOutMultiplier"
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.Properties.Mask.EditMask = "f0"
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.Size = New System.Drawing.Size(158, 20)
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.StyleController = Me.LayoutControl_Comms
        Me.SpinEdit_MXAPIReadTimeOutMultiplier.TabIndex = 18
        '
        'ComboBoxEdit_DriverDebug
        '
        Me.ComboBoxEdit_DriverDebug.Location = New System.Drawing.Point(143, 57)
        Me.ComboBoxEdit_DriverDebug.Name = "ComboBoxEdit_DriverDebug"
        Me.ComboBoxEdit_DriverDebug.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_DriverDebug.Properties.Items.AddRange(New Object() {"Off", "On"})
        Me.ComboBoxEdit_DriverDebug.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_DriverDebug.Size = New System.Drawing.Size(145, 20)
        Me.ComboBoxEdit_DriverDebug.StyleController = Me.LayoutControl_Comms
        Me.ComboBoxEdit_DriverDebug.TabIndex = 19
        '
        'SpinEdit_MaxParalellInstances
        '
        Me.SpinEdit_MaxParalellInstances.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit_MaxParalellInstances.Location = New System.Drawing.Point(420, 57)
        Me.SpinEdit_MaxParalellInstances.Name = "SpinEdit_MaxParalellInstances"
        Me.SpinEdit_MaxParalellInstances.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit_MaxParalellInstances.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.SpinEdit_MaxParalellInstances.Properties.Mask.EditMask = "f0"
        Me.SpinEdit_MaxParalellInstances.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit_MaxParalellInstances.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit_MaxParalellInstances.Size = New System.Drawing.Size(158, 20)
        Me.SpinEdit_MaxParalellInstances.StyleController = Me.LayoutControl_Comms
        Me.SpinEdit_MaxParalellInstances.TabIndex = 18
        '
        'CheckEdit_AutoDeleteCompletedJobs
        '
        Me.CheckEdit_AutoDeleteCompletedJobs.Location = New System.Drawing.Point(250, 259)
        Me.CheckEdit_AutoDeleteCompletedJobs.Name = "CheckEdit_AutoDeleteCompletedJobs"
        Me.CheckEdit_AutoDeleteCompletedJobs.Properties.Caption = ""
        Me.CheckEdit_AutoDeleteCompletedJobs.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_AutoDeleteCompletedJobs.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_AutoDeleteCompletedJobs.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_AutoDeleteCompletedJobs.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_AutoDeleteCompletedJobs.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_AutoDeleteCompletedJobs.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_AutoDeleteCompletedJobs.Size = New System.Drawing.Size(328, 28)
        Me.CheckEdit_AutoDeleteCompletedJobs.StyleController = Me.LayoutControl_Comms
        Me.CheckEdit_AutoDeleteCompletedJobs.TabIndex = 17
        '
        'CheckEdit_EnableTotals
        '
        Me.CheckEdit_EnableTotals.Location = New System.Drawing.Point(250, 195)
        Me.CheckEdit_EnableTotals.Name = "CheckEdit_EnableTotals"
        Me.CheckEdit_EnableTotals.Properties.Caption = ""
        Me.CheckEdit_EnableTotals.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_EnableTotals.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_EnableTotals.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_EnableTotals.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_EnableTotals.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_EnableTotals.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_EnableTotals.Size = New System.Drawing.Size(328, 28)
        Me.CheckEdit_EnableTotals.StyleController = Me.LayoutControl_Comms
        Me.CheckEdit_EnableTotals.TabIndex = 16
        '
        'CheckEdit_ContOnError
        '
        Me.CheckEdit_ContOnError.Location = New System.Drawing.Point(420, 129)
        Me.CheckEdit_ContOnError.Name = "CheckEdit_ContOnError"
        Me.CheckEdit_ContOnError.Properties.Caption = ""
        Me.CheckEdit_ContOnError.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_ContOnError.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_ContOnError.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_ContOnError.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_ContOnError.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_ContOnError.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_ContOnError.Size = New System.Drawing.Size(158, 28)
        Me.CheckEdit_ContOnError.StyleController = Me.LayoutControl_Comms
        Me.CheckEdit_ContOnError.TabIndex = 2
        '
        'ComboBoxEdit_DriverLogging
        '
        Me.ComboBoxEdit_DriverLogging.Location = New System.Drawing.Point(143, 33)
        Me.ComboBoxEdit_DriverLogging.Name = "ComboBoxEdit_DriverLogging"
        Me.ComboBoxEdit_DriverLogging.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_DriverLogging.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_DriverLogging.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_DriverLogging.Size = New System.Drawing.Size(145, 20)
        Me.ComboBoxEdit_DriverLogging.StyleController = Me.LayoutControl_Comms
        Me.ComboBoxEdit_DriverLogging.TabIndex = 1
        '
        'TextEdit_RetryAttempts
        '
        Me.TextEdit_RetryAttempts.Enabled = False
        Me.TextEdit_RetryAttempts.Location = New System.Drawing.Point(420, 33)
        Me.TextEdit_RetryAttempts.Name = "TextEdit_RetryAttempts"
        Me.TextEdit_RetryAttempts.Size = New System.Drawing.Size(158, 20)
        Me.TextEdit_RetryAttempts.StyleController = Me.LayoutControl_Comms
        Me.TextEdit_RetryAttempts.TabIndex = 3
        '
        'CheckEdit_Overwrite
        '
        Me.CheckEdit_Overwrite.Location = New System.Drawing.Point(250, 227)
        Me.CheckEdit_Overwrite.Name = "CheckEdit_Overwrite"
        Me.CheckEdit_Overwrite.Properties.Caption = ""
        Me.CheckEdit_Overwrite.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_Overwrite.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_Overwrite.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_Overwrite.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_Overwrite.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_Overwrite.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_Overwrite.Size = New System.Drawing.Size(328, 28)
        Me.CheckEdit_Overwrite.StyleController = Me.LayoutControl_Comms
        Me.CheckEdit_Overwrite.TabIndex = 3
        '
        'SpinEdit_DriverStartUpDelay
        '
        Me.SpinEdit_DriverStartUpDelay.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit_DriverStartUpDelay.Location = New System.Drawing.Point(143, 105)
        Me.SpinEdit_DriverStartUpDelay.Name = "SpinEdit_DriverStartUpDelay"
        Me.SpinEdit_DriverStartUpDelay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit_DriverStartUpDelay.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.SpinEdit_DriverStartUpDelay.Properties.Mask.EditMask = "f0"
        Me.SpinEdit_DriverStartUpDelay.Properties.MaxValue = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.SpinEdit_DriverStartUpDelay.Properties.MinValue = New Decimal(New Integer() {250, 0, 0, 0})
        Me.SpinEdit_DriverStartUpDelay.Size = New System.Drawing.Size(145, 20)
        Me.SpinEdit_DriverStartUpDelay.StyleController = Me.LayoutControl_Comms
        Me.SpinEdit_DriverStartUpDelay.TabIndex = 17
        '
        'SpinEdit_EndPort
        '
        Me.SpinEdit_EndPort.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit_EndPort.Location = New System.Drawing.Point(420, 81)
        Me.SpinEdit_EndPort.Name = "SpinEdit_EndPort"
        Me.SpinEdit_EndPort.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit_EndPort.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.SpinEdit_EndPort.Properties.Mask.EditMask = "f0"
        Me.SpinEdit_EndPort.Properties.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.SpinEdit_EndPort.Properties.MinValue = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.SpinEdit_EndPort.Size = New System.Drawing.Size(158, 20)
        Me.SpinEdit_EndPort.StyleController = Me.LayoutControl_Comms
        Me.SpinEdit_EndPort.TabIndex = 16
        '
        'SpinEdit_StartPort
        '
        Me.SpinEdit_StartPort.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit_StartPort.Location = New System.Drawing.Point(143, 81)
        Me.SpinEdit_StartPort.Name = "SpinEdit_StartPort"
        Me.SpinEdit_StartPort.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit_StartPort.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.SpinEdit_StartPort.Properties.Mask.EditMask = "f0"
        Me.SpinEdit_StartPort.Properties.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.SpinEdit_StartPort.Properties.MinValue = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.SpinEdit_StartPort.Size = New System.Drawing.Size(145, 20)
        Me.SpinEdit_StartPort.StyleController = Me.LayoutControl_Comms
        Me.SpinEdit_StartPort.TabIndex = 7
        '
        'CheckEdit_SendOnlyAssignedDept
        '
        Me.CheckEdit_SendOnlyAssignedDept.Location = New System.Drawing.Point(250, 291)
        Me.CheckEdit_SendOnlyAssignedDept.Name = "CheckEdit_SendOnlyAssignedDept"
        Me.CheckEdit_SendOnlyAssignedDept.Properties.Caption = ""
        Me.CheckEdit_SendOnlyAssignedDept.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_SendOnlyAssignedDept.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_SendOnlyAssignedDept.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_SendOnlyAssignedDept.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_SendOnlyAssignedDept.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_SendOnlyAssignedDept.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_SendOnlyAssignedDept.Size = New System.Drawing.Size(328, 28)
        Me.CheckEdit_SendOnlyAssignedDept.StyleController = Me.LayoutControl_Comms
        Me.CheckEdit_SendOnlyAssignedDept.TabIndex = 17
        '
        'LayoutControlGroup_Comms
        '
        Me.LayoutControlGroup_Comms.CustomizationFormText = "Communications"
        Me.LayoutControlGroup_Comms.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Comms.GroupBordersVisible = False
        Me.LayoutControlGroup_Comms.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_Driver, Me.LayoutControlGroup_DriverGen})
        Me.LayoutControlGroup_Comms.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Comms.Name = "Root"
        Me.LayoutControlGroup_Comms.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup_Comms.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Comms.ShowInCustomizationForm = False
        Me.LayoutControlGroup_Comms.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControlGroup_Comms.Text = "Communications"
        Me.LayoutControlGroup_Comms.TextVisible = False
        '
        'LayoutControlGroup_Driver
        '
        Me.LayoutControlGroup_Driver.CustomizationFormText = "Driver Settings"
        Me.LayoutControlGroup_Driver.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Port, Me.LayoutControlItem_RetryAtt, Me.LayoutControlItem_LoggingLevel, Me.LayoutControlItem8, Me.LayoutControlItem6, Me.LayoutControlItem_Debug, Me.LayoutControlItem9, Me.LayoutControlItem11, Me.LayoutControlItem10, Me.LayoutControlItem_ContOnError})
        Me.LayoutControlGroup_Driver.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Driver.Name = "LayoutControlGroup_Driver"
        Me.LayoutControlGroup_Driver.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Driver.Size = New System.Drawing.Size(583, 162)
        Me.LayoutControlGroup_Driver.Text = "Driver Settings"
        '
        'LayoutControlItem_Port
        '
        Me.LayoutControlItem_Port.Control = Me.SpinEdit_StartPort
        Me.LayoutControlItem_Port.CustomizationFormText = "Port"
        Me.LayoutControlItem_Port.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem_Port.Name = "LayoutControlItem_Port"
        Me.LayoutControlItem_Port.Size = New System.Drawing.Size(277, 24)
        Me.LayoutControlItem_Port.Text = "Start Port"
        Me.LayoutControlItem_Port.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlItem_RetryAtt
        '
        Me.LayoutControlItem_RetryAtt.Control = Me.TextEdit_RetryAttempts
        Me.LayoutControlItem_RetryAtt.CustomizationFormText = "Retry Attempts"
        Me.LayoutControlItem_RetryAtt.Location = New System.Drawing.Point(277, 0)
        Me.LayoutControlItem_RetryAtt.Name = "LayoutControlItem_RetryAtt"
        Me.LayoutControlItem_RetryAtt.Size = New System.Drawing.Size(290, 24)
        Me.LayoutControlItem_RetryAtt.Text = "Retry Attempts"
        Me.LayoutControlItem_RetryAtt.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlItem_LoggingLevel
        '
        Me.LayoutControlItem_LoggingLevel.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem_LoggingLevel.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem_LoggingLevel.Control = Me.ComboBoxEdit_DriverLogging
        Me.LayoutControlItem_LoggingLevel.ControlAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LayoutControlItem_LoggingLevel.CustomizationFormText = "Logging Level"
        Me.LayoutControlItem_LoggingLevel.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_LoggingLevel.Name = "LayoutControlItem_LoggingLevel"
        Me.LayoutControlItem_LoggingLevel.Size = New System.Drawing.Size(277, 24)
        Me.LayoutControlItem_LoggingLevel.Text = "Logging Level"
        Me.LayoutControlItem_LoggingLevel.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.SpinEdit_DriverStartUpDelay
        Me.LayoutControlItem8.CustomizationFormText = "Driver Startup Delay (ms)"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(277, 24)
        Me.LayoutControlItem8.Text = "Driver Startup Delay (ms)"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.SpinEdit_EndPort
        Me.LayoutControlItem6.CustomizationFormText = "End Port"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(277, 48)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(290, 24)
        Me.LayoutControlItem6.Text = "End Port"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlItem_Debug
        '
        Me.LayoutControlItem_Debug.Control = Me.ComboBoxEdit_DriverDebug
        Me.LayoutControlItem_Debug.CustomizationFormText = "Debug"
        Me.LayoutControlItem_Debug.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem_Debug.Name = "LayoutControlItem_Debug"
        Me.LayoutControlItem_Debug.Size = New System.Drawing.Size(277, 24)
        Me.LayoutControlItem_Debug.Text = "Debug"
        Me.LayoutControlItem_Debug.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.SpinEdit_MaxParalellInstances
        Me.LayoutControlItem9.CustomizationFormText = "Max Paralell Instances"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(277, 24)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(290, 24)
        Me.LayoutControlItem9.Text = "Max Paralell Instances"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.SpinEdit_MXAPIReadTimeOutMultiplier
        Me.LayoutControlItem11.CustomizationFormText = "Driver Read Timeout (Min)"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(277, 72)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(290, 24)
        Me.LayoutControlItem11.Text = "Driver Read Timeout (Min)"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.ComboBoxEdit_SystemCashUp
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(277, 32)
        Me.LayoutControlItem10.Text = "System cash-up"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlItem_ContOnError
        '
        Me.LayoutControlItem_ContOnError.Control = Me.CheckEdit_ContOnError
        Me.LayoutControlItem_ContOnError.CustomizationFormText = "Continue On Error"
        Me.LayoutControlItem_ContOnError.Location = New System.Drawing.Point(277, 96)
        Me.LayoutControlItem_ContOnError.Name = "LayoutControlItem_ContOnError"
        Me.LayoutControlItem_ContOnError.Size = New System.Drawing.Size(290, 32)
        Me.LayoutControlItem_ContOnError.Text = "Continue On Error"
        Me.LayoutControlItem_ContOnError.TextSize = New System.Drawing.Size(125, 13)
        '
        'LayoutControlGroup_DriverGen
        '
        Me.LayoutControlGroup_DriverGen.CustomizationFormText = "LayoutControlGroup6"
        Me.LayoutControlGroup_DriverGen.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Overwrite, Me.LayoutControlItem4, Me.LayoutControlItem_AutoDeleteCompleteJobs, Me.LayoutControlItem_SendOnlyAssignedDept})
        Me.LayoutControlGroup_DriverGen.Location = New System.Drawing.Point(0, 162)
        Me.LayoutControlGroup_DriverGen.Name = "LayoutControlGroup_DriverGen"
        Me.LayoutControlGroup_DriverGen.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_DriverGen.Size = New System.Drawing.Size(583, 169)
        Me.LayoutControlGroup_DriverGen.Text = "General Settings"
        '
        'LayoutControlItem_Overwrite
        '
        Me.LayoutControlItem_Overwrite.Control = Me.CheckEdit_Overwrite
        Me.LayoutControlItem_Overwrite.CustomizationFormText = "Overwrite data in scale whenever data is sent"
        Me.LayoutControlItem_Overwrite.Location = New System.Drawing.Point(0, 32)
        Me.LayoutControlItem_Overwrite.Name = "LayoutControlItem_Overwrite"
        Me.LayoutControlItem_Overwrite.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem_Overwrite.Text = "Overwrite data in scale whenever data is sent"
        Me.LayoutControlItem_Overwrite.TextSize = New System.Drawing.Size(232, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.CheckEdit_EnableTotals
        Me.LayoutControlItem4.CustomizationFormText = "Enable totals collection"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem4.Text = "Enable totals collection"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(232, 13)
        '
        'LayoutControlItem_AutoDeleteCompleteJobs
        '
        Me.LayoutControlItem_AutoDeleteCompleteJobs.Control = Me.CheckEdit_AutoDeleteCompletedJobs
        Me.LayoutControlItem_AutoDeleteCompleteJobs.CustomizationFormText = "Automatically delete successfully completed jobs"
        Me.LayoutControlItem_AutoDeleteCompleteJobs.Location = New System.Drawing.Point(0, 64)
        Me.LayoutControlItem_AutoDeleteCompleteJobs.Name = "LayoutControlItem_AutoDeleteCompleteJobs"
        Me.LayoutControlItem_AutoDeleteCompleteJobs.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem_AutoDeleteCompleteJobs.Text = "Automatically delete successfully completed jobs"
        Me.LayoutControlItem_AutoDeleteCompleteJobs.TextSize = New System.Drawing.Size(232, 13)
        '
        'LayoutControlItem_SendOnlyAssignedDept
        '
        Me.LayoutControlItem_SendOnlyAssignedDept.Control = Me.CheckEdit_SendOnlyAssignedDept
        Me.LayoutControlItem_SendOnlyAssignedDept.CustomizationFormText = "Automatically delete successfully completed jobs"
        Me.LayoutControlItem_SendOnlyAssignedDept.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem_SendOnlyAssignedDept.Name = "LayoutControlItem_SendOnlyAssignedDept"
        Me.LayoutControlItem_SendOnlyAssignedDept.Size = New System.Drawing.Size(567, 39)
        Me.LayoutControlItem_SendOnlyAssignedDept.Text = "Send only assigned department"
        Me.LayoutControlItem_SendOnlyAssignedDept.TextSize = New System.Drawing.Size(232, 13)
        '
        'XtraTabPage_Email
        '
        Me.XtraTabPage_Email.Controls.Add(Me.LayoutControl_Email)
        Me.XtraTabPage_Email.Name = "XtraTabPage_Email"
        Me.XtraTabPage_Email.Size = New System.Drawing.Size(593, 341)
        Me.XtraTabPage_Email.Text = "Email"
        '
        'LayoutControl_Email
        '
        Me.LayoutControl_Email.AllowCustomization = False
        Me.LayoutControl_Email.Controls.Add(Me.TextEdit_SMTPPort)
        Me.LayoutControl_Email.Controls.Add(Me.ComboBoxEdit_EmailType)
        Me.LayoutControl_Email.Controls.Add(Me.TextEdit_SMTPEmailAddress)
        Me.LayoutControl_Email.Controls.Add(Me.CheckEdit_SSL)
        Me.LayoutControl_Email.Controls.Add(Me.SimpleButton_TestEmail)
        Me.LayoutControl_Email.Controls.Add(Me.CheckEdit_Authenticate)
        Me.LayoutControl_Email.Controls.Add(Me.TextEdit_SMTPClient)
        Me.LayoutControl_Email.Controls.Add(Me.TextEdit_Password)
        Me.LayoutControl_Email.Controls.Add(Me.TextEdit_UserName)
        Me.LayoutControl_Email.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Email.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Email.Name = "LayoutControl_Email"
        Me.LayoutControl_Email.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(728, 146, 250, 350)
        Me.LayoutControl_Email.Root = Me.LayoutControlGroup_Email
        Me.LayoutControl_Email.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControl_Email.TabIndex = 9
        Me.LayoutControl_Email.Text = "LayoutControl1"
        '
        'TextEdit_SMTPPort
        '
        Me.TextEdit_SMTPPort.Enabled = False
        Me.TextEdit_SMTPPort.Location = New System.Drawing.Point(392, 81)
        Me.TextEdit_SMTPPort.Name = "TextEdit_SMTPPort"
        Me.TextEdit_SMTPPort.Size = New System.Drawing.Size(186, 20)
        Me.TextEdit_SMTPPort.StyleController = Me.LayoutControl_Email
        Me.TextEdit_SMTPPort.TabIndex = 12
        '
        'ComboBoxEdit_EmailType
        '
        Me.ComboBoxEdit_EmailType.Location = New System.Drawing.Point(108, 33)
        Me.ComboBoxEdit_EmailType.Name = "ComboBoxEdit_EmailType"
        Me.ComboBoxEdit_EmailType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_EmailType.Properties.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.ComboBoxEdit_EmailType.Properties.Items.AddRange(New Object() {"Exchange", "SMTP"})
        Me.ComboBoxEdit_EmailType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_EmailType.Size = New System.Drawing.Size(470, 20)
        Me.ComboBoxEdit_EmailType.StyleController = Me.LayoutControl_Email
        Me.ComboBoxEdit_EmailType.TabIndex = 0
        '
        'TextEdit_SMTPEmailAddress
        '
        Me.TextEdit_SMTPEmailAddress.Enabled = False
        Me.TextEdit_SMTPEmailAddress.Location = New System.Drawing.Point(108, 57)
        Me.TextEdit_SMTPEmailAddress.Name = "TextEdit_SMTPEmailAddress"
        Me.TextEdit_SMTPEmailAddress.Size = New System.Drawing.Size(470, 20)
        Me.TextEdit_SMTPEmailAddress.StyleController = Me.LayoutControl_Email
        Me.TextEdit_SMTPEmailAddress.TabIndex = 2
        '
        'CheckEdit_SSL
        '
        Me.CheckEdit_SSL.Location = New System.Drawing.Point(133, 219)
        Me.CheckEdit_SSL.Name = "CheckEdit_SSL"
        Me.CheckEdit_SSL.Properties.Caption = ""
        Me.CheckEdit_SSL.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_SSL.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_SSL.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_SSL.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_SSL.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_SSL.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_SSL.Size = New System.Drawing.Size(445, 28)
        Me.CheckEdit_SSL.StyleController = Me.LayoutControl_Email
        Me.CheckEdit_SSL.TabIndex = 11
        '
        'SimpleButton_TestEmail
        '
        Me.SimpleButton_TestEmail.Location = New System.Drawing.Point(487, 312)
        Me.SimpleButton_TestEmail.Name = "SimpleButton_TestEmail"
        Me.SimpleButton_TestEmail.Size = New System.Drawing.Size(99, 22)
        Me.SimpleButton_TestEmail.StyleController = Me.LayoutControl_Email
        Me.SimpleButton_TestEmail.TabIndex = 13
        Me.SimpleButton_TestEmail.Text = "Test"
        '
        'CheckEdit_Authenticate
        '
        Me.CheckEdit_Authenticate.Location = New System.Drawing.Point(133, 139)
        Me.CheckEdit_Authenticate.Name = "CheckEdit_Authenticate"
        Me.CheckEdit_Authenticate.Properties.Caption = ""
        Me.CheckEdit_Authenticate.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit_Authenticate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckEdit_Authenticate.Properties.PictureChecked = CType(resources.GetObject("CheckEdit_Authenticate.Properties.PictureChecked"), System.Drawing.Image)
        Me.CheckEdit_Authenticate.Properties.PictureUnchecked = CType(resources.GetObject("CheckEdit_Authenticate.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.CheckEdit_Authenticate.Size = New System.Drawing.Size(445, 28)
        Me.CheckEdit_Authenticate.StyleController = Me.LayoutControl_Email
        Me.CheckEdit_Authenticate.TabIndex = 10
        '
        'TextEdit_SMTPClient
        '
        Me.TextEdit_SMTPClient.Enabled = False
        Me.TextEdit_SMTPClient.Location = New System.Drawing.Point(108, 81)
        Me.TextEdit_SMTPClient.Name = "TextEdit_SMTPClient"
        Me.TextEdit_SMTPClient.Size = New System.Drawing.Size(187, 20)
        Me.TextEdit_SMTPClient.StyleController = Me.LayoutControl_Email
        Me.TextEdit_SMTPClient.TabIndex = 4
        '
        'TextEdit_Password
        '
        Me.TextEdit_Password.Enabled = False
        Me.TextEdit_Password.Location = New System.Drawing.Point(133, 195)
        Me.TextEdit_Password.Name = "TextEdit_Password"
        Me.TextEdit_Password.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextEdit_Password.Size = New System.Drawing.Size(445, 20)
        Me.TextEdit_Password.StyleController = Me.LayoutControl_Email
        Me.TextEdit_Password.TabIndex = 8
        '
        'TextEdit_UserName
        '
        Me.TextEdit_UserName.Enabled = False
        Me.TextEdit_UserName.Location = New System.Drawing.Point(133, 171)
        Me.TextEdit_UserName.Name = "TextEdit_UserName"
        Me.TextEdit_UserName.Size = New System.Drawing.Size(445, 20)
        Me.TextEdit_UserName.StyleController = Me.LayoutControl_Email
        Me.TextEdit_UserName.TabIndex = 6
        '
        'LayoutControlGroup_Email
        '
        Me.LayoutControlGroup_Email.CustomizationFormText = "Email"
        Me.LayoutControlGroup_Email.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Email.GroupBordersVisible = False
        Me.LayoutControlGroup_Email.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup_EmailConfig, Me.LayoutControlGroup_SMTP, Me.LayoutControlItem_Test, Me.EmptySpaceItem4, Me.EmptySpaceItem2})
        Me.LayoutControlGroup_Email.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Email.Name = "Root"
        Me.LayoutControlGroup_Email.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup_Email.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Email.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControlGroup_Email.Text = "Email"
        Me.LayoutControlGroup_Email.TextVisible = False
        '
        'LayoutControlGroup_EmailConfig
        '
        Me.LayoutControlGroup_EmailConfig.CustomizationFormText = "Email Configuration"
        Me.LayoutControlGroup_EmailConfig.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_EmailType, Me.LayoutControlItem_EmailAddress, Me.LayoutControlItem_SMTP, Me.LayoutControlItem_SMTPPOrt})
        Me.LayoutControlGroup_EmailConfig.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_EmailConfig.Name = "LayoutControlGroup_EmailConfig"
        Me.LayoutControlGroup_EmailConfig.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_EmailConfig.Size = New System.Drawing.Size(583, 106)
        Me.LayoutControlGroup_EmailConfig.Text = "Email Configuration"
        '
        'LayoutControlItem_EmailType
        '
        Me.LayoutControlItem_EmailType.Control = Me.ComboBoxEdit_EmailType
        Me.LayoutControlItem_EmailType.CustomizationFormText = "Email Type"
        Me.LayoutControlItem_EmailType.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_EmailType.Name = "LayoutControlItem_EmailType"
        Me.LayoutControlItem_EmailType.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem_EmailType.Text = "Email Type"
        Me.LayoutControlItem_EmailType.TextSize = New System.Drawing.Size(90, 13)
        '
        'LayoutControlItem_EmailAddress
        '
        Me.LayoutControlItem_EmailAddress.Control = Me.TextEdit_SMTPEmailAddress
        Me.LayoutControlItem_EmailAddress.CustomizationFormText = "Your email address"
        Me.LayoutControlItem_EmailAddress.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem_EmailAddress.Name = "LayoutControlItem_EmailAddress"
        Me.LayoutControlItem_EmailAddress.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem_EmailAddress.Text = "Your email address"
        Me.LayoutControlItem_EmailAddress.TextSize = New System.Drawing.Size(90, 13)
        '
        'LayoutControlItem_SMTP
        '
        Me.LayoutControlItem_SMTP.Control = Me.TextEdit_SMTPClient
        Me.LayoutControlItem_SMTP.CustomizationFormText = "SMTP Client"
        Me.LayoutControlItem_SMTP.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem_SMTP.Name = "LayoutControlItem_SMTP"
        Me.LayoutControlItem_SMTP.Size = New System.Drawing.Size(284, 24)
        Me.LayoutControlItem_SMTP.Text = "SMTP Client"
        Me.LayoutControlItem_SMTP.TextSize = New System.Drawing.Size(90, 13)
        '
        'LayoutControlItem_SMTPPOrt
        '
        Me.LayoutControlItem_SMTPPOrt.Control = Me.TextEdit_SMTPPort
        Me.LayoutControlItem_SMTPPOrt.CustomizationFormText = "Port"
        Me.LayoutControlItem_SMTPPOrt.Location = New System.Drawing.Point(284, 48)
        Me.LayoutControlItem_SMTPPOrt.Name = "LayoutControlItem_SMTPPOrt"
        Me.LayoutControlItem_SMTPPOrt.Size = New System.Drawing.Size(283, 24)
        Me.LayoutControlItem_SMTPPOrt.Text = "Port"
        Me.LayoutControlItem_SMTPPOrt.TextSize = New System.Drawing.Size(90, 13)
        '
        'LayoutControlGroup_SMTP
        '
        Me.LayoutControlGroup_SMTP.CustomizationFormText = "SMTP Authentication"
        Me.LayoutControlGroup_SMTP.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Username, Me.LayoutControlItem_Pass, Me.LayoutControlItem_Authentication, Me.LayoutControlItem_SSL, Me.EmptySpaceItem5})
        Me.LayoutControlGroup_SMTP.Location = New System.Drawing.Point(0, 106)
        Me.LayoutControlGroup_SMTP.Name = "LayoutControlGroup_SMTP"
        Me.LayoutControlGroup_SMTP.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_SMTP.Size = New System.Drawing.Size(583, 169)
        Me.LayoutControlGroup_SMTP.Text = "SMTP Authentication"
        '
        'LayoutControlItem_Username
        '
        Me.LayoutControlItem_Username.Control = Me.TextEdit_UserName
        Me.LayoutControlItem_Username.CustomizationFormText = "User Name"
        Me.LayoutControlItem_Username.Location = New System.Drawing.Point(0, 32)
        Me.LayoutControlItem_Username.Name = "LayoutControlItem_Username"
        Me.LayoutControlItem_Username.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem_Username.Text = "User Name"
        Me.LayoutControlItem_Username.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_Pass
        '
        Me.LayoutControlItem_Pass.Control = Me.TextEdit_Password
        Me.LayoutControlItem_Pass.CustomizationFormText = "Password"
        Me.LayoutControlItem_Pass.Location = New System.Drawing.Point(0, 56)
        Me.LayoutControlItem_Pass.Name = "LayoutControlItem_Pass"
        Me.LayoutControlItem_Pass.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem_Pass.Text = "Password"
        Me.LayoutControlItem_Pass.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_Authentication
        '
        Me.LayoutControlItem_Authentication.Control = Me.CheckEdit_Authenticate
        Me.LayoutControlItem_Authentication.CustomizationFormText = "Requires Authentication"
        Me.LayoutControlItem_Authentication.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Authentication.Name = "LayoutControlItem_Authentication"
        Me.LayoutControlItem_Authentication.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem_Authentication.Text = "Requires Authentication"
        Me.LayoutControlItem_Authentication.TextSize = New System.Drawing.Size(115, 13)
        '
        'LayoutControlItem_SSL
        '
        Me.LayoutControlItem_SSL.Control = Me.CheckEdit_SSL
        Me.LayoutControlItem_SSL.CustomizationFormText = "Requires SSL"
        Me.LayoutControlItem_SSL.Location = New System.Drawing.Point(0, 80)
        Me.LayoutControlItem_SSL.Name = "LayoutControlItem_SSL"
        Me.LayoutControlItem_SSL.Size = New System.Drawing.Size(567, 32)
        Me.LayoutControlItem_SSL.Text = "Requires SSL"
        Me.LayoutControlItem_SSL.TextSize = New System.Drawing.Size(115, 13)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 112)
        Me.EmptySpaceItem5.MaxSize = New System.Drawing.Size(0, 23)
        Me.EmptySpaceItem5.MinSize = New System.Drawing.Size(10, 23)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(567, 23)
        Me.EmptySpaceItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem_Test
        '
        Me.LayoutControlItem_Test.Control = Me.SimpleButton_TestEmail
        Me.LayoutControlItem_Test.CustomizationFormText = "Test"
        Me.LayoutControlItem_Test.Location = New System.Drawing.Point(480, 305)
        Me.LayoutControlItem_Test.Name = "LayoutControlItem_Test"
        Me.LayoutControlItem_Test.Size = New System.Drawing.Size(103, 26)
        Me.LayoutControlItem_Test.Text = "Test"
        Me.LayoutControlItem_Test.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Test.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 305)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(480, 26)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 275)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(583, 30)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'XtraTabPage_Allergens
        '
        Me.XtraTabPage_Allergens.Controls.Add(Me.LayoutControl_Allergens)
        Me.XtraTabPage_Allergens.Name = "XtraTabPage_Allergens"
        Me.XtraTabPage_Allergens.Size = New System.Drawing.Size(593, 341)
        Me.XtraTabPage_Allergens.Text = "Allergens"
        '
        'LayoutControl_Allergens
        '
        Me.LayoutControl_Allergens.Controls.Add(Me.ComboBoxEdit_AllergenField)
        Me.LayoutControl_Allergens.Controls.Add(Me.StandaloneBarDockControl_Allergens)
        Me.LayoutControl_Allergens.Controls.Add(Me.GridControl_Allergens)
        Me.LayoutControl_Allergens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl_Allergens.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Allergens.Name = "LayoutControl_Allergens"
        Me.LayoutControl_Allergens.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(687, 164, 513, 591)
        Me.LayoutControl_Allergens.Root = Me.LayoutControlGroup_Allergens
        Me.LayoutControl_Allergens.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControl_Allergens.TabIndex = 1
        Me.LayoutControl_Allergens.Text = "LayoutControl1"
        '
        'ComboBoxEdit_AllergenField
        '
        Me.ComboBoxEdit_AllergenField.Location = New System.Drawing.Point(82, 306)
        Me.ComboBoxEdit_AllergenField.MenuManager = Me.BarManager_Preferences
        Me.ComboBoxEdit_AllergenField.Name = "ComboBoxEdit_AllergenField"
        Me.ComboBoxEdit_AllergenField.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit_AllergenField.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit_AllergenField.Size = New System.Drawing.Size(496, 20)
        Me.ComboBoxEdit_AllergenField.StyleController = Me.LayoutControl_Allergens
        Me.ComboBoxEdit_AllergenField.TabIndex = 9
        '
        'GridControl_Allergens
        '
        Me.GridControl_Allergens.Location = New System.Drawing.Point(15, 68)
        Me.GridControl_Allergens.MainView = Me.GridView_Allergens
        Me.GridControl_Allergens.Name = "GridControl_Allergens"
        Me.GridControl_Allergens.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit_ReadOnly})
        Me.GridControl_Allergens.Size = New System.Drawing.Size(563, 234)
        Me.GridControl_Allergens.TabIndex = 0
        Me.GridControl_Allergens.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_Allergens})
        '
        'GridView_Allergens
        '
        Me.GridView_Allergens.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GridView_Allergens.Appearance.GroupRow.Options.UseFont = True
        Me.GridView_Allergens.GridControl = Me.GridControl_Allergens
        Me.GridView_Allergens.Name = "GridView_Allergens"
        Me.GridView_Allergens.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView_Allergens.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView_Allergens.OptionsCustomization.AllowColumnMoving = False
        Me.GridView_Allergens.OptionsCustomization.AllowColumnResizing = False
        Me.GridView_Allergens.OptionsCustomization.AllowGroup = False
        Me.GridView_Allergens.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView_Allergens.OptionsMenu.EnableColumnMenu = False
        Me.GridView_Allergens.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView_Allergens.OptionsView.EnableAppearanceOddRow = True
        Me.GridView_Allergens.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView_Allergens.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemCheckEdit_ReadOnly
        '
        Me.RepositoryItemCheckEdit_ReadOnly.AutoHeight = False
        Me.RepositoryItemCheckEdit_ReadOnly.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit_ReadOnly.ImageIndexChecked = 0
        Me.RepositoryItemCheckEdit_ReadOnly.ImageIndexUnchecked = 1
        Me.RepositoryItemCheckEdit_ReadOnly.Name = "RepositoryItemCheckEdit_ReadOnly"
        Me.RepositoryItemCheckEdit_ReadOnly.PictureChecked = My.Resources.Resources.Tick_24x24
        Me.RepositoryItemCheckEdit_ReadOnly.PictureGrayed = My.Resources.Resources.Tick_Disabled_24x24
        Me.RepositoryItemCheckEdit_ReadOnly.PictureUnchecked = My.Resources.Resources.Tick_Disabled_24x24
        Me.RepositoryItemCheckEdit_ReadOnly.ValueGrayed = False
        '
        'LayoutControlGroup_Allergens
        '
        Me.LayoutControlGroup_Allergens.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Allergens.GroupBordersVisible = False
        Me.LayoutControlGroup_Allergens.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup4})
        Me.LayoutControlGroup_Allergens.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Allergens.Name = "Root"
        Me.LayoutControlGroup_Allergens.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup_Allergens.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControlGroup_Allergens.Text = "Allergens"
        Me.LayoutControlGroup_Allergens.TextVisible = False
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16, Me.LayoutControlItem15, Me.LayoutControlItem_Allergens})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(583, 331)
        Me.LayoutControlGroup4.Text = "Allergens"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.ComboBoxEdit_AllergenField
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 273)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(567, 24)
        Me.LayoutControlItem16.Text = "Allergen Field"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(64, 13)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.StandaloneBarDockControl_Allergens
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(567, 35)
        Me.LayoutControlItem15.Text = "Allergens"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem_Allergens
        '
        Me.LayoutControlItem_Allergens.Control = Me.GridControl_Allergens
        Me.LayoutControlItem_Allergens.Location = New System.Drawing.Point(0, 35)
        Me.LayoutControlItem_Allergens.Name = "LayoutControlItem_Allergens"
        Me.LayoutControlItem_Allergens.Size = New System.Drawing.Size(567, 238)
        Me.LayoutControlItem_Allergens.Text = "Allergens"
        Me.LayoutControlItem_Allergens.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Allergens.TextVisible = False
        '
        'XtraTabPage_Fonts
        '
        Me.XtraTabPage_Fonts.Controls.Add(Me.LayoutControl1)
        Me.XtraTabPage_Fonts.Name = "XtraTabPage_Fonts"
        Me.XtraTabPage_Fonts.Size = New System.Drawing.Size(593, 341)
        Me.XtraTabPage_Fonts.Text = "Fonts"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.GridControl_Fonts)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(642, 168, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup6
        Me.LayoutControl1.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'GridControl_Fonts
        '
        Me.GridControl_Fonts.Location = New System.Drawing.Point(15, 33)
        Me.GridControl_Fonts.MainView = Me.GridView_Fonts
        Me.GridControl_Fonts.MenuManager = Me.BarManager_Preferences
        Me.GridControl_Fonts.Name = "GridControl_Fonts"
        Me.GridControl_Fonts.Size = New System.Drawing.Size(563, 293)
        Me.GridControl_Fonts.TabIndex = 5
        Me.GridControl_Fonts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView_Fonts})
        '
        'GridView_Fonts
        '
        Me.GridView_Fonts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView_Fonts.GridControl = Me.GridControl_Fonts
        Me.GridView_Fonts.Name = "GridView_Fonts"
        Me.GridView_Fonts.OptionsCustomization.AllowFilter = False
        Me.GridView_Fonts.OptionsCustomization.AllowGroup = False
        Me.GridView_Fonts.OptionsMenu.EnableColumnMenu = False
        Me.GridView_Fonts.OptionsMenu.EnableFooterMenu = False
        Me.GridView_Fonts.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView_Fonts.OptionsView.ShowGroupPanel = False
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup6.GroupBordersVisible = False
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup7})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "Root"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(593, 341)
        Me.LayoutControlGroup6.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem19})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(583, 331)
        Me.LayoutControlGroup7.Text = "Fonts"
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.GridControl_Fonts
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(567, 297)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'SimpleButton_Save
        '
        Me.SimpleButton_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Save.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton_Save.Location = New System.Drawing.Point(435, 378)
        Me.SimpleButton_Save.Name = "SimpleButton_Save"
        Me.SimpleButton_Save.Size = New System.Drawing.Size(75, 22)
        Me.SimpleButton_Save.TabIndex = 8
        Me.SimpleButton_Save.Text = "OK"
        '
        'LayoutControl_Buttons
        '
        Me.LayoutControl_Buttons.AllowCustomization = False
        Me.LayoutControl_Buttons.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LayoutControl_Buttons.Controls.Add(Me.xtraTabControl_Prefs)
        Me.LayoutControl_Buttons.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl_Buttons.Name = "LayoutControl_Buttons"
        Me.LayoutControl_Buttons.Root = Me.LayoutControlGroup_Buttons
        Me.LayoutControl_Buttons.Size = New System.Drawing.Size(603, 373)
        Me.LayoutControl_Buttons.TabIndex = 15
        Me.LayoutControl_Buttons.Text = "Preferences"
        '
        'LayoutControlGroup_Buttons
        '
        Me.LayoutControlGroup_Buttons.CustomizationFormText = "Preferences"
        Me.LayoutControlGroup_Buttons.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup_Buttons.GroupBordersVisible = False
        Me.LayoutControlGroup_Buttons.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem_Prefs})
        Me.LayoutControlGroup_Buttons.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup_Buttons.Name = "Root"
        Me.LayoutControlGroup_Buttons.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup_Buttons.Size = New System.Drawing.Size(603, 373)
        Me.LayoutControlGroup_Buttons.Text = "Preferences"
        Me.LayoutControlGroup_Buttons.TextVisible = False
        '
        'LayoutControlItem_Prefs
        '
        Me.LayoutControlItem_Prefs.Control = Me.xtraTabControl_Prefs
        Me.LayoutControlItem_Prefs.CustomizationFormText = "Preferences"
        Me.LayoutControlItem_Prefs.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem_Prefs.Name = "LayoutControlItem_Prefs"
        Me.LayoutControlItem_Prefs.Size = New System.Drawing.Size(603, 373)
        Me.LayoutControlItem_Prefs.Text = "Preferences"
        Me.LayoutControlItem_Prefs.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem_Prefs.TextVisible = False
        '
        'SimpleButton_SetToDefault
        '
        Me.SimpleButton_SetToDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_SetToDefault.Location = New System.Drawing.Point(12, 378)
        Me.SimpleButton_SetToDefault.Name = "SimpleButton_SetToDefault"
        Me.SimpleButton_SetToDefault.Size = New System.Drawing.Size(126, 22)
        Me.SimpleButton_SetToDefault.TabIndex = 11
        Me.SimpleButton_SetToDefault.Text = "Restore Defaults"
        '
        'SimpleButton_Cancel
        '
        Me.SimpleButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton_Cancel.Location = New System.Drawing.Point(516, 378)
        Me.SimpleButton_Cancel.Name = "SimpleButton_Cancel"
        Me.SimpleButton_Cancel.Size = New System.Drawing.Size(75, 22)
        Me.SimpleButton_Cancel.TabIndex = 9
        Me.SimpleButton_Cancel.Text = "Cancel"
        '
        'OpenFileDialog_MXIDriver
        '
        Me.OpenFileDialog_MXIDriver.DefaultExt = "exe"
        Me.OpenFileDialog_MXIDriver.Filter = "MXIDriver|*.exe"
        Me.OpenFileDialog_MXIDriver.Title = "Select driver"
        '
        'DialogPreferences
        '
        Me.AcceptButton = Me.SimpleButton_Save
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton_Cancel
        Me.ClientSize = New System.Drawing.Size(603, 412)
        Me.Controls.Add(Me.LayoutControl_Buttons)
        Me.Controls.Add(Me.SimpleButton_Save)
        Me.Controls.Add(Me.SimpleButton_Cancel)
        Me.Controls.Add(Me.SimpleButton_SetToDefault)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogPreferences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        CType(Me.xtraTabControl_Prefs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtraTabControl_Prefs.ResumeLayout(False)
        Me.xtraTabPage_General.ResumeLayout(False)
        CType(Me.LayoutControl_General, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_General.ResumeLayout(False)
        CType(Me.CheckEdit_MultiScaleMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager_Preferences, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_MXBProTrial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit_SQLCommandTimeOut.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_IsPeer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_LoggingLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_LoadDefaults.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_AllowCustom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_Fade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_General, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_AllowCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_LoadDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Fading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_MXBProTrial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_International.ResumeLayout(False)
        CType(Me.LayoutControl_Int, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Int.ResumeLayout(False)
        CType(Me.ComboBoxEdit_Country.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit_SysSettings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_UILanguage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Int, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Lang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_LangUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Country, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_CurrentSuys, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Memo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_Totals.ResumeLayout(False)
        CType(Me.LayoutControl_Backup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Backup.ResumeLayout(False)
        CType(Me.ButtonEdit_BackupLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_AlwaysPromptForPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit_TotalsArchiveLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_LastArchiveDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit_AutoBackupLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_Communications.ResumeLayout(False)
        CType(Me.LayoutControl_Comms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Comms.ResumeLayout(False)
        CType(Me.ComboBoxEdit_SystemCashUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit_MXAPIReadTimeOutMultiplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_DriverDebug.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit_MaxParalellInstances.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_AutoDeleteCompletedJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_EnableTotals.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_ContOnError.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_DriverLogging.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_RetryAttempts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_Overwrite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit_DriverStartUpDelay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit_EndPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit_StartPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_SendOnlyAssignedDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Comms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Driver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Port, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_RetryAtt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_LoggingLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Debug, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_ContOnError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_DriverGen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Overwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_AutoDeleteCompleteJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_SendOnlyAssignedDept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_Email.ResumeLayout(False)
        CType(Me.LayoutControl_Email, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Email.ResumeLayout(False)
        CType(Me.TextEdit_SMTPPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit_EmailType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_SMTPEmailAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_SSL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit_Authenticate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_SMTPClient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_Password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit_UserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_EmailConfig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_EmailType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_EmailAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_SMTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_SMTPPOrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_SMTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Username, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Pass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Authentication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_SSL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Test, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_Allergens.ResumeLayout(False)
        CType(Me.LayoutControl_Allergens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Allergens.ResumeLayout(False)
        CType(Me.ComboBoxEdit_AllergenField.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl_Allergens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_Allergens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit_ReadOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup_Allergens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Allergens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_Fonts.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.GridControl_Fonts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_Fonts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl_Buttons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl_Buttons.ResumeLayout(False)
        CType(Me.LayoutControlGroup_Buttons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem_Prefs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
