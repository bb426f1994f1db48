' Event handling for a wizard that upgrades scale firmware. In ad hoc mode the scales are found by
' scanning; otherwise they come from the current project's network scales. The user drags scales
' into a selection grid backed by m_UpgradeDataSource, then picks a firmware file. Reaching the
' progress page builds an upgrader with one worker per selected scale, and each worker's progress
' and completion events are mapped back to its row by matching the network scale reference. The
' list is created on Load, before the Shown handler runs, and m_upgrader exists only once the
' progress page has been entered, so handlers that read it check it for Nothing first.
Imports System.IO
Imports System.ComponentModel
Imports DevExpress.XtraWizard
Imports JobManager
Imports GalleNix
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Controls
Imports DevExpress.Utils.Win

Partial Public Class DialogUpgradeWizard
    Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' One logger shared by all instances of the form.
	''' </summary>
	Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(DialogUpgradeWizard))

	''' <summary>
	''' GetScreenTexts runs after InitializeComponent so the controls it touches already exist. The
	''' ad hoc flag later decides scanning versus project scales, whether the backup checkbox is
	''' editable, which upgrader factory is used, and whether a backup file name is asked for.
	''' </summary>
	Public Sub New(ByVal AdhocMode As Boolean)
		' This call is required by the designer.
		InitializeComponent()
		' Add any initialization after the InitializeComponent() call.
		GetScreenTexts()

		' store the passed settings in local variables
		m_adhocMode = AdhocMode
	End Sub

	Private Sub DialogUpgradeWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		' The handlers below iterate this list without a Nothing check, so it has to exist before
		' the form is shown.
		m_UpgradeDataSource = New List(Of UpgradeDataSource)
	End Sub

	Private Sub DialogUpgradeWizard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		'populate list
		If TreeView_DetectedScales.Nodes.Count = 0 Then
			Me.Cursor = Cursors.WaitCursor

			'initialise RUA comms
			Try
				m_Logger.Debug("Initialise the RUA")
				' RUA comms must initialise before any scan. If it fails, the form closes and
				' returns before anything is listed.
				RUA_Interface.RUAInterface.Init(Database.MXSettings.Comms_XTTimeOut, Database.MXSettings.Comms_XMTimeOut, Driver_Adapter.Driver.RunDirFileDirectory & "\tftp")
			Catch ex As Exception
				m_Logger.Error(ex)
				Dialog_Exception.ShowDialog(ex, False, False)
				Me.Cursor = Cursors.Default
				Close()
				Return
			End Try

			If m_adhocMode Then
				ScanScales()
			Else
				'populate just the projects scales if no project is loaded then use the first in the list??
				If CurrentProject Is Nothing Then
					' With no project loaded, the first project in the list is used.
					' FirstOrDefault gives Nothing when there are no projects, which leads to the
					' close-and-throw branch below.
					CurrentProject = Globals.ScaleProjects.ProjectList.FirstOrDefault
				End If
				If CurrentProject IsNot Nothing Then
					CurrentProject.Open()
				Else
					' The form is closed first, then the exception propagates out of the Shown
					' handler to its caller.
					Close()
					Throw New ApplicationException(Localisation.Translate.GetScreenText("Cannot upgrade network without a project."))
				End If

				'get the network scales
				Dim arrNetworkScales As List(Of Database.NetworkScale) = Database.SQLCEDatabaseFunctions.GetNetworkScales(False, False, False, False)

				Dim ScaleDetector As New Database_Editor.ScaleDetector

				TreeView_DetectedScales.Nodes.Clear()
				For Each NetworkScale As Database.NetworkScale In arrNetworkScales
					' Each network scale is scanned separately, with its own address passed as
					' both of the first two address arguments. The detector is reused across
					' scans, and its results are read after each scan and added under that network
					' scale.
					ScaleDetector.Scan(Database_Editor.DialogDetectScales.DetectionTypeEnum.Scale, NetworkScale.ScaleAddress, NetworkScale.ScaleAddress, True, False, True)
					For Each scale As Asset_Scanner.Asset In ScaleDetector.getScannedScales
						DialogFirstRunWizard.AddScannedScaleToTreeview(TreeView_DetectedScales, scale, NetworkScale)
					Next
				Next

				' In project mode a backup is forced and locked on. The backup file name is
				' requested when leaving the confirm page.
				CheckEdit_Backup.Checked = True
				CheckEdit_Backup.Enabled = False
			End If
			Me.Cursor = Cursors.Default
		End If
	End Sub

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' DetachCurrentThread sits inside Try so that MyBase.Dispose runs in Finally even if the
		' detach throws.
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
			RUA_Interface.RUAInterface.DetachCurrentThread()
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	Private ReadOnly Property isProjectsNeedSaving As Boolean
		Get
			' Stays False until StartProcedure has created an upgrader.
			If m_upgrader Is Nothing Then Return False
			Return m_upgrader.isProjectsNeedSaving
		End Get
	End Property

	''' <summary>
	''' Uses reference equality, so a different Asset object with identical data does not count as
	''' selected.
	''' </summary>
	Private Function isScaleSelected(ByVal scale As Asset_Scanner.Asset) As Boolean
		For Each UpgradeSource As UpgradeDataSource In m_UpgradeDataSource
			If UpgradeSource.scannedScale Is scale Then
				Return True
			End If
		Next
		Return False
	End Function

	Private Sub DialogUpgradeWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Exceptions are only logged, so a failure here never stops the form from closing.
		Try
			If Not isProjectsNeedSaving Then Return
			ABMessageBox.Show("There where errors during the upgrade, some scales have been upgraded but the data has not been restored. Please select a location to save the projects.", "Save projects", MessageBoxButtons.OK, MessageBoxIcon.Information)
			AskSaveProjects()
		Catch ex As Exception
			m_Logger.Error(ex)
		End Try
	End Sub

	''' <summary>
	''' Keeps offering the folder dialog until a save is attempted or the user answers No. For
	''' example, if the dialog is cancelled and the user answers Yes to the confirmation, the dialog
	''' opens again.
	''' </summary>
	Private Sub AskSaveProjects()
		If Not isProjectsNeedSaving Then
			Exit Sub
		End If

		Do
			If FolderBrowserDialog_SaveProjects.ShowDialog = DialogResult.OK Then
				Dim dir As String = FolderBrowserDialog_SaveProjects.SelectedPath
				Dim bEnabled As Boolean = SimpleButton_Save.Enabled
				Try
					Cursor = Cursors.WaitCursor
					SimpleButton_Save.Enabled = False
					' DoEvents lets the disabled button and wait cursor repaint before the save
					' blocks the UI thread.
					Application.DoEvents()

					Cursor = Cursors.WaitCursor
					If m_upgrader IsNot Nothing Then
						m_upgrader.SaveBackupProjectsFailedUpgrades(dir)
					End If

					' Exit Sub inside Try still runs Finally, which resets the cursor. After a
					' successful save the Save button stays disabled; it is restored only in the
					' Catch.
					Exit Sub
				Catch ex As Exception
					Cursor = Cursors.Default
					SimpleButton_Save.Enabled = bEnabled
					m_Logger.Error(ex)
					Dialog_Exception.ShowDialog(ex, False, False)
					Exit Sub
				Finally
					Cursor = Cursors.Default
				End Try
			End If
		Loop While ABMessageBox.Show("Do you want to save the projects? If you choose NO then any backed up data will be lost permanently!", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) <> DialogResult.No
	End Sub

	Private Sub WizardControlUpgrade_SelectedPageChanging(ByVal sender As Object, ByVal e As WizardPageChangingEventArgs) Handles WizardControlUpgrade.SelectedPageChanging
		' Only forward moves are validated; going back is never cancelled.
		If e.Direction <> Direction.Forward Then
			Exit Sub
		End If

		If e.PrevPage Is WizardPage1_SelectFirmware Then
			' In ad hoc mode, skipping the backup asks for confirmation. Button2 (No) is the
			' default, and answering No keeps the wizard on the firmware page.
			If m_adhocMode = True AndAlso CheckEdit_Backup.Checked = False Then
				Dim result As DialogResult = ABMessageBox.Show("Are you sure you want to upgrade the selected scale(s) without backing them up?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
				If result = DialogResult.No Then
					e.Cancel = True
					Exit Sub
				End If
			End If

			' Rebuilds the confirm page's firmware list from the items checked on the firmware
			' page.
			CheckedListBoxControl_Firmware2.Items.Clear()
			For Each itm As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Firmware.CheckedItems
				CheckedListBoxControl_Firmware2.Items.Add(itm.Value, itm.Description, CheckState.Checked, False)
			Next

		ElseIf e.PrevPage Is WizardPage2_Confirm AndAlso Not (m_adhocMode) Then
			' In project mode a backup file name is required. An empty result cancels the move, so
			' the upgrade never starts without one.
			m_backupFileName = FormMain.GetBackupFileName(CurrentProject, False, False, False)
			If m_backupFileName = "" Then
				e.Cancel = True
				Exit Sub
			End If

		End If

	End Sub

	Private Sub WizardControlUpgrade_SelectedPageChanged(ByVal sender As Object, ByVal e As WizardPageChangedEventArgs) Handles WizardControlUpgrade.SelectedPageChanged
		If e.Page Is WizardPage3_UpgradeProgress Then
			' Cancel and Next stay disabled while the upgrade runs. UpgradeComplete re-enables
			' Next, and so does StartProcedure if starting the upgrade fails.
			WizardPage3_UpgradeProgress.AllowCancel = False
			WizardPage3_UpgradeProgress.AllowNext = False
			Me.Cursor = Cursors.WaitCursor

			'initialise datasources
			GridControl_Progress.DataSource = m_UpgradeDataSource
			' The grid is bound to the same list that the progress handlers update, so refreshing
			' it shows their changes.
			GridControl_Progress.RefreshDataSource()
			GridView_Progress.BestFitColumns()

			StartProcedure(m_FirmwareFileName)

		ElseIf e.Page Is CompletionWizardPage_Upgrade Then
			' Save is offered only when the upgrader reports projects that still need saving.
			SimpleButton_Save.Enabled = isProjectsNeedSaving
			'show the upgraded scales
			GridControl_Status.DataSource = m_UpgradeDataSource

		End If
	End Sub

	Private Sub TreeView_DetectedScales_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TreeView_DetectedScales.ItemDrag
		' Compares exact runtime types, so a subclass of TreeNode does not match the first branch
		' and is checked by the second. Item types other than these three start no drag.
		If e.Item.[GetType]() Is GetType(TreeNode) Then
			DoDragDrop(e.Item, DragDropEffects.Copy)
		ElseIf e.Item.[GetType]() Is GetType(Database_Editor.NetworkTreeNode) OrElse e.Item.[GetType]() Is GetType(ScannedAsset) Then
			DoDragDrop(e.Item, DragDropEffects.Copy)
		End If
	End Sub

	Private Sub GridControl_SelectedScales_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridControl_SelectedScales.DragEnter
		' Only the three node types dragged from the tree are accepted, each as a copy.
		If e.Data.GetDataPresent(GetType(Database_Editor.NetworkTreeNode)) OrElse e.Data.GetDataPresent(GetType(ScannedAsset)) Then
			e.Effect = DragDropEffects.Copy
		ElseIf e.Data.GetDataPresent(GetType(TreeNode)) Then
			e.Effect = DragDropEffects.Copy
		Else
			e.Effect = DragDropEffects.None
		End If
	End Sub

	Private Sub GridControl_SelectedScales_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridControl_SelectedScales.DragDrop
		' Dropping a plain TreeNode adds only its direct ScannedAsset children. NetworkTreeNode
		' children are skipped, and deeper levels are not visited.
		If e.Data.GetDataPresent(GetType(TreeNode)) Then
			Dim NewNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
			'add the children
			For Each NodeChild As TreeNode In NewNode.Nodes
				If TypeOf NodeChild Is Database_Editor.NetworkTreeNode Then 'now that's just plain nasty!!!
					'ignore, this is a scale address
				ElseIf TypeOf NodeChild Is ScannedAsset Then
					'add the asset
					AddAsset(CType(NodeChild, ScannedAsset))
				End If
			Next

		ElseIf e.Data.GetDataPresent(GetType(Database_Editor.NetworkTreeNode)) Then
			Dim CurrentScale As Database_Editor.NetworkTreeNode = CType(e.Data.GetData(GetType(Database_Editor.NetworkTreeNode)), Database_Editor.NetworkTreeNode)

		ElseIf e.Data.GetDataPresent(GetType(ScannedAsset)) Then
			Dim CurrentScale As ScannedAsset = CType(e.Data.GetData(GetType(ScannedAsset)), ScannedAsset)
			AddAsset(CurrentScale)
		End If
	End Sub

	Private Sub GridControl_SelectedScales_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl_SelectedScales.KeyUp
		' BeginSort and EndSort wrap the deletion so the view re-sorts once. EndSort runs in
		' Finally even when the delete throws.
		If GridView_SelectedScales.SelectedRowsCount > 0 And e.KeyCode = Keys.Delete Then
			GridView_SelectedScales.BeginSort()
			Try
				GridView_SelectedScales.DeleteSelectedRows()
			Catch ex As Exception
				m_Logger.Error(ex)
				Dialog_Exception.ShowDialog(ex, False, False)
			Finally
				GridView_SelectedScales.EndSort()
			End Try
		End If
	End Sub

	Private Sub GridView_SelectedScales_RowCountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView_SelectedScales.RowCountChanged
		' Next on the welcome page follows the backing list's count rather than the view's row
		' count.
		If m_UpgradeDataSource.Count > 0 Then
			WelcomeWizardPage_Upgrade.AllowNext = True
		Else
			WelcomeWizardPage_Upgrade.AllowNext = False
		End If
	End Sub

	Private Sub ButtonEdit_Firmware_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit_Firmware.ButtonClick
		SelectFirmwareLocation()
	End Sub

	Private Sub ButtonEdit_Firmware_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit_Firmware.DoubleClick
		SelectFirmwareLocation()
	End Sub

	Private Sub ButtonEdit_Firmware_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit_Firmware.EditValueChanged
		' Any change to the path resets the list and disables Next. Both are restored only when
		' the text and m_FirmwareFileName are non-empty.
		CheckedListBoxControl_Firmware.Items.Clear()
		WizardPage1_SelectFirmware.AllowNext = False

		If ButtonEdit_Firmware.Text <> "" And m_FirmwareFileName IsNot Nothing AndAlso m_FirmwareFileName.Length > 0 Then

			'get file name
			Dim Filename As String = Path.GetFileNameWithoutExtension(m_FirmwareFileName)
			CheckedListBoxControl_Firmware.Items.Add(m_FirmwareFileName, Filename, CheckState.Checked, True)

			'set target version
			Dim FilenameNumbersArray = From c In Filename Where Char.IsDigit(c)
			Dim FilenameNumbersString = New String(FilenameNumbersArray.ToArray)

			If FilenameNumbersString.Length > 0 Then
				m_TargetVersion = FilenameNumbersString.Substring(0, 1)
				If FilenameNumbersString.Length > 1 Then
					m_TargetVersion &= "." & FilenameNumbersString.Substring(1, 1)
				End If
				If FilenameNumbersString.Length > 2 Then
					m_TargetVersion &= "." & FilenameNumbersString.Substring(2, 1)
				End If
				If FilenameNumbersString.Length > 3 Then
					m_TargetVersion &= "." & FilenameNumbersString.Substring(3)
				End If
			Else
				m_TargetVersion = "Unknown"
			End If
			WizardPage1_SelectFirmware.AllowNext = True
		End If

	End Sub

	Private Sub CheckedListBoxControl_Firmware_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles CheckedListBoxControl_Firmware.ItemCheck
		' Next stays enabled while at least one firmware item is checked.
		If CheckedListBoxControl_Firmware.CheckedItems.Count > 0 Then
			WizardPage1_SelectFirmware.AllowNext = True
		Else
			WizardPage1_SelectFirmware.AllowNext = False
		End If
	End Sub

	Private Sub CheckEdit_Backup_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit_Backup.EditValueChanged
		' Mirrors the backup choice onto the confirm page's checkbox.
		CheckEdit_Backup2.EditValue = CheckEdit_Backup.EditValue
	End Sub

	Private Sub RepositoryItemButtonEdit_Detail_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit_Detail.ButtonClick
		' Only the glyph button opens the job manager, which shows the job IDs of the focused
		' row's worker. Any error is logged and shown.
		If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then
			Try
				Dim scaleData As UpgradeDataSource = CType(GridView_Status.GetFocusedRow, UpgradeDataSource)
				Dim jobIds As ICollection(Of Long)
				Dim scaleWorker As ScaleUpgrader.ScaleWorker = getWorker(scaleData.networkScale)
				jobIds = scaleWorker.GetJobIds
				Using jobDialog As New JobManager.User_Interface.DialogJobManager(jobIds)
					jobDialog.ShowDialog(Me)
				End Using
			Catch ex As Exception
				m_Logger.Error(ex)
				Dialog_Exception.ShowDialog(Me, ex, False)
			End Try
		End If
	End Sub

	Private Sub StartProcedure(ByVal firmwareFileName As String)
		'analyze the scales
		Dim scales As New List(Of Database.NetworkScale)
		' The upgrader receives the scales in list order. The ad hoc upgrader takes the backup
		' checkbox, while the network upgrader takes the backup file chosen earlier.
		For Each scaleData As UpgradeDataSource In m_UpgradeDataSource
			scales.Add(scaleData.networkScale)
		Next

		'create a Upgrade Process manager
		If m_adhocMode Then
			m_upgrader = ScaleUpgrader.createAdHocUpgrader(scales, New FileInfo(firmwareFileName), CheckEdit_Backup.Checked)
		Else
			m_upgrader = ScaleUpgrader.createNetworkUpgrader(scales, New FileInfo(firmwareFileName), m_backupFileName)
		End If
		' Every handler is attached before RunAsync, so no early event is missed.
		AddHandler m_upgrader.Complete, New ScaleUpgrader.CompleteEventHandler(AddressOf UpgradeComplete)

		'subscribe to events
		For Each scaleWorker As ScaleUpgrader.ScaleWorker In m_upgrader.GetWorkers
			AddHandler scaleWorker.worker.ProgressChanged, AddressOf UpgradeProgress
			AddHandler scaleWorker.worker.Completed, AddressOf UpgradeScaleComplete
		Next

		'start
		Try
			m_upgrader.RunAsync(Me)
		Catch ex As Exception
			m_Logger.Error("Exceptions encountered while starting upgrade", ex)
			Me.Cursor = Cursors.Default
			' If the start fails, Cancel and Next are re-enabled so the user is not stuck on the
			' progress page.
			WizardPage3_UpgradeProgress.AllowCancel = True
			WizardPage3_UpgradeProgress.AllowNext = True
			Dialog_Exception.ShowDialog(ex, False, False)
		End Try

	End Sub

	Private Sub UpgradeComplete(ByVal result As RunWorkerCompletedEventArgs)
		' RemoveHandler with a new delegate still detaches, because delegates with the same target
		' and method compare equal.
		RemoveHandler m_upgrader.Complete, New ScaleUpgrader.CompleteEventHandler(AddressOf UpgradeComplete)
		'unsubscribe events
		For Each scaleWorker As ScaleUpgrader.ScaleWorker In m_upgrader.GetWorkers
			RemoveHandler scaleWorker.worker.ProgressChanged, AddressOf UpgradeProgress
			RemoveHandler scaleWorker.worker.Completed, AddressOf UpgradeScaleComplete
		Next

		Me.Cursor = Cursors.Default
		WizardPage3_UpgradeProgress.AllowCancel = False
		WizardPage3_UpgradeProgress.AllowNext = True
		' SetNextPage moves to the completion page, whose SelectedPageChanged handler binds the
		' status grid and sets the Save button.
		WizardControlUpgrade.SetNextPage()

		' An overall error is shown only after navigation, so the completion page is already
		' displayed behind the error dialog.
		If m_upgrader.OverallError IsNot Nothing Then
			m_Logger.Error("exceptions encountered while upgrading", m_upgrader.OverallError)
			Dialog_Exception.ShowDialog(m_upgrader.OverallError, False, False)
		End If
	End Sub

	Private Function getUpgradeDataSource(ByVal eventSender As Object) As UpgradeDataSource
		' Maps the event sender to its worker, then to the row holding that worker's scale by
		' reference. It throws if no row matches.
		Dim scaleWorker As ScaleUpgrader.ScaleWorker = m_upgrader.getScaleWorker(eventSender)

		For Each scaleData As UpgradeDataSource In m_UpgradeDataSource
			If scaleWorker.scale Is scaleData.networkScale Then
				Return scaleData
			End If
		Next

		Throw New NullReferenceException("Could not find UpgradeDataSource for requested Worker")
	End Function

	Private Function getWorker(ByVal scale As Database.NetworkScale) As ScaleUpgrader.ScaleWorker
		' Returns Nothing before any upgrade has started, and throws when the upgrader has no
		' worker for the scale.
		If m_upgrader Is Nothing Then
			Return Nothing
		End If
		For Each w As ScaleUpgrader.ScaleWorker In m_upgrader.GetWorkers
			If w.scale Is scale Then
				Return w
			End If
		Next
		Throw New NullReferenceException("Could not find ScaleWorker for requested NetworkScale")
	End Function

	Private Sub UpgradeScaleComplete(ByVal eventSender As Object, ByVal e As RunWorkerCompletedEventArgs)
		' Detaching here stops late progress events from reaching a row already marked finished.
		Dim scaleWorker As ScaleUpgrader.ScaleWorker = m_upgrader.getScaleWorker(eventSender)
		'unsubscribe worker events
		RemoveHandler scaleWorker.worker.ProgressChanged, AddressOf UpgradeProgress
		RemoveHandler scaleWorker.worker.Completed, AddressOf UpgradeScaleComplete

		'mark progress as complete
		Dim scaleData As UpgradeDataSource = getUpgradeDataSource(eventSender)
		' Status precedence: an error gives Failed, cancellation gives Cancelled, a worker that
		' reports success gives Complete, and anything else gives Failed.
		If e.Error IsNot Nothing Then
			scaleData.eStatus = UpgradeDataSource.UpgradeStatusEnum.Failed
		ElseIf e.Cancelled Then
			scaleData.eStatus = UpgradeDataSource.UpgradeStatusEnum.Cancelled
		ElseIf scaleWorker.isCompletedSucessfully Then
			scaleData.eStatus = UpgradeDataSource.UpgradeStatusEnum.Complete
		Else
			scaleData.eStatus = UpgradeDataSource.UpgradeStatusEnum.Failed
		End If
		scaleData.ProgressText = scaleData.eStatus.ToString
		If scaleWorker.getDetectedScale IsNot Nothing Then
			scaleData.NewVersion = scaleWorker.getDetectedScale.Version
		End If
		GridControl_Progress.RefreshDataSource()
		GridControl_Status.RefreshDataSource()

		If scaleWorker.isCompletedSucessfully Then
			' This message appears once per successfully upgraded scale, so three successful
			' scales show it three times.
			ABMessageBox.Show("The upgrade process has completed.  You must now reconfigure the network settings and resend the scale configurations.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub

	Private Sub UpgradeProgress(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)
		'map this back to the displayed data.
		Dim scaleData As UpgradeDataSource = getUpgradeDataSource(sender)

		'change progress status strings for UI visual feedback
		If scaleData.eStatus = UpgradeDataSource.UpgradeStatusEnum.InProgress1 Then
			scaleData.eStatus = UpgradeDataSource.UpgradeStatusEnum.InProgress2
		ElseIf scaleData.eStatus = UpgradeDataSource.UpgradeStatusEnum.InProgress2 Then
			scaleData.eStatus = UpgradeDataSource.UpgradeStatusEnum.InProgress1
		End If

		'convert to display text
		scaleData.Progress = e.ProgressPercentage
		' The previous text is kept when a report carries no user state.
		If e.UserState IsNot Nothing Then
			scaleData.ProgressText = e.UserState.ToString
		End If
		GridControl_Progress.RefreshDataSource()

	End Sub

End Class
