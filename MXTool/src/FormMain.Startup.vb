Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.ServiceModel
Imports System.Threading
Imports DevExpress.Utils.Layout
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraTreeList.Nodes
Imports MXBusiness
Imports MXBusiness.Utilities
Imports GalleNix
Imports MXInterface
Imports MXScale.MX_Interface
Imports DevExpress.XtraReports.UI
Imports Database
Imports JobManager
Imports Database.LoggedInUserRights
Imports System.Timers
Imports DevExpress.XtraBars.Docking
Imports log4net
Imports Localisation

Partial Public Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Fields - Private"

	Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(FormMain))

	''' <summary>
	''' Shared, so every FormMain instance uses the same lock object.
	''' </summary>
	Private Shared ReadOnly m_AutoSaveLock As New Object
	Private Shared m_TimerSynchPoint As Integer = 0

#End Region

#Region "Properties - Public"


#End Region

#Region "Methods - Public"

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' Designer components are released only on an explicit Dispose, not on finalisation.
		If (disposing AndAlso components IsNot Nothing) Then
			components.Dispose()
		End If

		If disposing Then

			'Make sure that the Remote Thumb is dispose properly
			If m_ClickedThumb IsNot Nothing Then
				' Each item is cleared after disposal, so a second Dispose call skips it.
				m_ClickedThumb.Dispose()
				m_ClickedThumb = Nothing
			End If

			If m_AutoSaveTimer IsNot Nothing Then
				m_AutoSaveTimer.Dispose()
				m_AutoSaveTimer = Nothing
			End If

		End If

		MyBase.Dispose(disposing)
	End Sub

	Public Sub New()
		m_HelpFileLocation = ApplicationLocation & "\Help\"

		' This call is required by the Windows Form Designer.
		InitializeComponent()

		LoadImages()

		DockPanel_Main.Dock = DockStyle.Fill

		m_Logger.Debug("Starting Thread InitialiseRemoteControl")
		' This runs on a pool thread so the constructor does not wait for remote control setup.
		' True is passed as the callback state.
		ThreadPool.QueueUserWorkItem(AddressOf InitialiseRemoteControl, True)

		InitializeIPCServer()
		SetupUpgradeOnMenu()
		GetScreenTexts()
	End Sub


	''' <summary>
	''' Handles the Activated event of the FormMain control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
	Private Sub FormMain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
		m_IsActive = True
	End Sub

	''' <summary>
	''' Handles the Deactivate event of the FormMain control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
	Private Sub FormMain_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
		m_IsActive = False
	End Sub

	''' <summary>
	''' Handles the KeyUp event of the FormMain control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="KeyEventArgs" /> instance containing the event data.</param>
	Private Sub FormMain_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

		If e.KeyCode = Keys.F1 Then
			SendKeys.Send("F1")
		End If

	End Sub

	''' <summary>
	''' Handles the Load event of the FormMain control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
	Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles Me.Load
		Cursor = Cursors.WaitCursor

		' Initialise even though its not docked to enable 
		' Hot Keys to disable menus for Read Only forms 
		BarManager_Main.ForceLinkCreate()
		BarManager_Second.ForceLinkCreate()

		' Add Scheduled Tasks to Menu
		SetupScheduledTasksOnMenu()

		' Setup the required menus to the users logged in
		ApplyUserRights()

		' Apply some application settings
		ApplySettings()

		' Determine the current Project
		Dim lIsCancelled As Boolean
		Try
			m_Logger.Debug("Getting Projects")
			ScaleProjects.GetProjects()
			' FirstOrDefault gives Nothing when there are no projects, which sends startup into
			' the first-run wizard below.
			CurrentProject = ScaleProjects.ProjectList.FirstOrDefault
		Catch ex As IncompatibleProjectException
			' {1}{1} puts a blank line between the exception message and the exit notice.
			ABMessageBox.ShowNoTranslate(String.Format("{0}{1}{1}{2}", ex.Message, vbNewLine, Translate.GetScreenText("The application will now exit.")), Translate.GetScreenText("Incompatible"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Close()
			' Leaving here skips the editor dock setup and everything after it once the form is
			' closing.
			Exit Sub
		End Try

		' Assign the DockPanel to the EditorManager
		EditorManager.SetParentDock(DockPanel_Main)

		' Initialisation and Setup of data
		lIsCancelled = False
		If IsNothing(CurrentProject) Then

			'Old style calls was causing an error. The pattern '\using DialogFirstRunWizard\FrmScaleSetup\FormMain\DialogFirstRunWizard\' would
			'Mostly occurr couple of time per intialisation (if setup is run multiple times) Replaced the calls with the SetDialogVisibility instead
			'of .Hide() and .Show()
			GalleNix.Common.SetDialogVisibility(Form_Splash, False)
			' Using disposes the wizard as soon as it closes.
			Using lDialog As New DialogFirstRunWizard
				lDialog.ShowDialog(Me)
			End Using

			' Startup only stops when the wizard left no project and the user lacks the
			' CreateProject right.
			If IsNothing(CurrentProject) And Not LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.NewProject) Then
				ABMessageBox.Show("Initialisation of data was cancelled, the application will now exit", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
				lIsCancelled = True
				' Close does not end this handler, so lIsCancelled is what keeps the serial sync,
				' project opening and timer setup below from running once the form is closing.
				Close()
			End If

			If lIsCancelled = False Then
				' The splash is shown again only when startup continues.
				GalleNix.Common.SetDialogVisibility(Form_Splash, True)
			End If

		End If

		If Not lIsCancelled Then
			' Get serial numbers from all the scales
			Try
				' A failed serial number sync is logged and shown, but startup still continues.
				SQLCEDatabaseFunctions.SynchroniseSerialNumbers()
			Catch ex As Exception
				m_Logger.Error(ex)
				Dialog_Exception.ShowDialog(ex, False, False)
			End Try

			' The splash is hidden before the project opens so it is not left over the main
			' window.
			GalleNix.Common.SetDialogVisibility(Form_Splash, False)
			OpenCurrentProject()

			UpdateLicenseCount()

			' Set up timer to reset the auto save
			m_AutoSaveTimer = New Timers.Timer(INT_AUTOSAVE_PERIOD)
			' The handler is attached before the timer starts, so no elapse can go unhandled.
			AddHandler m_AutoSaveTimer.Elapsed, AddressOf OnTimedEvent_AutoSave
			RestartAutoSaveTimer()

			If Not MXSettings.Gen_Fade Then
				Opacity = 255
			End If

			' The window size is set last, only after a successful startup.
			Size = New Size(890, 700)
		End If
	End Sub

#End Region

End Class
