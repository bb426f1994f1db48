' Archives and restores the project's totals through zip, text or XML files, keeps the
' license-count and alert indicators on the main form current, reports the scheduler service
' state, and runs save and export as backups on a pool thread. The totals export and restore
' methods receive their arguments as positional List(Of Object) state and own the wait dialog they
' are given, closing it in their Finally blocks. Temporary files and folders created along the way
' are deleted whether or not the operation succeeds. Save and export both end in DoBackup, which
' blocks on a modal wait dialog until the background backup has finished.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Xml
Imports System.Xml.Linq
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports Database
Imports Ionic.Zip
Imports Localisation
Imports GalleNix
Partial Public Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Totals"

    ''' <summary>
    ''' Asynchronous archiving of Totals. Exports totals to XML and deletes from the Totals table.
    ''' </summary>
    ''' <param name="State">State object containing a ProgressDialog reference</param>
    ''' <remarks>Exceptions are displayed from within this method</remarks>
    Private Function ExportTotals(ByVal State As List(Of Object)) As Boolean
        ' Stays False unless every step in the Try completes, so an early Return or a handled
        ' exception makes the function return False.
        Dim FunctionReturnValue As Boolean
        ' State must hold start date, end date, wait dialog and export type at indexes 0 to 3 in
        ' that order; a shorter list throws before the Try is entered.
        Dim StartDate As Date = CDate(State(0))
        Dim EndDate As Date = CDate(State(1))
        Dim WaitDialog As DialogPleaseWait = CType(State(2), DialogPleaseWait)
        Dim ExportType As DataProcessorBase.ExportTypeEnum = CInt(State(3))

        Dim TmpFiles As Dictionary(Of String, String) = Nothing
        Dim ExportLocation As String = ""
        Dim CompletedSuccessfully As Boolean

        Try
            Using ExportGraphics As Graphics = CreateGraphics()
                ' Returns a map from a name (used as the output file name in text mode) to the
                ' temporary file holding that part of the archive; the Graphics object lives only
                ' for this call.
                TmpFiles = Database.TotalsDataProcessor.ArchiveTotals(StartDate, EndDate, CurrentProject.DatabaseDesigns(0).Database, ExportType, ExportGraphics)
            End Using
            ' With no files the save steps are skipped, yet CompletedSuccessfully still becomes
            ' True, so the Finally block reports that there was nothing to export.
            If TmpFiles.Count > 0 Then
                ' The wait dialog is hidden while the user picks a destination so it does not sit
                ' over the file or folder chooser.
                SetDialogVisibility(WaitDialog, False)

                Dim Extension As String
                If ExportType = DataProcessorBase.ExportTypeEnum.Text Then
                    Extension = ".txt"
                    ExportLocation = GetExportLocation()
                Else
                    Extension = ".xml"
                    ExportLocation = GetExcelFilename()
                End If

                SetDialogVisibility(WaitDialog, True)
                SetWaitDialogCaption(WaitDialog, Translate.GetScreenText("Saving..."))

                ' A Nothing location means the user cancelled; the Finally block still closes the
                ' dialog and deletes the temporary files, but no result message is shown because
                ' CompletedSuccessfully is False.
                If ExportLocation Is Nothing Then
                    CompletedSuccessfully = False
                    Return False
                End If

                If ExportType = DataProcessorBase.ExportTypeEnum.Text Then
                    If Not Directory.Exists(ExportLocation) Then
                        Directory.CreateDirectory(ExportLocation)
                    Else
                        ' Only files directly in the folder are counted; if the user declines, the
                        ' return skips the move and the temporary files are removed in Finally.
                        If Directory.GetFiles(ExportLocation).Length > 0 Then
                            SetDialogVisibility(WaitDialog, False)
                            Dim Result As DialogResult = GalleNix.Common.ShowMessage(Translate.GetScreenText("The target location is not empty, existing files will be overwritten. Do you want to continue?"), Translate.GetScreenText("Confirm"),
                                                                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2, Me)
                            If Result <> Windows.Forms.DialogResult.Yes Then
                                Return False
                            End If
                            SetDialogVisibility(WaitDialog, True)
                        End If
                    End If
                End If

                ' A temporary file that no longer exists is skipped instead of failing the whole
                ' export.
                For Each File As KeyValuePair(Of String, String) In TmpFiles
                    If IO.File.Exists(File.Value) Then
                        Dim MovePath As String
                        ' Text mode writes one file per key, e.g. key "Sales" with folder "D:\Out"
                        ' becomes "D:\Out\Sales.txt"; any other type moves each file to the single
                        ' chosen path.
                        If ExportType = DataProcessorBase.ExportTypeEnum.Text Then
                            MovePath = Path.Combine(ExportLocation, File.Key & Extension)
                        Else
                            MovePath = ExportLocation
                        End If
                        ' File.Move does not overwrite, so an existing target is deleted first.
                        If IO.File.Exists(MovePath) Then
                            IO.File.Delete(MovePath)
                        End If
                        IO.File.Move(File.Value, MovePath)
                    End If
                Next
            End If

            CompletedSuccessfully = True
            FunctionReturnValue = True
        Catch ex As Exception
            SetDialogVisibility(WaitDialog, False)
            ' On the UI thread the exception is passed to the caller; on a worker thread it is
            ' logged and shown here because no caller could handle it.
            If Thread.CurrentThread.ManagedThreadId = MainThreadID Then Throw
            m_Logger.Debug(ex)
            Dialog_Exception.ShowDialog(ex)
            Return False
        Finally
            CloseDialog(WaitDialog)

            ' Moved files are already gone from their temporary paths; deleting a missing file
            ' does not throw, so this mainly clears files left by a cancelled or failed export.
            ' Errors are only logged so they cannot hide the result of the export.
            Try
                If TmpFiles IsNot Nothing Then
                    For Each TmpFile As KeyValuePair(Of String, String) In TmpFiles
                        IO.File.Delete(TmpFile.Value)
                    Next
                End If
            Catch ex As Exception
                m_Logger.Error(ex)
            End Try

            If CompletedSuccessfully AndAlso TmpFiles IsNot Nothing Then
                If TmpFiles.Count = 0 Then
                    GalleNix.Common.ShowMessage(Translate.GetScreenText("There are no totals to export."), Translate.GetScreenText("Export Totals"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Me)
                Else
                    Dim Result As DialogResult
                    If ExportType = DataProcessorBase.ExportTypeEnum.Text Then
                        Result = GalleNix.Common.ShowMessage(String.Format(Translate.GetScreenText("Totals exported to {0}. Do you want to open a Windows Explorer window to the files?"), ExportLocation), Translate.GetScreenText("Export Totals"),
                                         MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Me)
                        If Result = Windows.Forms.DialogResult.Yes Then
                            ShowInExplorer(ExportLocation, False)
                        End If
                    ElseIf ExportType = DataProcessorBase.ExportTypeEnum.Excel Then
                        Result = GalleNix.Common.ShowMessage(String.Format(Translate.GetScreenText("Totals exported to {0}. Do you want to open the spreadsheet?"), ExportLocation), Translate.GetScreenText("Export Totals"),
                                         MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Me)
                        If Result = Windows.Forms.DialogResult.Yes Then
                            Try
                                ' The path is wrapped in double quotes (Chr 34) so a path with
                                ' spaces reaches the application as one argument.
                                System.Diagnostics.Process.Start("Excel", Chr(34) & ExportLocation & Chr(34))
                            Catch ex As Win32Exception
                                ' Native error 2 means the file was not found, which is read here
                                ' as the application not being installed; other launch failures
                                ' are logged and shown.
                                If ex.NativeErrorCode = 2 Then
                                    GalleNix.Common.ShowMessage(Translate.GetScreenText("Spreadsheet cannot be opened as Microsoft Excel is not installed."), "MXBusiness", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, Me)
                                Else
                                    m_Logger.Error(ex)
                                    Dialog_Exception.ShowDialog(ex)
                                End If
                            Catch ex As Exception
                                m_Logger.Error(ex)
                                Dialog_Exception.ShowDialog(ex)
                            End Try
                        End If
                    End If
                End If
            End If
        End Try

        Return FunctionReturnValue
    End Function


    ''' <summary>
    ''' Asynchronous restoration of Totals. 
    ''' </summary>
    ''' <param name="State">State object containing a ProgressDialog reference</param>
    ''' <remarks>Exceptions are displayed from within this method</remarks>
    Private Sub RestoreArchivedTotals(ByVal State As List(Of Object))
        ' State holds the wait dialog at index 0 and the archive file name at index 1; a Nothing
        ' file name ends the method at once, with the Finally block still closing the dialog.
        Dim WaitDialog As DialogPleaseWait = CType(State(0), DialogPleaseWait)
        Dim Filename As String = State(1)
        Dim MetaData As New Dictionary(Of String, String)
        ' A random name under the temp path gives each restore its own extraction folder, removed
        ' in Finally.
        Dim TmpDirectory As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Dim StartDate As Date
        Dim EndDate As Date

        Try
            If Filename Is Nothing Then Exit Sub

            Using Zip As ZipFile = ZipFile.Read(Filename)
                Directory.CreateDirectory(TmpDirectory)

                'Read totals files from Zip
                For Each ZipEntry As ZipEntry In Zip
                    ' Each entry name is checked before extraction so an entry such as "..\x.txt"
                    ' cannot be written outside the temporary folder.
                    If Not IsPathInsideFolder(TmpDirectory, ZipEntry.FileName) Then
                        Throw New InvalidDataException(String.Format(Translate.GetScreenText("The archive contains an invalid entry: {0}"), ZipEntry.FileName))
                    End If
                    ZipEntry.ExtractWithPassword(TmpDirectory, True, STR_JETBLUE)

                    ' Every entry other than the metadata file is keyed by the second
                    ' space-separated word of its name, e.g. "Totals Alerts.xml" gives key
                    ' "Alerts.xml"; a name with no space, or two entries with the same key, throws
                    ' and is handled by the general Catch.
                    If ZipEntry.FileName <> STR_META_DATA Then
                        Dim Parts() As String = ZipEntry.FileName.Split(" "c)
                        MetaData.Add(Parts(1), Path.Combine(TmpDirectory, ZipEntry.FileName))
                    Else
                        Dim XmlDoc As XDocument = XDocument.Load(Path.Combine(TmpDirectory, ZipEntry.FileName))
                        ' Only fields named by the start and end date constants are read; if
                        ' either is absent the date stays at Date's default value.
                        For Each Element As XElement In XmlDoc.<meta_data>.<fields>.<field>
                            If Element.@name = STR_START_DATE Then
                                StartDate = DateTime.Parse(Element.Value)
                            ElseIf Element.@name = STR_END_DATE Then
                                EndDate = DateTime.Parse(Element.Value)
                            End If
                        Next
                    End If
                Next
            End Using

