Imports System.IO
Imports Database_Editor
Imports Database
Imports System.Linq
Imports GalleNix.Common
Imports Ionic.Zip
Imports System.Xml
Imports System.Xml.Linq
Imports GalleNix
Imports System.Runtime
Imports System.Threading
Imports Localisation

Public Class ProjectFunctions

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(ProjectFunctions))

    ''' <summary>
    ''' Written on the thread-pool worker and read on the UI thread once the modal wait dialog has
    ''' closed. It is shared by every call, so only one create may run at a time.
    ''' </summary>
    Private Shared m_ProjectCreated As Boolean
    ''' <summary>
    ''' Holds any exception from ImportProjectOnThread so it can be rethrown on the UI thread. It
    ''' must be cleared at the start of each import, or an earlier failure would be thrown again.
    ''' </summary>
    Private Shared m_ImportError As Exception

    Friend Shared Function CloseCurrentProject(Deleting As Boolean) As Boolean

        Try
            'Shutdown current project
            m_Logger.Debug("Closing project")

            ' Returns False only when an open project refuses to close. Close has already shown
            ' the reason, so the caller just stops.
            If Not IsNothing(CurrentProject) Then
                If CurrentProject.IsOpen Then
                    'The project close will shut down all open forms etcif its unable to close the project then the project will stay open and an error 
                    'has been displayed to the effect what the issue is. So return false as the close failed
                    If CurrentProject.Close(Deleting) Then
                        CurrentProject = Nothing
                    Else
                        Return False
                    End If
                Else
                    'Current project has already been closed so just make sure it has been set to nothing
                    CurrentProject = Nothing
                End If
            End If

            Return True

        Catch ex As Exception
            m_Logger.Error(ex)
            ' The error is logged here and still reaches the caller.
            Throw
        End Try

    End Function

    Friend Shared Function CreateProject(owner As IWin32Window, ScaleType As ScannedAsset, LoadDataDefaults As Boolean) As Boolean

        Dim ScaleTypeForText As String = ""
        Dim ScaleVersionForText As String = ""
        Dim Filename As String = ""

        'If the scale type has been supplied then work out the version of the new scale else just show the dialog
        If Not IsNothing(ScaleType) Then

            'If the scale should is supported then work out version name else just show the dialog
            If ScaleType.Supported Then

                ScaleTypeForText = ScaleType.Asset.Type.ToString & " Series"

                ScaleVersionForText = SupportedScales.GetDisplayVersion(ScaleTypeForText, ScaleType.Asset.ProtocolVersion)

            Else
                ABMessageBox.Show("Scale type is not supported a new project cannot be created for it", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            'If changing the type and version for XM to XT keep the XM name until we are sure what we are doing
            Filename = String.Format("{0} - {1} ({2})",
                                     If(ScaleTypeForText.ToUpperInvariant = "XM SERIES" Or ScaleTypeForText.ToUpperInvariant = "XT SERIES", "XTRA Series", ScaleTypeForText),
                                     ScaleVersionForText,
                                     ScaleType.Asset.ActiveIPAddress)

        End If

        'If unable to close the current project then don't create a new one
        If Not IsNothing(CurrentProject) Then
            If CurrentProject.IsOpen Then
                ' Answering No leaves the open project untouched and creates nothing.
                If ABMessageBox.Show("The project must be closed before a new one can be created. Do you want to continue?", "Close", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbNo Then
                    Return False
                End If

                If Not CloseCurrentProject(False) Then
                    Return False
                End If
            Else
                'Current project has already been closed so just make sure it has been set to nothing
                CurrentProject = Nothing
            End If
        End If

        Dim state As New MXTool.CreateProjectThreadStateObject

        ' With no scale supplied, the strings are still empty and the dialog opens in plain create
        ' mode.
        Using dlg As New DialogProjectProperties(If(IsNothing(ScaleType), DialogProjectProperties.UpdateModeEnum.CreateNew, DialogProjectProperties.UpdateModeEnum.CreateNewFromScale),
                                                 ScaleTypeForText,
                                                 ScaleVersionForText, "",
                                                 Filename, "")

            If dlg.ShowDialog(owner) = DialogResult.OK Then
                state.ScaleType = dlg.ScaleType
                state.Version = dlg.ScaleVersion
                state.LoadDataDefaults = LoadDataDefaults
                state.MXiCategory = dlg.MXiCategory
                state.CustomerName = dlg.CustomerName
                state.ProjectName = dlg.ProjectName
            Else
                Return False
            End If

        End Using

        Try

            'Currently projects can only be created for one scale and in that case the supplied IP address will be the scale's IP address
            'If the app gains the ability to create projects for more than one scales at a time then it should use the ScanManager to locate
            'all the scalesa and filter as appropriate and setup an array of IPAddress object to be used in this case.

            Using Dlg As New DialogPleaseWait(0)
                Dlg.Caption = Translate.GetScreenText("Creating project...")
                Dlg.TopMost = False

                state.WaitDialog = Dlg

                ' The worker's Finally closes the wait dialog, and that ends the modal ShowDialog
                ' below. So m_ProjectCreated is read only after the worker has finished writing
                ' it.
                ThreadPool.QueueUserWorkItem(Sub(state2) CreateProjectOnThread(state2), state)

                Dlg.ShowDialog(owner)

                Return m_ProjectCreated
            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try

    End Function

    Public Shared Sub CreateProjectOnThread(state As MXTool.CreateProjectThreadStateObject)

        Try

            m_Logger.DebugFormat("Creating project for customer {0} named {1} for {2} {3}", state.CustomerName, state.ProjectName, state.ScaleType, state.Version)

            Dim NewProject As Project = ScaleProjects.Create(state.ProjectName, state.ScaleType, state.Version, False, state.CustomerName, state.LoadDataDefaults, state.MXiCategory)

            ' This is set before Open. If Open throws, the Catch resets it to False, so the caller
            ' reports failure.
            m_ProjectCreated = Not NewProject Is Nothing

            If m_ProjectCreated Then
                'All networked scales will be added to the project automatically
                CurrentProject = NewProject
                CurrentProject.Open(False)
            End If

        Catch ex As Exception
            m_ProjectCreated = False
            ' Hide the wait dialog first so the exception dialog is not hidden behind it.
            GalleNix.Common.SetDialogVisibility(state.WaitDialog, False)
            m_Logger.Debug(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            GalleNix.Common.CloseDialog(state.WaitDialog)
        End Try

    End Sub

    Friend Shared Function ImportProject(owner As IWin32Window, PromptToRestoreSQLDB As Boolean, ByRef FilenameToImport As String) As Boolean

        Dim PreviousProject As Project = CurrentProject
        Dim ProjectType As String = ""
        Dim ProjectVersion As String = ""
        Dim ConvertDuringImport As Boolean = False
        Dim RestoreSQLData As Boolean = True

        Try

            ' Clear any failure left from an earlier import before starting this one.
            m_ImportError = Nothing

            'See if the user wants to proceed with the import if so then import the project
            If GetImportFilename(owner, FilenameToImport) Then

                If Not IsProjectSupported(FilenameToImport, ProjectType, ProjectVersion) Then

                    Dim DialogText As String = String.Format(Translate.GetScreenText("The selected project is for {0} - {1} this is not supported by MXBusiness. After the project is imported it will be converted to a supported scale type and version, please select the required type and version below:"), ProjectType, ProjectVersion)

                    Using DlgScaleVersion = New DialogSelectVersion(DialogText, ProjectType, ProjectVersion, DialogSelectVersion.DialogModeEnum.ConvertingDuringImport)

                        'If displayed without a parent always show the form centre screen
                        If owner Is Nothing Then DlgScaleVersion.StartPosition = FormStartPosition.CenterScreen

                        'Make sure it is brought to the top of other forms for the user
                        DlgScaleVersion.TopMost = True

                        ' Cancelling here returns before any project has been closed or imported.
                        If DlgScaleVersion.ShowDialog(owner) <> DialogResult.OK Then
                            Return False
                        Else
                            ConvertDuringImport = True

                            'Swap the imported project details with what has been selcted be converted to
                            ProjectType = DlgScaleVersion.ScaleType
                            ProjectVersion = DlgScaleVersion.ScaleVersion
                        End If

                    End Using

                End If
            Else
                Return False
            End If

            ' Yes restores the data and No keeps it. Cancel, which is the default button, abandons
            ' the import before anything has changed.
            If PromptToRestoreSQLDB Then
                Dim Response As DialogResult = ABMessageBox.Show("Do you want to replace the totals and network data with that contained in this backup? Doing so will PERMANENTLY delete all current totals and network data!", "Confirm",
                                                                 MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
                If Response = Windows.Forms.DialogResult.Yes Then
                    m_Logger.Debug("User chose to restore SQL data")
                    RestoreSQLData = True
                ElseIf Response = Windows.Forms.DialogResult.No Then
                    m_Logger.Debug("User chose not to restore SQL data")
                    RestoreSQLData = False

                    'Check if importing would cause a conflict with the loaded DB and abort if so
                    Dim ScaleInSQLDB As NetworkScale = SQLCEDatabaseFunctions.GetNetworkScales(False, False, False, False).FirstOrDefault

                    ' Only the first scale in the database is checked. It is assumed to represent
                    ' the whole network.
                    If Not ScaleInSQLDB Is Nothing Then
                        If ScaleInSQLDB.NetworkType.ToUpperInvariant <> ProjectType.ToUpperInvariant Then
                            ' An XM network is allowed to take an XT project. Any other type
                            ' mismatch stops the import, because keeping the data would leave
                            ' scales that do not match the project.
                            If Not (ScaleInSQLDB.NetworkType.ToUpperInvariant = "XM SERIES" AndAlso ProjectType.ToUpperInvariant = "XT SERIES") Then

                                m_Logger.Debug("SQL DB contains scales incompatible with the project being imported, cancelling import")

                                ABMessageBox.ShowNoTranslate(String.Format(Translate.GetScreenText("The project being imported is for {0} type scales " &
                                                                           "and it is incompatible with the {1} type scales that currently exist in the Network Centre. " & vbNewLine & vbNewLine &
                                                                           "Before this project can be imported you must delete the current scales, either manually or when importing select Yes to replace the totals and network data." & vbNewLine & vbNewLine &
                                                                           "NOTE: DELETING A SCALE WILL PERMANTLY DELETE ALL TOTALS FOR THAT SCALE. IF THE TOTALS ARE REQUIRED THEN PLEASE MAKE A BACKUP BEFORE RESTORING."),
                                                                            ProjectType, ScaleInSQLDB.NetworkType), Translate.GetScreenText("Warning"))
                                Return False
                            End If
                        End If
                    End If
                Else
                    Return False
                End If
            End If

            Using dlg As New DialogPleaseWait(0)
                dlg.TopMost = False
                dlg.Caption = Translate.GetScreenText("Importing...")

                ' The order of these items is fixed. ImportProjectOnThread reads them by index 0
                ' to 5 and casts each one, so adding or reordering an item means changing both
                ' places.
                Dim state As New List(Of Object)
                state.Add(FilenameToImport)
                state.Add(ProjectType)
                state.Add(ProjectVersion)
                state.Add(ConvertDuringImport)
                state.Add(RestoreSQLData)
                state.Add(dlg)

                ThreadPool.QueueUserWorkItem(Sub(tmpstate) ImportProjectOnThread(tmpstate), state)

                dlg.ShowDialog(owner)

            End Using

            ' The worker cannot show or raise errors to the caller directly, so its stored
            ' exception is rethrown here after the dialog has closed.
            If Not m_ImportError Is Nothing Then Throw m_ImportError

            'Check that the new project has now been opened and if so then shutdown the old project
            If Not IsNothing(CurrentProject) Then

                ' PreviousProject was captured before the worker replaced CurrentProject, so this
                ' deletes the project that was open before the import.
                If Not IsNothing(PreviousProject) Then

                    ScaleProjects.Delete(PreviousProject, True)
                End If

                MXSettings.App_LastOpenedProjectFilename = FilenameToImport
                MXSettings.SaveSettings()
                Return True
            Else
                Return False
            End If

        Catch
            Throw
        End Try

    End Function

    Friend Shared Function GetImportFilename(ByVal owner As IWin32Window, ByRef Filenname As String) As Boolean

        If String.IsNullOrEmpty(Filenname) Then
            Using file As New OpenFileDialog
                ' The export-for-config right also controls whether .mxi files may be imported.
                Dim CanImportMXI As Boolean = LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.ExportToMXi)

                If Not CanImportMXI Then
                    file.Filter = "MXBusiness (*.mxb)|*.mxb|Supported Files (*.mxb; *.mxtool; *.mxsbt)|*.mxb; *.mxtool; *.mxsbt"
                Else
                    file.Filter = "MXBusiness (*.mxb)|*.mxb|Supported Files (*.mxb; *.mxtool; *.mxsbt; *.mxi)|*.mxb; *.mxtool; *.mxsbt; *.mxi"
                End If
                file.Title = Translate.GetScreenText("Import Project")
                If file.ShowDialog(owner) = Windows.Forms.DialogResult.OK Then
                    Filenname = file.FileName

                    ' The filter only guides the user, who can still type any file name. So the
                    ' extension is checked again against the user's rights.
                    If IO.Path.GetExtension(Filenname).ToLowerInvariant = ".mxi" And CanImportMXI = False Then
                        ABMessageBox.Show("MXI projects cannot be imported as you do not have the sufficient rights.", "Limited Rights", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If

                    Return True
                End If
            End Using
        Else
            Return IO.File.Exists(Filenname)
        End If

    End Function

    Friend Shared Function IsProjectSupported(Filename As String, ByRef ScaleType As String, ByRef ScaleVersion As String, Optional ByRef CustomerName As String = "", Optional ByRef ProjectName As String = "") As Boolean
        Dim mxprojNamespace As XNamespace = XNamespace.Get("urn:dormeto:project")
        Dim projectElementName As XName = mxprojNamespace.GetName("project")
        Dim scaleName As XName = mxprojNamespace.GetName("scale")
        Dim versionName As XName = mxprojNamespace.GetName("version")
        Dim customerElementName As XName = mxprojNamespace.GetName("customer")
        Dim nameName As XName = mxprojNamespace.GetName("name")


        Try
            Dim UnzipTempFilename As String = System.IO.Path.GetTempPath()

            'Read the project file and if see if the version that created it is compatible
            Using zip As ZipFile = ZipFile.Read(Filename)

                For Each e As ZipEntry In zip

                    ' Only entries that resolve inside the temp folder are extracted. A name such
                    ' as "..\..\x\Project.xml" would otherwise be written outside it.
                    If e.FileName.Contains("Project.xml") AndAlso IsPathInsideFolder(UnzipTempFilename, e.FileName) Then
                        e.Extract(UnzipTempFilename, ExtractExistingFileAction.OverwriteSilently)

                        Dim ProjDoc As XDocument = XDocument.Load(String.Format("{0}\{1}", UnzipTempFilename, e.FileName))

                        'Check project version is supported
                        If Not Project.IsProjectCompatible(ProjDoc) Then
                            ' The loop stops at the first matching entry whether or not it is
                            ' compatible. An incompatible project leaves ScaleType and
                            ' ScaleVersion as passed in, and the lookup below then decides the
                            ' result.
                            Exit For
                        Else
                            ScaleType = ProjDoc.Elements(projectElementName).Elements(scaleName).Value
                            ScaleVersion = ProjDoc.Elements(projectElementName).Elements(versionName).Value
                            CustomerName = ProjDoc.Elements(projectElementName).Elements(customerElementName).Value
                            ProjectName = ProjDoc.Elements(projectElementName).Elements(nameName).Value

                            'Make sure the file is released before the delete happens
                            ProjDoc = Nothing

                            'Remove the extract file from disc
                            System.IO.File.Delete(String.Format("{0}\{1}", UnzipTempFilename, e.FileName))
                            Exit For
                        End If

                    End If
                Next

            End Using

            ' Try the current version number first, then the legacy number. On a legacy match
            ' ScaleVersion is rewritten below to the current Version, so callers always receive
            ' the current form.
            Dim FoundType As String = ScaleType, FoundVersion As String = ScaleVersion
            Dim ScaleExists As Database_Editor.Scale = Database_Editor.SupportedScales.Scale.Where(Function(w) w.Type = FoundType And w.Version = FoundVersion).FirstOrDefault
            If ScaleExists Is Nothing Then
                ScaleExists = Database_Editor.SupportedScales.Scale.Where(Function(w) w.Type = FoundType And w.LegacyVersion = FoundVersion).FirstOrDefault
            End If

            If Not ScaleExists Is Nothing Then

                'Only need to convert a project if was saved with a version thats not "Supported" OR not the latest version (if possible will always convert
                'up to latest as its always better to do this). Supported version can be as low as the Convertable version but conversion only version can be 
                'imported and converted.
                If ScaleExists.Supported And Not ScaleExists.ConversionOnly Then
                    ScaleVersion = ScaleExists.Version
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As IncompatibleProjectException
            Throw

        Catch ex As ZipException
            m_Logger.Error(ex)
            Throw New ApplicationException(ex.Message)

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
            Return False
        End Try

    End Function

    Private Shared Function IsPathInsideFolder(Folder As String, EntryName As String) As Boolean
        Dim BaseFull As String = Path.GetFullPath(Folder)
        ' The trailing separator stops sibling folders from matching on the prefix. Without it,
        ' "C:\Temp2\a" would start with "C:\Temp".
        If Not BaseFull.EndsWith(Path.DirectorySeparatorChar.ToString) Then BaseFull &= Path.DirectorySeparatorChar
        Dim TargetFull As String = Path.GetFullPath(Path.Combine(BaseFull, EntryName))
        ' The comparison ignores case because Windows paths are not case-sensitive.
        Return TargetFull.StartsWith(BaseFull, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Sub ImportProjectOnThread(state As List(Of Object))

        Dim ProjectFilename As String = CType(state(0), String)
        Dim ScaleType As String = CType(state(1), String)
        Dim ScaleVersion As String = CType(state(2), String)
        Dim ConvertDuringImport As Boolean = CType(state(3), Boolean)
        Dim RestoreSQLData As Boolean = CType(state(4), Boolean)
        Dim DlgWait As DialogPleaseWait = CType(state(5), DialogPleaseWait)

        Try

            'Close the current project if there is one
            If Not IsNothing(CurrentProject) Then
                ' If the close fails, the project is unlocked and dropped anyway, so the import
                ' can still replace it.
                If CurrentProject.Close(False) Then
                    Try
                        ' A failed delete is only logged, so the import still goes ahead.
                        ScaleProjects.Delete(CurrentProject, True)
                        CurrentProject = Nothing
                    Catch ex As Exception
                        m_Logger.Debug(ex.Message)
                    End Try
                Else
                    'Project failed to close but a issue occured with the closure so the closure method will already have written an error
                    'to the UI
                    CurrentProject.UnLockProject()
                    CurrentProject = Nothing
                End If
            End If

            CurrentProject = ScaleProjects.Import(ProjectFilename, RestoreSQLData, False)

            If Not Globals.MRUProjectManager Is Nothing Then
                MRUProjectManager.Add(ProjectFilename, False)
            End If

            If Not CurrentProject Is Nothing Then

                'If asked to convert then do this before opening the project (Only open once)
                If ConvertDuringImport Then
                    ' Convert before the first Open so the project is opened only once, already in
                    ' the target type and version.
                    GalleNix.Common.SetWaitDialogCaption(DlgWait, Translate.GetScreenText("Converting..."))
                    Projects.ConvertProject(CurrentProject, ScaleType, ScaleVersion, False)
                End If

                'All networked scales will be added to the project automatically
                GalleNix.Common.SetWaitDialogCaption(DlgWait, Translate.GetScreenText("Loading..."))
                CurrentProject.Open(False)


                'Convert the scales so that they match the project which they have been imported with
                ConvertScales(DlgWait)

            End If

        Catch ex As Exception
            m_ImportError = ex
            m_Logger.Error(ex)
        Finally
            CloseDialog(DlgWait)
        End Try

    End Sub

    Private Shared Sub ConvertScales(byref WaitDialog As DialogPleaseWait)

        Dim NetworkedScales As List(Of NetworkScale) = SQLCEDatabaseFunctions.GetNetworkScales(True, False)

        'If there are networked scales then see if the version is incorrect and if so convert
        If NetworkedScales.Count > 0 Then

            Dim SampleNetworkedScale As NetworkScale = NetworkedScales.First
            ' The first networked scale stands for all of them. Its type and version name the
            ' capability file. For example, "XT Series" and "3.1" give "XT Series_3.1.xml" in the
            ' capability folder.
            If (SampleNetworkedScale.NetworkVersion <> CurrentProject.Version) Then

                Dim DBDirect As String = Projects.Default_DatabaseCapabilityLocation
                Dim CapabilityFn As String = String.Format("{0}_{1}.xml", SampleNetworkedScale.NetworkType, SampleNetworkedScale.NetworkVersion)
                Dim CapabilityFullFilename As String = Path.Combine(DBDirect, CapabilityFn)

                SetWaitDialogCaption(WaitDialog, Translate.GetScreenText("Converting Scales..."))
                Database_Editor.DBE_Actions.ConvertNetworkScales(CapabilityFullFilename)
            End If
        End If

    End Sub

    Friend Shared Sub ConvertProject(owner As IWin32Window, ByRef ProjectToConvert As Project, ShowProgress As Boolean)

        ' XM 1.1 projects cannot be converted either up or down.
        If ProjectToConvert.Scale.ToUpperInvariant = "XM SERIES" And ProjectToConvert.Version = "1.1.0.0" Then
            Throw New ApplicationException("Upgrading/Downgrading to/from XM 1.1 is not supported")
        End If

        ' Editors must close first so that no unsaved edits are lost or overwritten by the
        ' conversion. If any editor refuses, nothing happens.
        If EditorManager.CloseOpenEditors() = False Then
            Exit Sub
        End If

        Using dlg As New DialogSelectVersion("", ProjectToConvert.Scale, ProjectToConvert.Version, DialogSelectVersion.DialogModeEnum.Converting)

            If dlg.ShowDialog(owner) <> DialogResult.OK Then
                Exit Sub
            End If

            ' Choosing the project's current type and version does nothing.
            If dlg.ScaleType = ProjectToConvert.Scale And dlg.ScaleVersion = ProjectToConvert.Version Then
                Exit Sub
            End If

            ' The open state is recorded before converting so it can be restored afterwards. A
            ' project that was open becomes CurrentProject again.
            Dim wasOpen As Boolean = ProjectToConvert.IsOpen

            Projects.ConvertProject(ProjectToConvert, dlg.ScaleType, dlg.ScaleVersion, ShowProgress)

            'Warn the user of changes and potential to affect report design etc
            Using ConversionReport As New DialogLogViewer
                With ConversionReport
                    .Width = 700
                    .Height = 500
                    .ShowDialog(GetCurrentModalDialog, ProjectToConvert.ConversionReport)
                End With
            End Using

            If wasOpen Then
                ProjectToConvert.Open()
                CurrentProject = ProjectToConvert
            Else
                ProjectToConvert.Close()
            End If

        End Using

    End Sub

    ''' <summary>
    ''' Will take the file (Back-up) name and create a temp up with the media removed. Returns a string which will be the path to the temp file
    ''' </summary>
    Friend Shared Function RemoveMediaFromBackup(Filename As String) As String
        ' GetTempPath ends with a separator, so plain concatenation gives a valid path. Any
        ' earlier temp copy with the same name is overwritten. The source backup is never
        ' modified.
        Dim TempFilename As String = String.Format("{0}{1}", Path.GetTempPath, System.IO.Path.GetFileName(Filename))

        m_Logger.DebugFormat("Copying project {0} to {1}", Filename, TempFilename)

        System.IO.File.Copy(Filename, TempFilename, True)

        Dim TotalRemoved As Int64

        Using zip As ZipFile = ZipFile.Read(TempFilename)

            m_Logger.Debug("Removing media from " + TempFilename)

            ' ToList takes a copy of the list so entries can be removed from the zip without
            ' changing the collection being looped over. The prefix match is case-sensitive and
            ' uses forward slashes, as zip entry names do.
            Dim entries As List(Of Ionic.Zip.ZipEntry) = zip.Entries.Where(Function(w) w.IsDirectory = False And w.FileName.StartsWith("Data/Media/")).ToList

            For x As Integer = 0 To entries.Count - 1

                Dim entry As Ionic.Zip.ZipEntry = entries(x)

                zip.RemoveEntry(entry.FileName)

                ' This counts compressed sizes, so the total is the saving in the backup file, not
                ' the size of the media once unpacked.
                TotalRemoved += entry.CompressedSize

                m_Logger.TraceFormat("  Size - {0} : Removed - {1}", GalleNix.Common.GetFormattedBytesSize(entry.CompressedSize), entry.FileName)
            Next

            'Save the temp copy without the media files
            zip.Save()

        End Using

        m_Logger.DebugFormat("Total removed - {0} Bytes", GalleNix.Common.GetFormattedBytesSize(TotalRemoved))


        ' The caller owns the temp copy and must delete it when finished.
        Return TempFilename
    End Function

End Class
