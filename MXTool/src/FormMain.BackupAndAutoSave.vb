' Handles saving, backing up and exporting the open project, plus a timer-driven autosave of its
' first database design. GetBackupFileName picks the target path. It either reuses the last opened
' file after copying it to a ".bak" beside it, or asks the user through a save dialog.
' BackupProject then works from a state object: it closes the project, exports it to that path,
' optionally reopens it and reports the result. The autosave path takes m_AutoSaveLock, pauses the
' shared m_AutoSaveTimer, saves only when the database reports changes and no modal dialog is
' open, then restarts the timer.
Imports Database
Imports System.Timers
Imports log4net
Imports System.IO
Imports Database.Extensions
Imports System.Threading
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports GalleNix
Imports GalleNix.ILogExtensions
Imports Database.SQLCEDatabaseFunctions
Imports Common = GalleNix.Common
Imports MXBusiness
Imports System.Linq.Expressions
Imports DevExpress.XtraPrinting

#Disable Warning IDE1006 ' Naming Styles
Partial Public Class FormMain
#Enable Warning IDE1006 ' Naming Styles

    Inherits XtraForm

    ''' <summary>
    ''' An empty string signals that the user cancelled the dialog. When saving to an existing file
    ''' that is still on disk, no dialog is shown at all.
    ''' </summary>
    Friend Shared Function GetBackupFileName(ByVal project As Project, ByVal ExportForMXi As Boolean, ByVal SavingToExistingFile As Boolean, ByVal Exporting As Boolean) As String

        Dim newFileName As String
        Using FileDialog As New SaveFileDialog

            ' Created up front so the dialog's InitialDirectory points at a real folder even on
            ' first use, including for MXi exports.
            If Not Directory.Exists(MXSettings.App_BackupLocation) Then
                Directory.CreateDirectory(MXSettings.App_BackupLocation)
            End If

            If Not ExportForMXi Then
                'Set Save Options
                FileDialog.InitialDirectory = MXSettings.App_BackupLocation
                ' For customer "A" and project "B" this gives "A-B " followed by the current time
                ' as yyyy-MM-dd HH-mm-ss. Hyphens replace colons in the time because colons are
                ' not allowed in Windows file names.
                FileDialog.FileName = String.Format("{0}-{1} {2:yyyy-MM-dd HH-mm-ss}", project.Customer, project.ProjectName, Now)
                FileDialog.Filter = "MXBusiness (*.mxb)|*.mxb|All Files (*.*)|*.*"

                If Not Exporting Then
                    FileDialog.Title = Localisation.Translate.GetScreenText("Backup")
                Else
                    FileDialog.Title = Localisation.Translate.GetScreenText("Export")
                End If
            Else
                'Set MXi Options
                FileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                ' MXi names carry no timestamp, so repeated exports of the same project and
                ' category suggest the same file name.
                FileDialog.FileName = String.Format("{0}-{1}-{2}", project.Customer, project.ProjectName, project.MXICategory)
                FileDialog.Filter = "MXI Exports (*.MXI)|*.MXI|All Files (*.*)|*.*"
                FileDialog.Title = Localisation.Translate.GetScreenText("MXi Export")
            End If

            'Get User Input
            If SavingToExistingFile And File.Exists(MXSettings.App_LastOpenedProjectFilename) Then
                'No Filename required - save to existing file
                'For robustness, create a backup first.

                newFileName = MXSettings.App_LastOpenedProjectFilename

                ' For example "Proj.mxb" is copied to "Proj.mxb.bak". Overwrite is True, so only
                ' the most recent pre-save copy is kept.
                Dim backupFile As String = newFileName & ".bak"

                m_Logger.Debug("Creating a backup before saving. Backup file - " & backupFile)
                File.Copy(newFileName, backupFile, True)
                Return newFileName

            ElseIf (SavingToExistingFile And MXSettings.App_LastOpenedProjectFilename <> "") Then
                'Prepare the filename for the FileDialog
                FileDialog.FileName = MXSettings.App_LastOpenedProjectFilename
            End If

            ' Any result other than OK, including closing the dialog, yields an empty string.
            If FileDialog.ShowDialog() = DialogResult.OK Then
                newFileName = FileDialog.FileName
            Else
                newFileName = ""
            End If

            Return newFileName

        End Using

    End Function

    ''' <summary>
    ''' Takes Object so it can serve as a thread entry point. args must be a
    ''' BackupProjectThreadStateObject, and the outcome is reported through its Success field rather
    ''' than a return value.
    ''' </summary>
    Friend Shared Sub BackupProject(ByVal args As Object)

        Dim state As BackupProjectThreadStateObject = args
        ' Reset first so a caller reading Success after an early exit or an exception sees False.
        state.Success = False

        Try
            'Hide dialog while the project closes
            Common.SetDialogVisibility(state.WaitDialog, False)

            'Close the project
            If Not state.Project.Close(False) Then

                Dim text As String

                ' MXi exports and exports to a new file both report "Export cancelled"; only
                ' saving over the existing file says "Save cancelled".
                If state.ExportMXi Then
                    text = Localisation.Translate.GetScreenText("Export cancelled")
                Else
                    If Not state.Existing Then
                        text = Localisation.Translate.GetScreenText("Export cancelled")
                    Else
                        text = Localisation.Translate.GetScreenText("Save cancelled")
                    End If
                End If

                Common.ShowMessage(text, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, state.ParentWindow)
                ' Exit Sub still runs the Finally block, so reopening and closing the dialog
                ' happen here too. Success stays False, so no success prompt follows.
                Exit Sub

            End If

            'Show dialog if user requested it
            Common.SetDialogVisibility(state.WaitDialog, True)

            m_Logger.Debug("Backing up project to " & state.Filename)

            'Backup the project(s)
            state.Project.Export(state.Filename, False, state.IncludeMedia, state.ExportMXi)

            ' Set only once Export has returned without throwing.
            state.Success = True
            m_Logger.Debug("Status of backup is " & state.Success)

        Catch ex As Exception

            ' Hidden before the exception dialog so the wait dialog doesn't cover the error.
            Common.SetDialogVisibility(state.WaitDialog, False)
            m_Logger.Debug(ex)

            Dialog_Exception.ShowDialog(ex, False, False)

        Finally
            ' The nested Try makes sure the wait dialog is closed even if reopening the project or
            ' showing the message throws.
            Try

                ' Runs after success, failure and cancellation alike whenever ReOpen is set.
                If state.ReOpen = True Then state.Project.Open(False)

                'Hide wait dialog
                Common.SetDialogVisibility(state.WaitDialog, False)

                ' Failures get no prompt here, since the Catch block has already shown the
                ' exception dialog.
                If state.ShowPrompts AndAlso state.Success Then

                    Dim text As String

                    If state.ExportMXi Then
                        text = Localisation.Translate.GetScreenText("Export successful")
                    Else
                        If Not state.Existing Then
                            text = Localisation.Translate.GetScreenText("Export successful")
                        Else
                            text = Localisation.Translate.GetScreenText("Save successful")
                        End If
                    End If

                    Common.ShowMessage(text, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, state.ParentWindow)
                End If

            Finally
                Common.CloseDialog(state.WaitDialog)
            End Try

        End Try

    End Sub

#Region "AutoSave"

    ''' <summary>
    ''' Exceptions are logged and swallowed so a failed autosave does not propagate out of the timer
    ''' callback.
    ''' </summary>
    Private Sub OnTimedEvent_AutoSave(ByVal source As Object, ByVal e As ElapsedEventArgs)
        Try
            AutoSaveXMLDatabase(Nothing)
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Both pause and restart do nothing when no timer has been created.
    ''' </summary>
    Private Sub PauseAutoSaveTimer()
        If m_AutoSaveTimer IsNot Nothing Then
            m_AutoSaveTimer.Stop()
            m_Logger.Trace("Autosave timer paused")
        End If
    End Sub
    Private Sub RestartAutoSaveTimer()
        If m_AutoSaveTimer IsNot Nothing Then
            m_AutoSaveTimer.Start()
            m_Logger.Trace("Autosave timer restarted")
        End If
    End Sub
    Private Sub AutoSaveXMLDatabase(ByVal State As Object)

        m_Logger.Trace("Triggered AutoSaveXMLDatabase")

        ' Waits up to 1000 ms for the lock. If other code holds m_AutoSaveLock longer, this tick
        ' is skipped and not queued.
        If Monitor.TryEnter(m_AutoSaveLock, 1000) Then
            Try
                ' Stopping the timer during the save keeps further ticks from piling up behind a
                ' slow save; the Finally block starts it again afterwards.
                PauseAutoSaveTimer()
                If CurrentProject IsNot Nothing And Not IsModalDialogOpen() Then 'If any window is open then don't do AutoSave
                    ' Only the first database design is checked and saved.
                    If CurrentProject.DatabaseDesigns(0).Database.IsChanged Then
                        'Save the database after each operation
                        Try
                            ' The state is set with True before the save and with False in the
                            ' inner Finally, so the False call happens even when Save throws.
                            MXSchedulerWSInterface.SetMXBusinessState(True, False)
                            Try
                                m_Logger.Trace(" Attempting to save")
                                CurrentProject.DatabaseDesigns(0).Database.Save(False)
                            Finally
                                Try
                                    ' A failure here is only logged, so it cannot replace the save
                                    ' exception that the outer Catch reports to the user.
                                    MXSchedulerWSInterface.SetMXBusinessState(False, False)
                                Catch ex As Exception
                                    'Do nothing, pretty fool proof already
                                    m_Logger.Error(ex)
                                End Try
                            End Try
                        Catch ex As Exception
                            m_Logger.Error(ex)
                            Common.ShowMessage(Localisation.Translate.GetScreenText("An error occured whilst auto saving the database: ") & vbCrLf & vbCrLf & ex.Message, Localisation.Translate.GetScreenText("Error"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Me)
                        End Try
                    Else
                        m_Logger.Trace(" No changes to save")
                    End If
                Else
                    m_Logger.Trace(" Cannot save as we either have no project or a modal dialog is open")
                End If
            Catch ex As Exception
                m_Logger.Error(ex)
            Finally
                ' The lock is released before the timer restarts, so the next tick can acquire it.
                Monitor.Exit(m_AutoSaveLock)
                RestartAutoSaveTimer()
            End Try
        Else
            m_Logger.Trace(" Another function is using the lock")
        End If


    End Sub
#End Region

    ''' <summary>
    ''' Takes Object so it can serve as a thread or callback entry point; state must be a
    ''' DialogPleaseWait.
    ''' </summary>
    Private Sub ResetChangeFlags(ByVal state As Object)

        Dim dialog As DialogPleaseWait = state

        Try
            m_Logger.Debug("Resetting change flags for database data")

            With CurrentProject

                ' Marks the database's pending changes as accepted. Label and keyboard designs are
                ' not flagged one by one: they are cleared and reloaded through RefreshLabels and
                ' RefreshKeyboards.
                .DatabaseDesigns(0).Database.AcceptChanges(True)
                .LabelDesigns.Clear()
                .RefreshLabels(Nothing)
                .KeyboardDesigns.Clear()
                .RefreshKeyboards(Nothing)

            End With

            ' Network change flags are cleared after the project's own designs have been reset.
            ClearChangeFlagsForAllNetworks()

            Common.SetDialogVisibility(dialog, False)
            Common.ShowMessage(Localisation.Translate.GetScreenText("Change flags have been reset"), Localisation.Translate.GetScreenText("Complete"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Me)

        Catch ex As Exception
            m_Logger.Error(ex)

            Common.SetDialogVisibility(dialog, False)
            Common.ShowException(ex, Dialog_Exception, Me)

        Finally
            ' The wait dialog is closed on both the success and the error path.
            Common.CloseDialog(dialog)
        End Try

    End Sub

End Class