' Target of the retry loop below: after the conflicting range is archived, the restore is tried
' again from here with the same extracted files.
Restart:
            SetDialogVisibility(WaitDialog, True)
            Dim ExistingTotalsExceptions As New List(Of Database.TotalsExistException)
            ' Entries are passed in key order so the restore processes the tables in a predictable
            ' sequence.
            Dim SortedMetadata = From Item In MetaData Order By Item.Key
            Dim SortedMetadataDictionary As Dictionary(Of String, String) = SortedMetadata.ToDictionary(Function(KeyValuePair) KeyValuePair.Key, Function(KeyValuePair) KeyValuePair.Value)
            ' Conflicts with totals already in the database are collected in the list rather than
            ' thrown, so all of them can be reported together.
            Database.TotalsDataProcessor.RestoreTotals(SortedMetadataDictionary, CurrentProject.DatabaseDesigns(0).Database, StartDate, EndDate, ExistingTotalsExceptions)

            SetDialogVisibility(WaitDialog, False)
            If ExistingTotalsExceptions.Count = 0 Then
                GalleNix.Common.ShowMessage(Translate.GetScreenText("Totals restored."), Translate.GetScreenText("Restore Totals"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Me)
            Else
                Dim ExceptionString As New StringBuilder
                ExceptionString.AppendLine(Translate.GetScreenText("Totals have not been imported as some tables contain data in the date range being imported. You must first archive the data (within the date range shown below)."))
                ExceptionString.AppendLine("")
                ExceptionString.AppendLine(Translate.GetScreenText("    Start Date:") & StartDate.ToString(System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern))
                ExceptionString.AppendLine(Translate.GetScreenText("    End Date:") & EndDate.ToString(System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern))
                ExceptionString.AppendLine("")
                ExceptionString.AppendLine(Translate.GetScreenText("Do you want to archive the conflicting data and try again?"))
                SetDialogVisibility(WaitDialog, False)
                Dim Result As DialogResult = GalleNix.Common.ShowMessage(ExceptionString.ToString, Translate.GetScreenText("Restore Failed"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Me)
                ' Any answer but Yes, including Cancel, ends the restore with nothing imported.
                If Result <> Windows.Forms.DialogResult.Yes Then Exit Sub
                Dim StateList As New List(Of Object)
                StateList.Add(StartDate)
                StateList.Add(EndDate)
                StateList.Add(False)
                StateList.Add(Nothing)
                ' The conflicting date range is archived synchronously on this thread before
                ' jumping back to retry; the loop continues for as long as conflicts are found and
                ' the user keeps answering Yes.
                ArchiveTotals(StateList)
                GoTo Restart
            End If

        Catch exTotals As Database.TotalsExistException
            m_Logger.Error(exTotals)
            SetDialogVisibility(WaitDialog, False)
            GalleNix.Common.ShowMessage(exTotals.Message, Translate.GetScreenText("Existing Totals"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, Me)
        Catch ex As Exception
            m_Logger.Error(ex)
            SetDialogVisibility(WaitDialog, False)
            GalleNix.Common.ShowException(ex, Dialog_Exception, Me)
        Finally
            Try
                ' The extracted folder is removed on every path out of the method; a failure here
                ' is only logged so it cannot replace the original error.
                If Directory.Exists(TmpDirectory) Then Directory.Delete(TmpDirectory, True)
            Catch ex As Exception
                m_Logger.Error(ex)
            End Try
            CloseDialog(WaitDialog)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves both paths to full form and checks for a prefix match, ignoring case as Windows
    ''' paths do.
    ''' </summary>
    Private Shared Function IsPathInsideFolder(ByVal Folder As String, ByVal EntryName As String) As Boolean
        ' The trailing separator stops a sibling folder from passing: with folder "C:\Tmp\abc",
        ' the target "C:\Tmp\abcd\f" does not start with "C:\Tmp\abc\".
        Dim BasePath As String = Path.GetFullPath(Folder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim TargetPath As String = Path.GetFullPath(Path.Combine(Folder, EntryName))
        Return TargetPath.StartsWith(BasePath, StringComparison.OrdinalIgnoreCase)
    End Function

#End Region

    ''' <summary>
    ''' Shows the number of scales against the license allowance in the status bar; with no license,
    ''' the thrown exception is logged and shown and the caption is left unchanged.
    ''' </summary>
    Private Sub UpdateLicenseCount()
        Try
            Dim LicenseCount As Integer
            If GlobalLicenseDetails.LicenseType = LicenseTypeEnum.None Then
                Throw New Exception(Translate.GetScreenText("No license detected"))
            End If

            LicenseCount = Database.SQLCEDatabaseFunctions.GetScaleCount

            BarStaticItem_ScaleCount.Caption = GlobalLicenseDetails.GetLicenseCountString(LicenseCount)
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

#Region "Alerts"

    ''' <summary>
    ''' Fill the Alert list.
    ''' </summary>
    ''' <returns>Number of alerts that have not been displayed yet</returns>
    Private Function GetAlerts() As Integer
        ' Stays 0 when the user lacks the alerts right or when the alerts button has no links, in
        ' which case the panel is left as it was.
        Dim NewAlerts As Integer = 0

        If LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.MXAlerts) Then
            If BarButtonItem_Alerts.Links.Count = 0 Then Return 0

            'Clear the flow panel
            Dim OldAlerts(MXFlowLayoutPanel_Alerts.Controls.Count - 1) As Control
            MXFlowLayoutPanel_Alerts.Controls.CopyTo(OldAlerts, 0)
            MXFlowLayoutPanel_Alerts.Controls.Clear()
            For Each OldAlert As Control In OldAlerts
                OldAlert.Dispose()
            Next

            'Get new alerts from the DB
            Dim Alerts As List(Of MXAlert) = Database.SQLCEDatabaseFunctions.GetAlerts(False)

            'Add alerts to the flow panel
            For Each Alert As MXAlert In Alerts
                Dim ctlAlert As New MXAlertControl(Alert)

                ' Only alerts not yet marked as displayed count towards the return value, e.g.
                ' five alerts with two already displayed returns 3.
                If Not ctlAlert.AlertRecord.Displayed Then NewAlerts += 1

                AddHandler ctlAlert.ButtonClicked, AddressOf MXAlertControl_ButtonClicked
                MXFlowLayoutPanel_Alerts.Controls.Add(ctlAlert)
            Next

            ' The alerts button is usable only while at least one alert control is in the panel.
            If MXFlowLayoutPanel_Alerts.Controls.Count > 0 Then
                Dim Pos As Point = GetItemPosition(BarButtonItem_Alerts.Links(0)).Location
                Pos.Y += 63
                BarButtonItem_Alerts.Enabled = True
            Else
                BarButtonItem_Alerts.Enabled = False
            End If
        End If

        Return NewAlerts
    End Function

    ''' <summary>
    ''' Event handler which Closes the popup container when one of the buttons is clicked.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub MXAlertControl_ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Hides the alerts popup when any alert control raises ButtonClicked; handlers are
        ' attached in GetAlerts.
        PopupControlContainer_Alerts.HidePopup()
    End Sub

    ''' <summary>
    ''' Gets the top level Rectangle of a Link inside Bar
    ''' </summary>    
    Private Shared Function GetItemPosition(ByVal Link As BarItemLink) As Rectangle
        ' Returns Rectangle.Empty when the non-public LinkViewInfo property cannot be found or
        ' does not hold a BarLinkViewInfo.
        Dim Rect As Rectangle = Rectangle.Empty
        ' The link's drawn bounds are available only through a non-public property, so reflection
        ' reads it.
        Dim Prop As System.Reflection.PropertyInfo = Link.[GetType]().GetProperty("LinkViewInfo", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        If Not Prop Is Nothing Then
            Dim LinkViewInfo As ViewInfo.BarLinkViewInfo = TryCast(Prop.GetValue(Link, Nothing), ViewInfo.BarLinkViewInfo)
            If Not LinkViewInfo Is Nothing Then
                Rect = LinkViewInfo.Bounds
            End If
        End If
        Return Rect
    End Function

    ''' <summary>
    ''' Requires the parent to have at least two child controls: the button copies its height from
    ''' the second and its width from the first minus 25 pixels.
    ''' </summary>
    Private Sub CreateButtonOnPopupContainer(ByVal parent As Control)
        Me.m_PopupAlertButton = New SimpleButton()
        Me.m_PopupAlertButton.Text = Translate.GetScreenText("Acknowledge All")
        AddHandler Me.m_PopupAlertButton.Click, AddressOf SimpleButton_AcknowledgeAll_Click
        ' The button is positioned when the second child's location changes, so it keeps beside
        ' that control as the popup lays out.
        AddHandler parent.Controls(1).LocationChanged, AddressOf FormLocationChanged
        parent.Controls.Add(Me.m_PopupAlertButton)
        Me.m_PopupAlertButton.Height = parent.Controls(1).Height
        Me.m_PopupAlertButton.Width = parent.Controls(0).Width - 25
        Me.m_PopupAlertButton.AllowFocus = False
    End Sub

    Private Sub FormLocationChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Places the acknowledge button 3 pixels to the right of the control that moved, e.g. a
        ' control at (10, 5) that is 80 wide puts the button at (93, 5).
        Dim ctl As Control = TryCast(sender, Control)
        Dim loc As Point = ctl.Location
        loc.Offset(ctl.Width + 3, 0)
        Me.m_PopupAlertButton.Location = loc
    End Sub

    ''' <summary>
    ''' Acknowledge all the alerts currently in the popup.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event args</param>
    Private Sub SimpleButton_AcknowledgeAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_Logger.Info("Clicked Acknowledge All")
        Try
            Cursor = Cursors.WaitCursor
            ' The default button is No, so pressing Enter does not acknowledge everything.
            Dim Answer As DialogResult = ABMessageBox.Show("Are you sure you want to acknowledge all alerts, doing so will remove them permanantly are you sure?", "Confirm", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2)

            If Answer = Windows.Forms.DialogResult.Yes Then
                ' The loop always takes the first control and depends on Acknowledge removing it
                ' from the panel; a control that stays would keep the loop running, and a control
                ' of another type fails the cast and is reported by the Catch.
                While MXFlowLayoutPanel_Alerts.Controls.Count > 0
                    Dim CurrentAlert As MXAlertControl = CType(MXFlowLayoutPanel_Alerts.Controls(0), MXAlertControl)
                    CurrentAlert.Acknowledge()
                End While
                BarButtonItem_Alerts.Enabled = False
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            ' The Finally block resets the cursor even if the prompt or an acknowledgement throws.
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region


    Private Sub GetSchedulerStatus()
        ' The status bar always shows the scheduler state name; warnings are shown only for a
        ' business license when the logged-in user is not "admin".
        Dim SchedulerStatus As MXSchedulerServiceFunctions.SchedulerStateEnum = MXSchedulerServiceFunctions.GetSchedulerServiceStatus

        BarStaticItem_SchedulerStatus.Caption = Translate.GetScreenText("Scheduler Status: " + System.Enum.GetName(GetType(MXSchedulerServiceFunctions.SchedulerStateEnum), SchedulerStatus))

        If GlobalLicenseDetails.IsMXBusinessLicense AndAlso LoggedInUserRights.UserID <> "admin" Then
            Select Case SchedulerStatus
                Case MXSchedulerServiceFunctions.SchedulerStateEnum.NotInstalled
                    m_Logger.Debug("Scheduler service has been uninstalled!")
                    ABMessageBox.Show(Me, "The MXScheduler Service has been removed!. MXBusiness will have limited functionality until this situation has been rectified, please reboot your PC as this will automatically start the service.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case MXSchedulerServiceFunctions.SchedulerStateEnum.Stopped
                    m_Logger.Debug("Scheduler service has been stopped!")
                    ABMessageBox.Show(Me, "The MXScheduler Service has been stopped!. MXBusiness will have limited functionality until this situation has been rectified, please re-install MXBusiness to rectify this situation.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case MXSchedulerServiceFunctions.SchedulerStateEnum.Running
                    'do nothing
                Case Else
                    ' A state value outside the enum's known cases throws to the caller, after the
                    ' caption has already been updated.
                    Throw New Exception("Unknown scheduler state " & CInt(SchedulerStatus))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the backup produced a file; a cancelled dialog or a caught exception
    ''' returns False.
    ''' </summary>
    Private Function DoSave(ByVal DoingExport As Boolean) As Boolean
        Try
            Cursor = Cursors.WaitCursor

            ' Set to True here and back to False in the Finally block, so the scheduler side sees
            ' the flag raised only for the duration of the save or export.
            MXSchedulerWSInterface.SetMXBusinessState(True)

            PauseAutoSaveTimer()

            If DoingExport Then
                m_Logger.Debug("Performing Export action")
                ' For "admin", the project's customer, name and category are changed only for the
                ' exported copy and then written back and saved again, so the open project keeps
                ' its original values.
                If LoggedInUserRights.UserID = "admin" Then
                    Dim ExistingCustomerName As String = CurrentProject.Customer
                    Dim ExistingProjectName As String = CurrentProject.ProjectName
                    Dim ExistingMXICode As String = CurrentProject.MXICategory
                    Using DlgProject As New DialogProjectProperties(DialogProjectProperties.UpdateModeEnum.EditProperties, CurrentProject.Scale, CurrentProject.Version,
                                                                    CurrentProject.Customer, CurrentProject.ProjectName, CurrentProject.MXICategory)
                        If DlgProject.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            CurrentProject.Customer = DlgProject.CustomerName
                            CurrentProject.ProjectName = DlgProject.ProjectName
                            CurrentProject.MXICategory = DlgProject.MXiCategory
                            CurrentProject.Save()
                        Else
                            ' Cancelling the properties dialog returns before any backup is made;
                            ' the Finally block still restarts the timer and clears the state
                            ' flag.
                            Return False
                        End If
                    End Using
                    Dim Success As Boolean = DoBackup(True, True, False, False, True) <> ""
                    CurrentProject.Customer = ExistingCustomerName
                    CurrentProject.ProjectName = ExistingProjectName
                    CurrentProject.MXICategory = ExistingMXICode
                    CurrentProject.Save()
                    Return Success
                Else
                    Return DoBackup(True, True, False, False, True) <> ""
                End If
            Else
                m_Logger.Debug("Performing Save action")
                ' A normal save writes back to the existing file and records the resulting path as
                ' the last opened project.
                Dim BackupFileName As String = DoBackup(True, True, False, True, False)
                If BackupFileName <> "" Then
                    MXSettings.App_LastOpenedProjectFilename = BackupFileName
                    MXSettings.SaveSettings()
                    Return True
                End If
                Return False
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            ' When a project is still open, the PLU editor view is selected again and the
            ' auto-save timer, paused above, is restarted.
            If CurrentProject IsNot Nothing Then
                BarButtonItem_PLUEditor.PerformClick()
                RestartAutoSaveTimer()
            End If
            Try
                MXSchedulerWSInterface.SetMXBusinessState(False)
            Catch ex As Exception
                m_Logger.Error(ex)
            End Try
            Cursor = Cursors.Default
        End Try
    End Function

    Private Function DoBackup(ByVal ReOpen As Boolean, ByVal ShowPrompts As Boolean, ByVal ExportForMXi As Boolean, ByVal SavingToExistingFile As Boolean, ByVal Exporting As Boolean) As String
        ' An empty name from GetBackupFileName means no destination was chosen, and the method
        ' returns "" without starting a backup.
        Dim BackupFileName As String = GetBackupFileName(CurrentProject, ExportForMXi, SavingToExistingFile, Exporting)

        If BackupFileName <> "" Then
            Using WaitDialog As New DialogPleaseWait(0)
                Dim BackupStateObject As BackupProjectThreadStateObject
                ' Both branches build the same state object; only the wait dialog caption differs
                ' between backup and export.
                If Not Exporting Then
                    BackupStateObject = New BackupProjectThreadStateObject(CurrentProject, Me, WaitDialog, BackupFileName, True, ShowPrompts, ReOpen, ExportForMXi, SavingToExistingFile)
                    WaitDialog.Caption = Translate.GetScreenText("Backing up...")
                Else
                    BackupStateObject = New BackupProjectThreadStateObject(CurrentProject, Me, WaitDialog, BackupFileName, True, ShowPrompts, ReOpen, ExportForMXi, SavingToExistingFile)
                    WaitDialog.Caption = Translate.GetScreenText("Exporting...")
                End If

                ' The backup runs on a pool thread while the modal wait dialog blocks here.
                ' BackupStateObject.Success is read only after the dialog has closed.
                System.Threading.ThreadPool.QueueUserWorkItem(New System.Threading.WaitCallback(AddressOf BackupProject), BackupStateObject)

                WaitDialog.ShowDialog(Me)
                ' A failed background backup turns the result into "", which callers treat the
                ' same as a cancelled backup.
                If BackupStateObject.Success = False Then BackupFileName = ""
            End Using

        End If

        Return BackupFileName
    End Function

End Class
