<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DialogPreferences
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents XtraTabPage_International As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ComboBoxEdit_UILanguage As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SimpleButton_Save As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabPage_Communications As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ComboBoxEdit_DriverLogging As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CheckEdit_ContOnError As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TextEdit_RetryAttempts As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OpenFileDialog_MXIDriver As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CheckEdit_Fade As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit_Overwrite As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents MemoEdit_SysSettings As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SimpleButton_SetToDefault As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents XtraTabPage_Email As DevExpress.XtraTab.XtraTabPage
	Friend WithEvents ComboBoxEdit_EmailType As DevExpress.XtraEditors.ComboBoxEdit
	Friend WithEvents TextEdit_SMTPEmailAddress As DevExpress.XtraEditors.TextEdit
	Friend WithEvents TextEdit_SMTPClient As DevExpress.XtraEditors.TextEdit
	Friend WithEvents CheckEdit_Authenticate As DevExpress.XtraEditors.CheckEdit
	Friend WithEvents TextEdit_Password As DevExpress.XtraEditors.TextEdit
	Friend WithEvents TextEdit_UserName As DevExpress.XtraEditors.TextEdit
	Friend WithEvents CheckEdit_SSL As DevExpress.XtraEditors.CheckEdit
	Friend WithEvents CheckEdit_AllowCustom As DevExpress.XtraEditors.CheckEdit
	Friend WithEvents LayoutControl_General As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents LayoutControlGroup_General As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlItem_AllowCustom As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem_Fading As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControl_Int As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents LayoutControlGroup_Int As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlGroup_Lang As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlItem_LangUI As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlGroup_CurrentSuys As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlItem_Memo As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControl_Comms As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents LayoutControlGroup_Comms As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlGroup_Driver As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlItem_LoggingLevel As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem_RetryAtt As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem_Port As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem_ContOnError As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlGroup_DriverGen As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlItem_Overwrite As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControl_Email As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents LayoutControlGroup_Email As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlItem_EmailType As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem_EmailAddress As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem_SMTP As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlGroup_EmailConfig As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlGroup_SMTP As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlItem_Username As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem_Pass As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem_Authentication As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem_SSL As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents TextEdit_SMTPPort As DevExpress.XtraEditors.TextEdit
	Friend WithEvents LayoutControlItem_SMTPPOrt As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControl_Buttons As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Buttons As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Prefs As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CheckEdit_LoadDefaults As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem_LoadDefaults As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents XtraTabPage_Totals As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LayoutControl_Backup As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ButtonEdit_TotalsArchiveLocation As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FolderBrowserDialog_Location As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CheckEdit_AlwaysPromptForPath As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TextEdit_LastArchiveDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ButtonEdit_BackupLocation As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckEdit_EnableTotals As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleButton_TestEmail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem_Test As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ComboBoxEdit_LoggingLevel As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckEdit_AutoDeleteCompletedJobs As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem_AutoDeleteCompleteJobs As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SpinEdit_DriverStartUpDelay As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit_EndPort As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit_StartPort As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SpinEdit_MaxParalellInstances As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ComboBoxEdit_DriverDebug As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem_Debug As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SpinEdit_MXAPIReadTimeOutMultiplier As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ComboBoxEdit_SystemCashUp As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckEdit_IsPeer As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ComboBoxEdit_Country As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem_Country As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SpinEdit_SQLCommandTimeOut As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents XtraTabPage_Allergens As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControl_Allergens As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView_Allergens As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControl_Allergens As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup_Allergens As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_Allergens As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RepositoryItemCheckEdit_ReadOnly As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents StandaloneBarDockControl_Allergens As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BarManager_Preferences As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem_DeleteAllergen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
	Friend WithEvents CheckEdit_MXBProTrial As DevExpress.XtraEditors.CheckEdit
	Friend WithEvents LayoutControlItem_MXBProTrial As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents ComboBoxEdit_AllergenField As DevExpress.XtraEditors.ComboBoxEdit
	Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
	Friend WithEvents ButtonEdit_AutoBackupLocation As DevExpress.XtraEditors.ButtonEdit
	Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents CheckEdit_SendOnlyAssignedDept As DevExpress.XtraEditors.CheckEdit
	Friend WithEvents LayoutControlItem_SendOnlyAssignedDept As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckEdit_MultiScaleMode As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents XtraTabPage_Fonts As DevExpress.XtraTab.XtraTabPage
	Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents GridControl_Fonts As DevExpress.XtraGrid.GridControl
	Friend WithEvents GridView_Fonts As DevExpress.XtraGrid.Views.Grid.GridView
	Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
End Class
