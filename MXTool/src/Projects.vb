Imports System.Linq.Enumerable
Imports GalleNix
Imports Database_Editor
Imports Localisation

Imports System.Windows.Threading
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports System.Threading
Imports log4net
Imports System.IO.Compression
Imports System.Text
Imports Database
Imports JobManager

Public Class Projects

    Private ReadOnly m_Projects As BindingList(Of Project)
    Public Const ProjectFileName As String = "Project.xml"
    ''' <summary>
    ''' These paths start with a backslash and are concatenated onto a project location that has no
    ''' trailing separator. Directory_Cap is the only one that also ends with a separator.
    ''' </summary>
    Public Const Directory_Cap As String = "\Capabilities\"
    Public Const Directory_Cap_Database As String = "\Capabilities\Database"
    Public Const Directory_Cap_Keyboards As String = "\Capabilities\Keyboard Designer"
    Public Const Directory_Cap_Label_Printers As String = "\Capabilities\Label Designer\Printers"
    Public Const Directory_Cap_Label_Scales As String = "\Capabilities\Label Designer\Scales"
    Public Const Directory_Data As String = "\Data"
    Public Const Directory_Database As String = "\Data\Database"
    Public Const Directory_Database_Customisations As String = "\Data\Database\Customisations"
    Public Const Directory_Keyboards As String = "\Data\Keyboards"
    Public Const Directory_Labels As String = "\Data\Labels"
    Public Const Directory_Stationery As String = "\Data\Labels\Stationery"
    Public Const Directory_RemotecontrolScripts As String = "\Data\Scripts"
    Public Const Directory_AuditLocation As String = "\Data\Audit"
    Public Const Directory_MediaLocation As String = "\Data\Media"
    Public Const Directory_MediaLocationImages As String = "\Data\Media\Images"
    Public Const Directory_MediaLocationVideos As String = "\Data\Media\Videos"
    Public Const Directory_MediaLocationSounds As String = "\Data\Media\Sounds"
    Public Const Directory_Totals As String = "\Data\Totals"
    Public Const Directory_SQLBackup As String = "\SQLBackup"

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(Projects))

    Friend Shared ReadOnly Default_DatabaseCapabilityLocation As String = ApplicationLocation & "\Scales" & "\Capabilities\Database\"
    Private Shared ReadOnly m_Default_KeyboardCapabilityLocation As String = ApplicationLocation & "\Scales" & "\Capabilities\Keyboard Designer\"
    Private Shared ReadOnly m_Default_LabelCapabilityLocation As String = String.Format("{0}\Scales{1}", ApplicationLocation, "\Capabilities\Label Designer\Scales")
    Private Shared ReadOnly m_Default_PrinterCapabilityLocation As String = String.Format("{0}\Scales{1}", ApplicationLocation, "\Capabilities\Label Designer\Printers")
    Private Shared ReadOnly m_Default_Data_Keyboards As String = ApplicationLocation & "\Resources\Default Data\%COUNTRY%\Keyboards"
    Private Shared ReadOnly m_Default_Data_Labels As String = ApplicationLocation & "\Resources\Default Data\%COUNTRY%\Labels"
    Sub New()
        m_Projects = New BindingList(Of Project)
    End Sub

    Public Shared ReadOnly Property Location As String
        Get
            Return ProjectsLocation
        End Get
    End Property

    Public Sub GetProjects()
        'This gets the projects in the Projects directory
        If Not System.IO.Directory.Exists(ProjectsLocation) Then System.IO.Directory.CreateDirectory(ProjectsLocation)
        Dim Root As New System.IO.DirectoryInfo(ProjectsLocation)
        Dim NewProject As Project
        ' The list is rebuilt from disk on each call. Folders without a Project.xml are logged and
        ' skipped; other load errors propagate.
        m_Projects.Clear()
        For Each D As IO.DirectoryInfo In Root.GetDirectories
            Try
                NewProject = New Project(String.Format("{0}\{1}", D.FullName, ProjectFileName), D.FullName, False)
                m_Projects.Add(NewProject)
            Catch ex As System.IO.FileNotFoundException
                m_Logger.Error("Directory exists without a project " + D.FullName)
                m_Logger.Error(ex)
            End Try
        Next
    End Sub

    Public Shared Function GetMXBusinessProject(Optional Location As String = Nothing) As Project

        GetMXBusinessProject = Nothing
        If String.IsNullOrEmpty(Location) Then Location = ProjectsLocation
        m_Logger.Debug("ProjectsLocation = " + Location)
        If Not System.IO.Directory.Exists(Location) Then
            m_Logger.Debug("Creating = " + Location)
            System.IO.Directory.CreateDirectory(Location)
        End If
        Dim Root As New System.IO.DirectoryInfo(Location)
        Dim NewProject As Project
        ' Returns the first subfolder that loads as a project, in whatever order GetDirectories
        ' lists them, or Nothing when none does.
        For Each D As System.IO.DirectoryInfo In Root.GetDirectories()
            Try
                m_Logger.Debug("ProjectDirectory = " + D.FullName)
                NewProject = New Project(String.Format("{0}\{1}", D.FullName, ProjectFileName), D.FullName, False)
                m_Logger.Debug("Project found = " + NewProject.ProjectName)
                GetMXBusinessProject = NewProject
                Exit For
            Catch ex As System.IO.FileNotFoundException
                m_Logger.Error("Directory exists without a project " + D.FullName)
                m_Logger.Error(ex)
            End Try
        Next
    End Function

    ''' <summary>
    ''' Creates a new project
    ''' </summary>
    ''' <param name="Name"></param>
    ''' <param name="ScaleType"></param>
    ''' <param name="Version"></param>
    ''' <param name="Temp"></param>
    ''' <param name="Customer">Customer name. (can be null or empty)</param>
    ''' <param name="LoadDefaults">load the default data after creating the project.</param>
    ''' <param name="MXiCategory"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' ScaleType and version will be validated against the tool's internal list of supported scales. As such, unless both items match a scale
    ''' entry in the Scale.xml configuration file(s) this function will fail.
    '''
    ''' Unlike all other operations in the MXTool, this will return a valid project or throw an exception. The project will be opened and in a
    ''' validated state at this point as no other operations are required. Thus, the ProjectValidated event is not triggered but the project
    ''' instance itself is returned. As part of this creation and validation processing the project will be (auto) saved. The project is still
    ''' open on exit.
    ''' </remarks>
    Public Overloads Function Create(Name As String, ScaleType As String, Version As String, Temp As Boolean, Customer As String, LoadDefaults As Boolean, MXiCategory As String) As Project
        Dim TargetScaleType As String
        Dim currentProject As Project

        ''This is a new project - validate the supplied scale & version.
        TargetScaleType = SupportedScales.GetAliasBasedOnScaleType(ScaleType)

        'Check that a project doesn't already exist with this name
        If ExistingProject(Name, Customer) Then Throw New ApplicationException(Translate.GetScreenText("A Project with the supplied name already exists. Project names must be unique"))

        Dim newProject As Project = Nothing
        Dim ProjectLoc As String
        If Not Temp Then
            ' The folder name uses the product name and clock ticks, so projects with the same
            ' name never share a folder.
            ProjectLoc = String.Format("{0}\{1} - {2}", ProjectsLocation, Application.ProductName, Now.Ticks)
        Else
            ' A temporary project lives under its own name and that folder is wiped first, so
            ' reusing a name replaces the old temporary folder.
            ProjectLoc = String.Format("{0}\{1}", TempLocation, Name)
        End If

        Try
            Dim NewProjectScale As Database_Editor.Scale = (From scl As Database_Editor.Scale In SupportedScales.Scale
                                            Where scl.Type = TargetScaleType And scl.Version = Version).FirstOrDefault
            ' The scale lookup uses the alias of ScaleType together with the exact Version.
            If NewProjectScale Is Nothing Then
                Throw New UnsupportedScaleException(TargetScaleType, Version)
            End If

            'Create the directories necessary for a project
            If Temp Then
                'Make sure that we are creating an empty working directory
                If System.IO.Directory.Exists(ProjectLoc) Then System.IO.Directory.Delete(ProjectLoc, True)
            End If

            'Create directories
            System.IO.Directory.CreateDirectory(ProjectLoc & Directory_Cap_Database)
            System.IO.Directory.CreateDirectory(ProjectLoc & Directory_Database)
            System.IO.Directory.CreateDirectory(ProjectLoc & Directory_Database_Customisations)

            'Copy capibility files
            Dim Regex = String.Format("^{0}_{1}\.xml$", TargetScaleType.Replace(" ", "\ "), Version)
            Projects.CopyCapabilityFiles(Regex, Default_DatabaseCapabilityLocation, ProjectLoc & Projects.Directory_Cap_Database)

            'Create directories
            System.IO.Directory.CreateDirectory(ProjectLoc & Directory_Cap_Keyboards)
            System.IO.Directory.CreateDirectory(ProjectLoc & Directory_Keyboards)

            'Copy keyboard capabilities
            Regex = String.Format("^{0}_.+?_{1}_.+?\.xml$", TargetScaleType.Replace(" ", "\ "), NewProjectScale.KeyboardVersion)
            Projects.CopyCapabilityFiles(Regex, m_Default_KeyboardCapabilityLocation, ProjectLoc & Projects.Directory_Cap_Keyboards)

            'Copy default designs
            If LoadDefaults Then
                'copy generic ones first.
                Regex = String.Format("^{0}_.*?_{1}.kbd$", TargetScaleType.Replace(" ", "\ "), NewProjectScale.KeyboardVersion)
                Dim DefaultDataLoc = m_Default_Data_Keyboards.Replace("%COUNTRY%", "Default")
                Projects.CopyDefaultDesigns(Regex, DefaultDataLoc, ProjectLoc & Projects.Directory_Keyboards)

                'copy country specific ones last (these will overwrite any generic ones copied above)
                Dim currentCountry As String = MXSettings.Project_Country
                ' An empty country setting copies only the generic designs.
                If currentCountry <> "" Then
                    DefaultDataLoc = m_Default_Data_Keyboards.Replace("%COUNTRY%", currentCountry)
                    Projects.CopyDefaultDesigns(Regex, DefaultDataLoc, ProjectLoc & Projects.Directory_Keyboards)
                End If
            End If

            'Create directories
            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_Cap_Label_Printers)
            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_Cap_Label_Scales)
            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_Labels)
            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_Stationery)

            'Copy a stationery file
            System.IO.File.Copy(m_Default_Data_Labels.Replace("%COUNTRY%", "Default") & String.Format("\Stationery\Stationery_{0}.xml", TargetScaleType.ToUpperInvariant),
            String.Format("{0}{1}\Stationery.xml", ProjectLoc, Directory_Stationery))

            'Copy label printer capability files
            Regex = String.Format("^{0}.+?\.xml$", TargetScaleType.Replace(" ", "\ "))
            Projects.CopyCapabilityFiles(Regex, m_Default_PrinterCapabilityLocation, ProjectLoc & Projects.Directory_Cap_Label_Printers)

            'Copy label capability files
            Regex = String.Format("^{0}_{1}\.xml$", TargetScaleType.Replace(" ", "\ "), NewProjectScale.LabelVersion)
            Projects.CopyCapabilityFiles(Regex, m_Default_LabelCapabilityLocation, ProjectLoc & Projects.Directory_Cap_Label_Scales)

            'Copy default designs
            If LoadDefaults Then
                'copy the generic ones first
                Dim DefaultDataLoc As String
                Regex = String.Format("^{0}_.*?_{1}.awx$", TargetScaleType.Replace(" ", "\ "), NewProjectScale.LabelVersion)
                DefaultDataLoc = m_Default_Data_Labels.Replace("%COUNTRY%", "Default")
                Projects.CopyDefaultDesigns(Regex, DefaultDataLoc, ProjectLoc & Projects.Directory_Labels)

                'copy the country specific ones last.
                Dim currentCountry As String = MXSettings.Project_Country
                If currentCountry <> "" Then
                    DefaultDataLoc = m_Default_Data_Labels.Replace("%COUNTRY%", currentCountry)
                    Projects.CopyDefaultDesigns(Regex, DefaultDataLoc, ProjectLoc & Projects.Directory_Labels)
                End If
            End If

            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_RemotecontrolScripts)
            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_AuditLocation)
            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_MediaLocation)
            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_MediaLocationImages)
            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_MediaLocationVideos)
            System.IO.Directory.CreateDirectory(ProjectLoc & Projects.Directory_MediaLocationSounds)

            ' The order matters. The project file is saved before Open, the database is created
            ' only after file locations are updated, and Close is called before the project is
            ' listed.
            newProject = New Project(Name, ScaleType, Version, ProjectLoc, Customer, MXiCategory, Temp)
            newProject.Save()

            'Make sure project is openable - note it's auto-saved within Open.
            newProject.Open(False)
            newProject.UpdateFileLocations(False, True)
            newProject.CreateDatabase(LoadDefaults)
            newProject.Close(False)

            ' The project is listed only after every step has succeeded.
            m_Projects.Add(newProject)

            'Sucessful exit point...
            currentProject = newProject

        Catch ex As Exception
            ' On any failure the partly created folder is removed. ApplicationExceptions keep
            ' their own message; others are wrapped as "Cannot create project".
            If Not IsNothing(newProject) Then newProject.Close(False)
            If System.IO.Directory.Exists(ProjectLoc) Then System.IO.Directory.Delete(ProjectLoc, True)
            If TypeOf ex Is ApplicationException Then
                Throw
            Else
                Throw New ApplicationException(Translate.GetScreenText("Cannot create project"), ex)
            End If
        End Try

        Return currentProject
    End Function

    ' temporary method to check project conversion problems
    ' requires curent VM executable to be running while converting the project.
    Private Shared Sub dumpOpenFileHandles(prefix As String)
        ' internet says arguments for handle.exe is -a -p {VM process id}
        ' {VM process is} can be replace with {VM executable name} if we want
        'to capture all open files for all the VMs.
        Dim s As String
        If Not IO.File.Exists("handle.exe") Then Exit Sub
        Dim p As New Process
        p.StartInfo.FileName = "handle.exe"
        p.StartInfo.Arguments = "/accepteula -p testharness.exe"
        p.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardOutput = True
        p.Start()
        s = p.StandardOutput.ReadToEnd()
        m_Logger.ErrorFormat("=========HANDLE:{0}========", prefix)
        m_Logger.Error(s)
        m_Logger.ErrorFormat("=========END-HANDLE:{0}========", prefix)
        p.WaitForExit()
    End Sub

    ''' <summary>
    ''' Converts all the items in a project from one version to another
    ''' </summary>
    ''' <param name="worker"></param> This worker has both ReportProgress=True and CancellationPending=True
    ''' <param name="projectToConvert"></param>
    ''' <param name="targetScaleType"></param>
    ''' <param name="targetVersion"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' Supplying CancellationPending=True on the worker implies that cancellation is supported - if cancellation has already been requested then the
    ''' project conversion will be skipped. However, once conversion has started it will always run to completion with no further checks for cancel.
    ''' </remarks>
    Friend Overloads Shared Function ConvertProjectOnThead(worker As System.ComponentModel.BackgroundWorker, projectToConvert As Database.IProject, targetScaleType As String,
                                   targetVersion As String) As Database_Editor.ConversionBase.conversionResult
        ' Only a concrete Project can be converted; any other IProject implementation throws.
        If TypeOf projectToConvert Is Project Then
            Return ConvertProjectInternal(worker, DirectCast(projectToConvert, Project), targetScaleType, targetVersion)
        Else
            Throw New InvalidCastException("ConvertProjectOnThead: could not convert supplied project interface into a project instance.")
        End If
    End Function

    ''' <summary>
    ''' Public API to convert projects interactively to the user. Public equivalent of internal
    ''' Sub with matching name. This function runs the conversion on a background thread and blocks UI if progress is
    ''' requested, otherwise the function does not return until complete.
    ''' </summary>
    ''' <param name="ProjectToConvert"></param>
    ''' <param name="TargetScaleType"></param>
    ''' <param name="TargetVersion"></param>
    ''' <param name="ShowProgress"></param>
    ''' <returns></returns>
    ''' <remarks>This function WILL always BLOCK until the project conversion is complete regardless of the value of <paramref name="ShowProgress"/>.
    ''' If this function is called when in a BLOCKING dialog, then the background thread will use that dialog's window handle for modality purposes, otherwise
    ''' it will not set a specific owner for the dialog if multiple main windows are shown.</remarks>
    Public Overloads Shared Function ConvertProject(
                                   ProjectToConvert As Project,
                                         TargetScaleType As String,
                                         TargetVersion As String, ShowProgress As Boolean) As Database_Editor.ConversionBase.conversionResult
        Dim runner As New ProjectConversionRunner()
        Return runner.Run(ProjectToConvert, TargetScaleType, TargetVersion, ShowProgress)
    End Function

    '''this method is expected to run on a background thread to avoid blocking the UI when running in progress modeectly in the UI.
    Private Overloads Shared Function ConvertProjectInternal(bw As System.ComponentModel.BackgroundWorker, ProjectToConvert As Project,
                                   TargetScaleType As String, TargetVersion As String) As Database_Editor.ConversionBase.conversionResult
        ''Convert
        '       1 - Database
        '       2 - Label files & capabilities
        '            Convert the capabilities
        '            Set the version in the project
        '            Set the version on the labels
        '       3 - Keyboard files & capabilities
        Dim ConversionProblems = New Dictionary(Of String, List(Of String))
        Dim itemIndex As Integer
        Dim progress As Integer
        Dim OldFilesToDelete = New List(Of String)
        Dim OldFilesToAdd = New List(Of String)
        Dim NewFilesToRename = New List(Of String)
        Dim reportSummaryFileName As String = Nothing

        Dim overallConversionResult As ConversionBase.conversionResult = ConversionBase.conversionResult.Success

        Try
            'Check that the project exists
            Dim TargetScaleTypeName As String = TargetScaleType.Replace("XT", "XM")
            ' An XT target is looked up under its XM name, but the project is saved below with
            ' TargetScaleType as passed.
            Dim NewProjectScale As Database_Editor.Scale = (From scl As Database_Editor.Scale In SupportedScales.Scale
                                            Where scl.Type = TargetScaleTypeName And scl.Version = TargetVersion).FirstOrDefault
            If NewProjectScale Is Nothing Then
                Throw New UnsupportedScaleException(TargetScaleTypeName, TargetVersion)
            End If
            Dim OldProjectScale As Database_Editor.Scale = (From scl As Database_Editor.Scale In SupportedScales.Scale
                                            Where scl.Type = ProjectToConvert.Scale And scl.Version = ProjectToConvert.Version).FirstOrDefault
            If OldProjectScale Is Nothing Then
                Throw New UnsupportedScaleException(ProjectToConvert.Scale, ProjectToConvert.Version)
            End If

            ProjectToConvert.Open(False)

            ProjectToConvert.ConversionReport = ""

            ' The report is named after the first database design's file, so a project without one
            ' fails here. reportSummaryFileName then stays Nothing and the Finally block writes no
            ' report.
            reportSummaryFileName = ProjectToConvert.DatabaseDesigns.Item(0).Filename & ".Conversion"

            Dim LatestReport As New IO.FileInfo(reportSummaryFileName)
            ' The Finally block appends to this file, so any old report is removed first. A failed
            ' delete is only logged, and the new text is then appended after the old.
            If LatestReport.Exists Then
                Try
                    LatestReport.Delete()
                Catch ex As Exception
                    m_Logger.Error("Exception while trying to delete old report file")
                End Try
            End If

            ' Each design gets an equal whole-number share of 100, rounded by Math.Round's
            ' banker's rounding. With 1 database, 2 label and 4 keyboard designs, 100 / 7 = 14.29
            ' gives 14 and the bar ends at 98. With 1 + 0 + 7 = 8, 12.5 rounds to 12 and the bar
            ' ends at 96. With 6 designs, 16.67 rounds to 17 and the bar reaches 102. The sum is
            ' at least 1 because Item(0) above already required a database design.
            itemIndex = Math.Round(100 / (ProjectToConvert.DatabaseDesigns.Count + ProjectToConvert.LabelDesigns.Count + ProjectToConvert.KeyboardDesigns.Count))

            '        1 - Database
            overallConversionResult = ConversionBase.andConversionResult(overallConversionResult, ConvertDatabase(bw, ProjectToConvert, ConversionProblems,
                                                                                                                 OldFilesToDelete, OldFilesToAdd, NewFilesToRename, progress, itemIndex,
                                                                                                                 NewProjectScale, OldProjectScale, TargetScaleTypeName, reportSummaryFileName))
            '       2 - Keyboards
            overallConversionResult = ConversionBase.andConversionResult(overallConversionResult, ConvertKeyboards(bw, ProjectToConvert, ConversionProblems,
                                                                                                               OldFilesToDelete, OldFilesToAdd, NewFilesToRename, progress, itemIndex,
                                                                                                               NewProjectScale, OldProjectScale, TargetScaleTypeName))

            '       3 - Labels & printers
            overallConversionResult = ConversionBase.andConversionResult(overallConversionResult, ConvertLabels(bw, ProjectToConvert, ConversionProblems,
                                                                                                            OldFilesToDelete, OldFilesToAdd, NewFilesToRename, progress, itemIndex,
                                                                                                            NewProjectScale, OldProjectScale, TargetScaleTypeName))

            '       4 - Rename stuff and save the project file
            'Record the new version (which we are converting to) in the project.
            ProjectToConvert.Scale = TargetScaleType
            ProjectToConvert.Version = TargetVersion
            ' The new scale and version are saved before any old file is deleted or converted file
            ' moved into place. Failures in those later steps only lower the returned result.
            ProjectToConvert.Save()

            '5 - Clean up old files (so that they can still be referred to)
            For Each fn As String In OldFilesToDelete
                ' A path in both lists is an old capability that a newly copied file with the same
                ' name has just overwritten. Deleting it would remove the new file.
                If Not OldFilesToAdd.Contains(fn) Then
                    Try
                        System.IO.File.Delete(fn)
                    Catch ex As Exception
                        ConversionBase.LogConversionException(fn, ex, ConversionProblems, "Deleting old files")
                        overallConversionResult = ConversionBase.andConversionResult(overallConversionResult, ConversionBase.conversionResult.ConversionFailed)
                    End Try
                End If
            Next
            '       6 - Rename the new (converted) files that have been modified.
            For Each fn As String In NewFilesToRename
                Try
                    ' Stripping the last extension gives the name being replaced, e.g.
                    ' "Design.kbd.converted" becomes "Design.kbd". getActualFileName supplies the
                    ' real source when the converter wrote "Design.kbd.converted.kbd" instead. The
                    ' old file is deleted first because File.Move does not overwrite.
                    Dim OldFile As String = fn.Substring(0, fn.Length - IO.Path.GetExtension(fn).Length)
                    If System.IO.File.Exists(OldFile) Then System.IO.File.Delete(OldFile)
                    System.IO.File.Move(getActualFileName(fn), OldFile)
                Catch ex As Exception
                    ConversionBase.LogConversionException(fn, ex, ConversionProblems, "Moving new files")
                    overallConversionResult = ConversionBase.andConversionResult(overallConversionResult, ConversionBase.conversionResult.PostConversionFileHandlingFailed)
                End Try
            Next

        Catch ex As Exception
            ConversionBase.LogConversionException("General", ex, ConversionProblems, "General")
            overallConversionResult = ConversionBase.andConversionResult(overallConversionResult, ConversionBase.conversionResult.PostConversionFileHandlingFailed)
            GalleNix.Common.ShowException(ex, Dialog_Exception, GetCurrentModalDialog)
        Finally
            If reportSummaryFileName IsNot Nothing Then
                ' We check error conditions here, but only dump problems if there were any.
                If ConversionProblems.Count > 0 AndAlso Not ConversionBase.DumpConversionProblems(reportSummaryFileName, ConversionProblems, "", IO.FileMode.Append) Then
                    overallConversionResult = ConversionBase.andConversionResult(overallConversionResult, ConversionBase.conversionResult.WarningsAndErrorForProjectConversion)
                End If
                'Add errors to the project
                System.IO.File.AppendAllText(reportSummaryFileName, String.Format("---------------------------{0}Overall result = {1}{0}---------------------------{0}", vbNewLine, overallConversionResult))
                'Move project error file to wher
                If System.IO.File.Exists(reportSummaryFileName) Then
                    ProjectToConvert.ConversionReport = System.IO.File.ReadAllText(reportSummaryFileName)
                End If
            End If
            ' This runs on every path, including when the unsupported-scale checks threw before
            ' the project was opened.
            ProjectToConvert.Close(False)
        End Try
        Return overallConversionResult
    End Function

    Private Shared Function getActualFileName(fileName As String) As String
        If Not System.IO.File.Exists(fileName) Then
            If System.IO.File.Exists(fileName & ".awx") Then
                fileName = fileName & ".awx"
            ElseIf System.IO.File.Exists(fileName & ".kbd") Then
                fileName = fileName & ".kbd"
            End If
        End If
        Return fileName
    End Function

    Private Shared Function ConvertDatabase(bw As System.ComponentModel.BackgroundWorker, ByRef ProjectToConvert As Project,
                                            ByRef ConversionProblems As Dictionary(Of String, List(Of String)), FilesToDelete As List(Of String),
                                            FilesAdded As List(Of String), FilesToRename As List(Of String),
                                            ByRef Progress As Integer, ProgressIncrement As Integer,
                                            NewScale As Database_Editor.Scale, OldScale As Database_Editor.Scale, TargetScaleType As String, reportFileName As String) As ConversionBase.conversionResult

        'Database
        '    Copy capability files
        Dim conversionResult As ConversionBase.conversionResult = ConversionBase.conversionResult.ConversionFailed
        Dim Regex As String
        Dim NewCapabilityFileName As String

        bw.ReportProgress(Progress, Translate.GetScreenText("Converting Database..."))

        Regex = String.Format("^{0}_{1}\.xml$", TargetScaleType.Replace(" ", "\ "), NewScale.Version)
        ' Returns the last matching file copied, or "" when none matched. That empty case is
        ' logged and thrown below, and the caller's catch records it as a general failure.
        NewCapabilityFileName = CopyCapabilityFiles(Regex, Default_DatabaseCapabilityLocation, ProjectToConvert.Location & Directory_Cap_Database, FilesAdded)


        If NewCapabilityFileName <> "" Then

            'Datanase
            '    Convert database
            '        do not have to worry about reports and their criteria as these are stored in the SQL
            '        need to worry about totals organisation/structure definitions and their configurations in SQL
            '        need capability files in SQL

            Dim FileName As String = ProjectToConvert.DatabaseDesigns.Item(0).Database.Filename & ".converted"

            '       Rename DB file
            conversionResult = DBE_Actions.Convert(ProjectToConvert.DatabaseDesigns.Item(0).Database, NewCapabilityFileName, FileName, MXSettings.App_LoadDefaultDataWhenConverting, reportFileName)
            ' The converted database is written beside the original and only renamed onto it in
            ' step 6 of ConvertProjectInternal.
            FilesToRename.Add(FileName)
            'Release the database & unload
            ProjectToConvert.DatabaseDesigns.Item(0).Close(False)

            'Remove data
            '       The database conversion changes the data
            For Each Capability As ICapabilityFile In ProjectToConvert.DatabaseCapabilities
                ' Capabilities are compared by file name only. The one with the new name was just
                ' overwritten by the copy and must be kept. Progress advances once per capability
                ' file, not per database design.
                If Not System.IO.Path.GetFileName(Capability.Filename).Equals(System.IO.Path.GetFileName(NewCapabilityFileName)) Then FilesToDelete.Add(Capability.Filename)
                Progress += ProgressIncrement
                bw.ReportProgress(Progress)
            Next

        Else
            Dim msg As String = String.Format("Could not find installed capability file for ScaleType='{0}' Version='{1}'", TargetScaleType, NewScale.Version)
            m_Logger.ErrorFormat("{0} Expression={1}", msg, Regex)
            ConversionBase.LogConversionException(msg, Nothing, ConversionProblems, "Database")
            ' The problem is recorded in ConversionProblems before throwing, so it still appears
            ' in the report once the caller catches this.
            Throw New ApplicationException(msg)
        End If

        Return conversionResult
    End Function

    '''Proances keyboards. Returns TRUE if OK (or no keyboards or no need to process), FALSE if problems encountered.
    Private Shared Function ConvertKeyboards(bw As System.ComponentModel.BackgroundWorker, ByRef ProjectToConvert As Project,
                                             ByRef ConversionProblems As Dictionary(Of String, List(Of String)), FilesToDelete As List(Of String),
                                             FilesAdded As List(Of String), FilesToRename As List(Of String),
                                             ByRef Progress As Integer, ProgressIncrement As Integer, NewScale As Database_Editor.Scale, OldScale As Database_Editor.Scale, TargetScaleType As String) As ConversionBase.conversionResult

        Dim kbdConvResult As ConversionBase.conversionResult = ConversionBase.conversionResult.Success

        bw.ReportProgress(Progress, Translate.GetScreenText("Converting Keyboards..."))

        ' MXC 3100 onwards handle different versions of MX keyboards within a project.
        '   We check if the target and project scale types are the same (for MX projects). If they are
        '   the same and:
        '       a) the keyboard version is not the same
        '       b) the either the old or the new project type is XSM
        '   we just copy default keyboards and so do not need to convert them (they should be alreay)
        '   uypaded (by restore later code)
        Dim bSkipConvert As Boolean =
            Not OldScale.TypeAlias = NewScale.TypeAlias ' not same type
        Dim bIsXSMProj As Boolean =
            OldScale.TypeAlias.ToUpperInvariant = "XSM SERIES" OrElse NewScale.TypeAlias.ToUpperInvariant = "XSM SERIES"
        ' Every keyboard design and capability is dropped only when the type alias changes and
        ' neither side is XSM. All other cases go to the per-design handling below.
        If bSkipConvert And Not bIsXSMProj Then

            'remove all current keyboards
            For Each Keyboard As KeyboardDesignFile In ProjectToConvert.KeyboardDesigns
                logObjectDelete(ConversionProblems, Keyboard)
                FilesToDelete.Add(Keyboard.Filename)
                ' Progress is only added up here and reported once, after the new capabilities are
                ' copied.
                Progress += ProgressIncrement
            Next
            ProjectToConvert.KeyboardDesigns.Clear()

            For Each Capability As ICapabilityFile In ProjectToConvert.KeyboardCapabilities
                FilesToDelete.Add(Capability.Filename)
            Next
            ProjectToConvert.KeyboardCapabilities.Clear()
            '    Copy capability files
            Dim Regex As String = String.Format("^{0}_.+?_{1}_.+?\.xml$", TargetScaleType.Replace(" ", "\ "), NewScale.KeyboardVersion)
            Projects.CopyCapabilityFiles(Regex, m_Default_KeyboardCapabilityLocation, ProjectToConvert.Location & Projects.Directory_Cap_Keyboards, FilesAdded)
            'Note - no need to load the default keyboard designs because new projects should come with them !
            ' We are not loading the defaults here because the capabilities for keyboards (in all cases) will always end up
            ' either:
            '   a) being copied from the MXB install directory to the project (MX to MX with no changes)
            '   b) upversioned from the MXB install directory to the project (MX to MX with minor changes)
            '   c) updated and upversioned in code from the project (MX to MX with major changes)
            'In all cases there will be project keyboard files and hence should have come with the default project data.
            ' The default project data should match the capabilities
            bw.ReportProgress(Progress)
        Else
            ' need to take care of MX XSM projects if possible here
            ' Also remember that in versions 3.00 and earlier, XS to/from XM projects were managed by MXB
            ' and in versions 3.00 and later, it is handled by the keyboard user utility NOT MXB
            ' which mans for this function we are only concerned with prpject conversions between different
            ' versions of the same type of MX (XM, XT or XS. XSM needed obviously for later versions of MXB)
            Dim Regex As String = String.Format("^{0}_.+?_{1}_.+?\.xml$", TargetScaleType.Replace(" ", "\ "), NewScale.KeyboardVersion)
            Projects.CopyCapabilityFiles(Regex, m_Default_KeyboardCapabilityLocation, ProjectToConvert.Location & Projects.Directory_Cap_Keyboards, FilesAdded)

            'Keyboards
            'Check for XM-XT and XTPlus-XSM pairs being upgraded in MXB
            If ProjectToConvert.Scale.Replace("XT", "XM") = TargetScaleType Or
                (ProjectToConvert.Scale.ToUpperInvariant = "XSM SERIES" And TargetScaleType.ToUpperInvariant = "XS SERIES") Or
                (ProjectToConvert.Scale.ToUpperInvariant = "M SERIES" And TargetScaleType.ToUpperInvariant = "XSM SERIES") Or
                (ProjectToConvert.Scale.ToUpperInvariant = "XS SERIES" And TargetScaleType.ToUpperInvariant = "XSM SERIES") Then
                '    Convert keyboard standard (identified by Name)
                '        Rename keyboard files
                '        Rename replacement tokens
                '        Rename database items
                Dim kbd As KeyboardDesignFile

                ' Only the scale pairs tested above are converted. For any other pair, every
                ' keyboard design is dropped in the Else branch below.
                For Each kbd In ProjectToConvert.KeyboardDesigns
                    Try

                        Dim NewCapabilityFileName As String
                        If TargetScaleType.ToUpperInvariant = "XM SERIES" Then
                            ' The first Replace moves a legacy "XM Series_XX_1000" name to the new
                            ' keyboard version. The second maps the old keyboard version to the
                            ' new type alias and version. Only XM targets have their keyboard
                            ' references truncated.
                            NewCapabilityFileName = kbd.CapabilityFileName.Replace("XM Series_XX_1000", "XM Series_XX_" & NewScale.KeyboardVersion)
                            NewCapabilityFileName = NewCapabilityFileName.Replace("XM Series_XX_" & OldScale.KeyboardVersion, String.Format("{0}_XX_{1}", NewScale.TypeAlias, NewScale.KeyboardVersion))
                            ' only truncate on change from MX to  XM
                            kbd.TruncateKeyboardReferences(TargetScaleType, NewScale.Version, NewCapabilityFileName, ConversionProblems)
                        Else
                            ' Other targets only swap the alias and keyboard version around
                            ' "_UK_". If the name holds neither, it stays unchanged and the
                            ' existence check below decides what happens to the design.
                            NewCapabilityFileName = kbd.CapabilityFileName.Replace(String.Format("{0}_UK_{1}", OldScale.TypeAlias, OldScale.KeyboardVersion),
                                                                                   String.Format("{0}_UK_{1}", NewScale.TypeAlias, NewScale.KeyboardVersion))
                        End If
                        ' A keyboard whose new capability file is not in place is not converted;
                        ' it is logged and queued for deletion.
                        If System.IO.File.Exists(NewCapabilityFileName) Then
                            Dim NewDesignFileName As String = kbd.Filename & ".converted"
                            Dim reportFileName As String = String.Format("{0}\{1}.creport.html", ProjectToConvert.Location, IO.Path.GetFileName(kbd.Filename))
                            Dim status As ConversionBase.conversionResult
                            Dim keyboardConverted As Boolean = EditorManager.ConvertKeyboard(
                                    kbd.Filename,
                                    NewCapabilityFileName,
                                    NewDesignFileName,
                                    reportFileName
                                    )
                            If Not keyboardConverted Then status = ConversionBase.conversionResult.ConversionFailed Else status = ConversionBase.conversionResult.Success
                            ' Queued for renaming even when the conversion failed.
                            FilesToRename.Add(NewDesignFileName)
                            ' look at the report and check if there are any errors.
                            If status = ConversionBase.conversionResult.Success Then
                                ' The HTML report can downgrade a success. A substitution-code
                                ' failure, or a centred three-column row without "Not Available",
                                ' fails the design. Alternate rows without "Not Available" only
                                ' give a warning. A missing report leaves the result as the
                                ' converter returned it.
                                If IO.File.Exists(reportFileName) Then
                                    Dim reportContent As String = IO.File.ReadAllText(reportFileName)
                                    'fail the conversion if substitution codes could not be converted
                                    If reportContent.Contains("Failed to convert substitution code") OrElse
                                       (reportContent.Contains("align='center' colspan='3'") And
                                        Not reportContent.Contains("Not Available")) Then
                                        status = ConversionBase.conversionResult.ConversionFailed
                                    ElseIf reportContent.Contains("class='altRowStyle'") And
                                           Not reportContent.Contains("Not Available") Then
                                        status = ConversionBase.conversionResult.WarningsAndErrorForProjectConversion
                                    End If
                                End If
                            End If
                            ' record any problems encountered
                            If status <> ConversionBase.conversionResult.Success Then
                                Dim tableErrors As List(Of String)
                                Dim msg As String = String.Format("Keyboard '{0}'[{1}] had {3} during conversion. See {2} for details.", kbd.Name, kbd.ID, reportFileName, status.ToString())
                                tableErrors = ConversionBase.getErrorListForTable(ConversionProblems, "Keyboard")
                                tableErrors.Add(msg)
                            End If

                            kbdConvResult = ConversionBase.andConversionResult(kbdConvResult, status)

                            ' Refresh and then point the design at the converted file, so the XM
                            ' and XSM fix-ups below save into the .converted copy and not the
                            ' original. Step 6 of ConvertProjectInternal later moves that copy
                            ' over the original name, which is why the move has to come after this
                            ' loop.
                            kbd.Refresh()
                            kbd.Filename = getActualFileName(NewDesignFileName)

                            If TargetScaleType.ToUpperInvariant = "XM SERIES" Then
                                kbd.SetKeyBorderColoursAfterConversion()
                                ' Version strings lose their dots and are compared with 3200 as
                                ' numbers through VB's implicit conversion, so a version must
                                ' reduce to a numeric string. The more bar is flipped whenever the
                                ' conversion crosses 3200 in either direction.
                                If ((OldScale.Version.Replace(".", "") < 3200 And NewScale.Version.Replace(".", "") >= 3200) Or
                                    (OldScale.Version.Replace(".", "") >= 3200 And NewScale.Version.Replace(".", "") < 3200)) Then
                                    kbd.FlipMoreBarAfterConversion()
                                End If
                                If ((OldScale.Version.Replace(".", "") < 3300 And NewScale.Version.Replace(".", "") >= 3300) Or
                                    (OldScale.Version.Replace(".", "") >= 3300 And NewScale.Version.Replace(".", "") < 3300)) Then
                                    kbd.SetBackgroundImageLayoutAfterConversionTo33()
                                End If
                                kbd.Save()
                            ElseIf TargetScaleType.ToUpperInvariant = "XSM SERIES" Then
                                ' XSM designs are renamed from the calculated scale type without "
                                ' SERIES". For example, "XS SERIES" and ID 5 give "XS Design 5",
                                ' with "Design" translated.
                                Dim typename As String = kbd.GetCalculatedScaleType.Replace(" SERIES", "")
                                kbd.SetDesignName(String.Format("{0} {1} {2}", typename, Translate.GetScreenText("Design"), kbd.ID))
                                kbd.Save()
                            End If

                        Else
                            logObjectDelete(ConversionProblems, kbd)
                            FilesToDelete.Add(kbd.Filename)
                        End If
                    Catch ex As Exception
                        ' A failing design is recorded and the loop goes on with the rest.
                        ' Progress still advances for it.
                        kbdConvResult = ConversionBase.andConversionResult(kbdConvResult, ConversionBase.conversionResult.PostConversionFileHandlingFailed)
                        m_Logger.Error(ex)
                        ConversionBase.LogConversionException(kbd.Filename, ex, ConversionProblems, "Keyboard")
                    End Try

                    Progress += ProgressIncrement
                    bw.ReportProgress(Progress)
                Next
            Else
                For Each kbd As KeyboardDesignFile In ProjectToConvert.KeyboardDesigns
                    logObjectDelete(ConversionProblems, kbd)
                    FilesToDelete.Add(kbd.Filename)
                    Progress += ProgressIncrement
                    bw.ReportProgress(Progress)
                Next
            End If
            For Each Capability As ICapabilityFile In ProjectToConvert.KeyboardCapabilities
                ' Keyboard capabilities whose names do not match the new keyboard pattern are
                ' queued for deletion. Files just copied under that pattern stay.
                Dim m As Match = System.Text.RegularExpressions.Regex.Match(System.IO.Path.GetFileName(Capability.Filename), Regex)
                If Not m.Success Then
                    FilesToDelete.Add(Capability.Filename)
                End If
            Next
        End If

        Return kbdConvResult
    End Function

    Private Shared Function ConvertLabels(bw As System.ComponentModel.BackgroundWorker, ByRef ProjectToConvert As Project,
                                          ByRef ConversionProblems As Dictionary(Of String, List(Of String)), FilesToDelete As List(Of String),
                                          FilesAdded As List(Of String), FilesToRename As List(Of String),
                                          ByRef Progress As Integer, ProgressIncrement As Integer, NewScale As Database_Editor.Scale,
                                          OldScale As Database_Editor.Scale, TargetScaleType As String) As ConversionBase.conversionResult


        Dim labelConversionResult As ConversionBase.conversionResult = ConversionBase.conversionResult.Success

        bw.ReportProgress(Progress, Translate.GetScreenText("Converting Labels..."))

        ' The same scale type and label version means no label needs converting. Progress jumps by
        ' the whole label share and no capability file changes.
        If OldScale.Type = NewScale.Type And OldScale.LabelVersion = NewScale.LabelVersion Then
            Progress += (ProgressIncrement * ProjectToConvert.LabelDesigns.Count)
            bw.ReportProgress(Progress)
        Else
            'Copy printer capabilities
            Dim Regex As String = String.Format("^{0}.+?\.xml$", TargetScaleType.Replace(" ", "\ "))
            Projects.CopyCapabilityFiles(Regex, m_Default_PrinterCapabilityLocation, ProjectToConvert.Location & Projects.Directory_Cap_Label_Printers, FilesAdded)
            '    Obtain a printer capability file (for use with migrating old label files, printers may have moved)

            Dim printerCapNameToHelpLabelConversion As String = ""
            ' This search runs after the printer capabilities were copied, so a file starting with
            ' the new alias is one of the new ones. Directory.GetFiles gives no guaranteed order,
            ' so which one is picked is not fixed.
            If OldScale.TypeAlias <> NewScale.TypeAlias Then
                ' when migrating across MX types, the old printer capability file will have different name to
                ' the new ones, so provide a printer capability for one of the polling port printer (real name does
                ' not matter) to help the label conversion
                For Each prnCapName In IO.Directory.GetFiles(ProjectToConvert.Location & Projects.Directory_Cap_Label_Printers)
                    If IO.Path.GetFileName(prnCapName).StartsWith(NewScale.TypeAlias) Then
                        printerCapNameToHelpLabelConversion = prnCapName
                        Exit For
                    End If
                Next
            End If

            'Copy label capabilities
            Regex = String.Format("^{0}_{1}\.xml$", TargetScaleType.Replace(" ", "\ "), NewScale.LabelVersion)
            Projects.CopyCapabilityFiles(Regex, m_Default_LabelCapabilityLocation, ProjectToConvert.Location & Projects.Directory_Cap_Label_Scales, FilesAdded)

            '    Convert label files
            '        Rename label files
            '        Rename database items
            '        Rename replacement tokens
            '        Replace CPL

            For Each LD As LabelDesignFile In ProjectToConvert.LabelDesigns
                Try

                    ' This is the label's capability path with the old alias and label version
                    ' swapped for the new ones. It must exist among the copied files, or the label
                    ' is dropped below.
                    Dim newScaleCapabilityFilename As String =
                        LD.ScaleCapabilityFile.Replace(
                            String.Format("{0}_{1}", OldScale.TypeAlias, OldScale.LabelVersion),
                            String.Format("{0}_{1}", NewScale.TypeAlias, NewScale.LabelVersion)
                        )
                    ' we have copied only 1 printer capability file for MX 2.x to 3.x migrations
                    ' so all label files will refer to same prnt cap file. If that is the case,
                    ' we use printer capabliity file object of first printer we find.
                    If printerCapNameToHelpLabelConversion = "" Then printerCapNameToHelpLabelConversion = LD.PrinterCapabilityFile
                    If System.IO.File.Exists(newScaleCapabilityFilename) Then

                        'Copy the stationery file over if it isn't there
                        If LD.CheckStationeryExists(ProjectToConvert.StationeryFile) Then

                            'this needs to happen before conversion or the label will load with fields that do not have their captions set in the
                            'database and so getting the caption for the source (cloumnname) will fail
                            If TargetScaleType.ToUpperInvariant = "XM SERIES" AndAlso (CDbl(OldScale.MajorVersion) < 31 And CDbl(NewScale.MajorVersion) >= 31) Then
                                LD.ConvertShrinkToFitFields(True)
                                LD.Save()
                            End If

                            Dim newLabelFileName As String = LD.Filename & ".converted"

                            Dim reportFileName As String = String.Format("{0}\{1}.creport.html", ProjectToConvert.Location, IO.Path.GetFileName(LD.Filename))
                            EditorManager.ConvertLabel(LD.Filename, newLabelFileName, newScaleCapabilityFilename, printerCapNameToHelpLabelConversion, reportFileName,
                                                       $"{ProjectToConvert.Location}\{Directory_Stationery}")
                            'Add to the list of new files
                            FilesToRename.Add(newLabelFileName)
                            ' look at the report and check if there are any errors.
                            If IO.File.Exists(reportFileName) Then
                                Dim reportContent As String = IO.File.ReadAllText(reportFileName)
                                'fail the conversion if substitution codes could not be converted
                                Dim convStatus As Boolean = Not reportContent.Contains("class='altRowStyle'")
                                convStatus = convStatus And Not reportContent.Contains("Failed to convert substitution code")
                                If Not convStatus Then
                                    Dim tableErrors As List(Of String)
                                    Dim msg As String = String.Format("Label '{0}'[{1}] had errors during conversion. See {2} for details.", LD.Name, LD.ID, reportFileName)
                                    tableErrors = ConversionBase.getErrorListForTable(ConversionProblems, "Label")
                                    tableErrors.Add(msg)
                                End If
                                If convStatus Then
                                    labelConversionResult = ConversionBase.andConversionResult(labelConversionResult, ConversionBase.conversionResult.Success)
                                Else
                                    labelConversionResult = ConversionBase.andConversionResult(labelConversionResult, ConversionBase.conversionResult.ConversionFailed)
                                End If
                            End If
                            LD.refresh()
                            LD.Filename = getActualFileName(newLabelFileName)

                            'Custom updates for this scale type
                            If TargetScaleType.ToUpperInvariant = "XM SERIES" Then
                                'Convert Data Sources on Fields
                                Dim isLabelFileModified As Boolean = False
                                ' Field data sources are converted only when the label comes from
                                ' a non-XM type.
                                If OldScale.TypeAlias.ToUpperInvariant <> "XM SERIES" Then
                                    LD.ConvertFieldDataSources()
                                    isLabelFileModified = True
                                End If
                                'If the major version is changing, check font sizes and convert as neccesary
                                If CDbl(OldScale.MajorVersion) < 31 And CDbl(NewScale.MajorVersion) >= 31 Then
                                    ' Field formats are converted up when crossing major version
                                    ' 31 upwards and back when crossing downwards. The label is
                                    ' saved only if one of these steps ran.
                                    labelConversionResult = ConversionBase.andConversionResult(labelConversionResult, LD.ConvertFieldToXM31Format(True, ConversionProblems))
                                    isLabelFileModified = True
                                ElseIf CDbl(OldScale.MajorVersion) >= 31 And CDbl(NewScale.MajorVersion) < 31 Then
                                    labelConversionResult = ConversionBase.andConversionResult(labelConversionResult, LD.ConvertFieldToXM31Format(False, ConversionProblems))
                                    isLabelFileModified = True
                                End If
                                If (isLabelFileModified) Then LD.Save()
                            End If
                        Else
                            'Couldn't convert label
                            logObjectDelete(ConversionProblems, LD)
                            FilesToDelete.Add(LD.Filename)
                        End If
                    Else
                        'The capability file for the label doesn't exist in the copied set of capability files
                        logObjectDelete(ConversionProblems, LD)
                        FilesToDelete.Add(LD.Filename)
                    End If
                Catch ex As Exception
                    ' A failing label is recorded and the loop goes on with the rest.
                    labelConversionResult = ConversionBase.andConversionResult(labelConversionResult, ConversionBase.conversionResult.PostConversionFileHandlingFailed)
                    m_Logger.Error(ex)
                    ConversionBase.LogConversionException(LD.Filename, ex, ConversionProblems, "Label")
                End Try
                Progress += ProgressIncrement
                bw.ReportProgress(Progress)
            Next

            'Remove old capability files

            For Each Capability As ICapabilityFile In ProjectToConvert.LabelCapabilities
                Dim m As Match = System.Text.RegularExpressions.Regex.Match(System.IO.Path.GetFileName(Capability.Filename), Regex)
                ' Old label capabilities that do not match the new label pattern are queued for
                ' deletion.
                If Not m.Success Then FilesToDelete.Add(Capability.Filename)
            Next
            'Remove old Printer Capabilities
            If OldScale.TypeAlias <> NewScale.TypeAlias Then
                For Each Capability As ICapabilityFile In ProjectToConvert.PrinterCapabilities
                    Dim m As Match = System.Text.RegularExpressions.Regex.Match(System.IO.Path.GetFileName(Capability.Filename), Regex)
                    If Not m.Success Then
                        FilesToDelete.Add(Capability.Filename)
                    End If
                Next
            End If
        End If

        Return labelConversionResult
    End Function

    Private Shared Sub logObjectDelete(ConversionProblems As Dictionary(Of String, List(Of String)), file As DesignFileBase)
        ' A design type outside the four listed gives an empty table name, and that empty name is
        ' still used as the problem key.
        Dim tableType As String = ""
        Select Case file.Type
            Case ICapabilityFile.CapabilityType.Database
                tableType = "Database"
            Case ICapabilityFile.CapabilityType.Keyboard
                tableType = "Keyboard"
            Case ICapabilityFile.CapabilityType.Label
                tableType = "Label"
            Case ICapabilityFile.CapabilityType.Printer
                tableType = "Printer"
        End Select

        Dim msg As String = String.Format("{0} '{1}'[{2}] was deleted.", tableType, file.Name, file.ID)
        Dim tableErrors As List(Of String) = ConversionBase.getErrorListForTable(ConversionProblems, tableType)
        tableErrors.Add(msg)

    End Sub

    Public Function Import(Filename As String, Optional RestoreSQLDB As Boolean = False, Optional TemporaryProject As Boolean = False) As Project
        Dim NewProjectLoc As String

        If Not TemporaryProject Then
            ' The folder name uses the product name and clock ticks, not the project name, so
            ' repeated imports of the same archive never share a folder.
            NewProjectLoc = String.Format("{0}\{1} - {2}", ProjectsLocation, Application.ProductName, Now.Ticks)
        Else
            NewProjectLoc = String.Format("{0}\{1}", System.IO.Path.GetTempPath, Now.Ticks)
        End If

        Dim NewProject As Project = Nothing
        Try
            m_Logger.Debug("Importing to  = " + NewProjectLoc)

            ' A schema mismatch aborts the import. Any other failure while preparing the SQL
            ' database is only logged.
            Try
                If Not TemporaryProject Then
                    If RestoreSQLDB Then
                        ScaleProjects.ResetSQLDB(False)
                    End If
                    SQLCEDatabaseFunctions.Init(False)
                End If
            Catch ex As IncompatibleDatabaseSchemaException
                Throw
            Catch ex As Exception
                m_Logger.Debug(ex.Message)
            End Try

            ' File may not be in mxi (and thus mxi.bin) format. Defaults to project.xml format.
            Dim ProjectFilename As String = Filename

            'Temporarily copy the project to this location & unzip
            Dim TemporaryFilename As String = System.IO.Path.GetTempPath
            Dim SQLBackupLoc As String = NewProjectLoc & Directory_SQLBackup
            Dim ReportsLoc As String = NewProjectLoc & "\Reports"

            ''Check that arrangement of the files e.g. that they haven't simple zipped the directory or the files contained
            If System.IO.Path.GetExtension(Filename).ToUpper = ".MXI" Then
                ' An .MXI is an outer archive. Its first .mxtool entry is extracted to the temp
                ' folder and then read as the project archive. Any other file is read directly as
                ' the project archive.
                If System.IO.Path.GetExtension(Filename).ToUpper = ".MXI" Then
                    Using ZFile1 As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(Filename)
                        For Each e As Ionic.Zip.ZipEntry In ZFile1
                            If System.IO.Path.GetExtension(e.FileName).ToUpper = ".MXTOOL" Then
                                ' The path is checked before extracting, so an entry name with ..
                                ' or a rooted path cannot put the file outside the temp folder.
                                Dim extractedPath As String = GetPathInsideFolder(TemporaryFilename, e.FileName)
                                e.Extract(TemporaryFilename, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                                ProjectFilename = extractedPath
                                Exit For
                            End If
                        Next
                    End Using
                End If
            End If

            ' Entry names stored without the UTF-8 flag are decoded with code page 850.
            Using archive As ZipArchive = System.IO.Compression.ZipFile.Open(ProjectFilename, ZipArchiveMode.Read, Encoding.GetEncoding(850))
                For Each entry As ZipArchiveEntry In archive.Entries
                    ' This throws for any entry that would land outside NewProjectLoc. That aborts
                    ' the import, and the catch below removes the folder.
                    Dim destinationPath As String = GetPathInsideFolder(NewProjectLoc, entry.FullName)
                    Dim destDir As String = IO.Path.GetDirectoryName(destinationPath)
                    If Not IO.Directory.Exists(destDir) Then
                        IO.Directory.CreateDirectory(destDir)
                    End If
                    Dim name As String = IO.Path.GetFileName(destinationPath)
                    ' Directory entries end with a separator and have no file name, so only their
                    ' folder is created.
                    If Not String.IsNullOrEmpty(name) Then
                        entry.ExtractToFile(destinationPath, True)
                    End If
                Next
            End Using

            ' rename all directories directly containg totals to indicate the month. This is
            ' required for project import to work with 3.10 MXi. 3.10 code expects the old format.
            Dim folders() As String = IO.Directory.GetDirectories(NewProjectLoc, "*.*", System.IO.SearchOption.AllDirectories)
            ' Matches a two-digit month folder directly under a four-digit year folder in
            ' Data\Totals. For example "...\Data\Totals\<year>\03" becomes
            ' "...\Data\Totals\<year>\03 Mar", with the month abbreviated in the current culture.
            ' The pattern is anchored at the month, so the now-stale paths of subfolders inside a
            ' renamed month folder never match.
            Dim totalsPat As New Regex("^(.*\\Data\\Totals\\[0-9]{4})\\([0-9]{2})$")
            For Each totalsFolder In folders
                Dim totalsMatch As Match = totalsPat.Match(totalsFolder)
                If totalsMatch.Success Then
                    ' The fixed year and day only make a valid Date for formatting the month. A
                    ' month folder outside 01 to 12 makes this throw, and the catch below rolls
                    ' the import back.
                    Dim month As Date = New Date(2012, CInt(totalsMatch.Groups(2).ToString), 1)
                    Dim renamed As String = String.Format("{0}\{1} {2:MMM}", totalsMatch.Groups(1), totalsMatch.Groups(2), month)
                    IO.Directory.Move(totalsFolder, renamed)
                End If
            Next

            ' remove any MXI file system misc such as mxi.bin
            IO.File.Delete(IO.Path.Combine(NewProjectLoc, "mxi.bin"))

            Try
                ' The extracted .mxtool is a temporary copy only when it differs from the input
                ' file, so the input itself is never deleted. A failed delete is only logged.
                If ProjectFilename <> "" And ProjectFilename <> Filename Then System.IO.File.Delete(ProjectFilename)
            Catch ex As Exception
                m_Logger.Error("Failed to delete temporary extracted project", ex)
            End Try

            'Load the project
            NewProject = New Project(String.Format("{0}\{1}", NewProjectLoc, Projects.ProjectFileName), NewProjectLoc, True)

            NewProject.IsProjectTemp = TemporaryProject

            ' A bundled SQL backup is restored only for a non-temporary import with RestoreSQLDB
            ' set. Its folder is removed afterwards.
            If System.IO.Directory.Exists(SQLBackupLoc) And RestoreSQLDB And Not TemporaryProject Then
                'Restore SQL database if backup files have been found
                m_Logger.Debug("Restoring SQL database")
                SQLCEDatabaseFunctions.RestoreDatabase(SQLBackupLoc, SQLCEDatabaseFunctions.DatabaseNamesEnum.ZALVIRIO, NewProject.MXBusinessVersion)

                SQLCEDatabaseFunctions.AugmentMissingPorts()

                System.IO.Directory.Delete(SQLBackupLoc, True)
            End If

            If System.IO.Directory.Exists(ReportsLoc) Then
                'Migrate the rdlc's to system
                Dim TargetLoc As String = ApplicationDataLocation & "\Reports"
                ' Any existing reports are deleted rather than merged, so the imported set
                ' replaces them.
                If System.IO.Directory.Exists(TargetLoc) Then System.IO.Directory.Delete(TargetLoc, True)
                Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(ReportsLoc, TargetLoc, True)
                System.IO.Directory.Delete(ReportsLoc, True)
            End If

            ' The idea of migrating old SQLCE data on import leads to the hurdle of attempting to migrate
            ' the table data between definitions (we should only be updating from older schema defn to
            ' newer schema defn) otherwise the project will not be compatible with the older client.
            ' You can now only import project from an MXi. This MXi in MX 2.00 and above format cannot have
            ' an embedded SQLBacupLoc

            NewProject.Open(False)

            ' Temporary projects are used for merging and are rejected when their database has
            ' errors. The catch below then deletes the folder.
            If TemporaryProject And NewProject.DatabaseDesigns(0).Database.HasErrors Then
                'inform user and then throw an error - we don't want to merge a project with config errors!
                Throw New ApplicationException(Translate.GetScreenText("The project being used to merge contains data errors! These errors must be corrected before attempting to merge." & vbCrLf & vbCrLf &
                                      "Please open this project with MXBusiness and follow the correction procedure."))


            End If

            'Restore project SQL data for XML-DB so that it has projectid applied (SQL db will be wiped and restored from XML if necessary)
            If Not TemporaryProject And Not System.IO.Directory.Exists(SQLBackupLoc) Then
                ' This runs whenever the backup folder is absent at this point. That includes the
                ' case where the backup was just restored and its folder deleted above.
                m_Logger.Debug("Merging configuration data into SQL IMDB_DEFAULTS")
                NewProject.Database.SaveDataToSQLDatabase()
            End If

            'update file locations and create DB
            NewProject.UpdateFileLocations(True, True)

            ' Temporary projects are neither listed nor have their totals imported.
            If Not TemporaryProject Then
                'Import the totals
                Dim Failures As List(Of JobManager.Objects.FailedTotalsProcessingInfo) = ImportMXSBTTotals(NewProject)
                If Failures.Count > 0 Then ShowFailedTotals(Failures)

                'List the project
                m_Projects.Add(NewProject)
            End If

            NewProject.Save()
            NewProject.Close(False)

            'returns the new project
            Import = NewProject

        Catch ex As Exception
            ' Cleanup failures are only logged, so the original exception is the one rethrown.
            Try
                'Post Cleanup
                If NewProject IsNot Nothing Then
                    'Try to unlock if it has been locked
                    NewProject.UnLockProject()
                    NewProject = Nothing
                End If
                System.IO.Directory.Delete(NewProjectLoc, True)
                m_Logger.ErrorFormat("Removed {0} as there was an error during the import", NewProjectLoc)
            Catch ex2 As Exception
                m_Logger.Error(ex2)
            End Try

            'Rethrow
            Throw

        End Try
    End Function

    Private Shared Function GetPathInsideFolder(baseFolder As String, relativePath As String) As String
        Dim basePath As String = IO.Path.GetFullPath(baseFolder)
        ' The trailing separator stops a sibling folder from passing the prefix test. For example,
        ' base "C:\x\Proj" must not accept "C:\x\Proj1\f".
        If Not basePath.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then basePath &= IO.Path.DirectorySeparatorChar
        Dim fullPath As String = IO.Path.GetFullPath(IO.Path.Combine(basePath, relativePath))
        ' The comparison is case-insensitive, matching how Windows compares paths.
        If Not fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
            Throw New IO.IOException(String.Format("Archive entry '{0}' lies outside the extraction folder.", relativePath))
        End If
        Return fullPath
    End Function

    Private Delegate Sub ShowFailedTotalsCallBack(Failures As List(Of JobManager.Objects.FailedTotalsProcessingInfo))
    Private Sub ShowFailedTotals(Failures As List(Of JobManager.Objects.FailedTotalsProcessingInfo))
        ' Failures are shown only when a modal dialog is current; with none, they are not shown.
        ' The call is marshalled onto that dialog's thread when needed.
        Dim Dlg As Form = GetCurrentModalDialog()
        If Dlg IsNot Nothing Then
            If Dlg.InvokeRequired Then
                Dim d As New ShowFailedTotalsCallBack(AddressOf ShowFailedTotals)
                Dlg.Invoke(d, New Object() {Failures})
            Else
                Using Dlg_Totals As New DialogFailedTotalsDetails(Failures, True)
                    Dlg_Totals.ShowDialog(Dlg)
                End Using
            End If
        End If
    End Sub

    Private Shared Function ImportMXSBTTotals(ProjectToProcess As Project) As List(Of JobManager.Objects.FailedTotalsProcessingInfo)
        'Get a list of the MXSBT totals in the project
        Dim TotalsFiles As List(Of String) = ProjectToProcess.GetMXSBTTotalsFiles

        m_Logger.DebugFormat("There are {0} totals files to be reprocessed", TotalsFiles.Count)
        Dim FailedTotals As List(Of JobManager.Objects.FailedTotalsProcessingInfo)
        If TotalsFiles.Count > 0 Then
            FailedTotals = JobManager.JobProcessor.ImportTotals(TotalsFiles, ProjectToProcess.Database, False)
        Else
            FailedTotals = New List(Of JobManager.Objects.FailedTotalsProcessingInfo)
        End If
        Return FailedTotals
    End Function

    Public Function Delete(ProjectToDelete As Project, Optional Recycle As Boolean = True) As Boolean
        'Check GUI
        Try
            ' Exit Function here returns False, the default of the return type.
            If ProjectToDelete.IsProjectLocked Then
                ABMessageBox.Show("The project is currently open. Please close it before deleting it", "Locked", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Function
            Else
                'Close the project
                'If this fails, abort this
                If Not ProjectToDelete.Close(False) Then Exit Function

                'Remove
                m_Logger.Debug("Deleting project at " + ProjectToDelete.Location)
                ' A missing folder is not an error; the project is still removed and the list
                ' updated.
                If System.IO.Directory.Exists(ProjectToDelete.Location) Then
                    If Recycle Then
                        Dim MyComputer = New Microsoft.VisualBasic.Devices.Computer()
                        MyComputer.FileSystem.DeleteDirectory(
                              ProjectToDelete.Location, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                                Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                    Else
                        System.IO.Directory.Delete(ProjectToDelete.Location, True)
                    End If
                    m_Logger.Debug("Deleted project at " + ProjectToDelete.Location)
                End If

                ProjectToDelete.Remove()
                m_Projects.Remove(ProjectToDelete)

                m_Logger.Debug("All data deleted")
                Return True
            End If

        Catch ex As System.IO.IOException
            ' IO and access errors are logged and give False; other exceptions propagate.
            m_Logger.Debug(ex.Message)
        Catch ex As System.UnauthorizedAccessException
            m_Logger.Debug(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Resets the SQL databases, removing the current IMDB_DEFAULTS and SQLBACKUP files if they exist
    ''' </summary>
    ''' <param name="FullReset">If true, all MXBusiness sql server databases are deleted. If false, just the IMDB_DEFAULTS and SQLBACKUP databases are deleted &amp; restored from XML</param>
    ''' <returns></returns>
    ''' <remarks><paramref name="FullReset"/> controls whether all SQL databases are wiped of just those used by the project &amp; backups.</remarks>
    Public Function ResetSQLDB(FullReset As Boolean) As Boolean
        If FullReset Then
            m_Logger.Debug("Deleting MXBusiness SQL Server databases")
            Return SQLCEDatabaseFunctions.DeleteDatabases()
        Else
            m_Logger.Debug("Resetting MXBusiness SQL Server databases")
            Return SQLCEDatabaseFunctions.ResetMXBusiness()
        End If
    End Function

    ''' <summary>
    ''' Copies every file in CapabilityLocation whose name matches, overwriting files already at the
    ''' destination. Returns the last file copied, or "" if none matched; callers use that to detect
    ''' a missing capability.
    ''' </summary>
    Friend Shared Function CopyCapabilityFiles(RegularExpression As String, CapabilityLocation As String, CopyTo As String, Optional ByRef FilesAdded As List(Of String) = Nothing, Optional DeleteFilesNotMatchingExpressionInDestPath As Boolean = False) As String
        CopyCapabilityFiles = ""
        Dim m As Match
        For Each fn As String In System.IO.Directory.GetFiles(CapabilityLocation)
            'Check against the file RegularExpression
            m = Regex.Match(System.IO.Path.GetFileName(fn).ToLowerInvariant, RegularExpression.ToLowerInvariant)
            If m.Success Then
                Dim ToFile As String = String.Format("{0}\{1}", CopyTo, System.IO.Path.GetFileName(fn))
                System.IO.File.Copy(fn, ToFile, True)
                If FilesAdded IsNot Nothing Then FilesAdded.Add(ToFile)
                CopyCapabilityFiles = ToFile
            End If
        Next
    End Function

    Friend Shared Sub CopyDefaultDesigns(RegularExpression As String, DesignLocation As String, CopyTo As String)
        ' A missing source folder copies nothing.
        If System.IO.Directory.Exists(DesignLocation) Then
            Dim separators(0) As Char
            separators(0) = "_"

            ' DesignLocation is the same for all file names
            Dim fileNames() As String = System.IO.Directory.GetFiles(DesignLocation) ' as we split using "_", regex file name is irrelavent

            Dim m As Match

            For Each fn In fileNames

                m = Regex.Match(System.IO.Path.GetFileName(fn).ToLowerInvariant(), RegularExpression.ToLowerInvariant())

                If m.Value <> "" Then
                    Try
                        ' The copy is named after the second underscore-separated part of the
                        ' source name, e.g. "<type>_Bakery_<version>.kbd" becomes "Bakery.kbd".
                        ' Generic and country copies of the same design therefore share a name,
                        ' and the later copy overwrites the earlier one.
                        Dim PartsOfFile() As String = System.IO.Path.GetFileNameWithoutExtension(fn).Split(separators)
                        System.IO.File.Copy(fn, String.Format("{0}\{1}{2}", CopyTo, PartsOfFile(1), System.IO.Path.GetExtension(fn)), True)
                    Catch ex As Exception
                        ' A failed copy is logged and the remaining files are still copied.
                        m_Logger.Error(ex)
                    End Try

                End If


            Next
        End If

    End Sub

    Friend Shared Sub CancelProjectCreation(P As Project)
        Try
            'Close
            If P IsNot Nothing Then
                P.Close(False)

                If CurrentProject IsNot Nothing Then
                    If CurrentProject Is P Then CurrentProject = Nothing
                End If

                ScaleProjects.Delete(P, True)

                P = Nothing
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    Default Public ReadOnly Property ExistingProject(Name As String, Customer As String) As Boolean
        Get
            ' A blank customer is compared as the translated "Undefined". Both names compare
            ' case-insensitively, and only against the loaded list, so GetProjects must have run
            ' for disk state to count. The property returns False when nothing matches.
            If Customer = "" Then
                Customer = Translate.GetScreenText("Undefined")
            End If

            Dim ExistingProjects = From items In Me.m_Projects
                                   Where items.Customer.ToLowerInvariant = Customer.ToLowerInvariant And items.ProjectName.ToLowerInvariant = Name.ToLowerInvariant
                                   Select items

            If ExistingProjects.Count > 0 Then Return True
        End Get
    End Property

    Public ReadOnly Property ProjectList As BindingList(Of Project)
        Get
            Return m_Projects
        End Get
    End Property

    ''' <summary>
    ''' This class used to run a project conversion on a background thread with either
    ''' thread blocking UI if progress is requested and if not until the conversion is complete.
    'in asynchronous mode with no progress. 
    ''' </summary>
    Private Class ProjectConversionRunner
        Private m_Dialog_Progress As DialogProgress
        Private ReadOnly m_Lock As New Object()

        Private m_ConversionResult As ConversionBase.conversionResult
        Private m_frame As DispatcherFrame

        Public Function Run(
                               ProjectToConvert As Project,
                               TargetScaleType As String,
                               TargetVersion As String, ShowProgress As Boolean) As ConversionBase.conversionResult
            Dim conversionWorker As BackgroundWorker = New BackgroundWorker
            conversionWorker.WorkerReportsProgress = True
            conversionWorker.WorkerSupportsCancellation = False
            AddHandler conversionWorker.DoWork, New DoWorkEventHandler(AddressOf DoConvertProject)
            AddHandler conversionWorker.ProgressChanged, New ProgressChangedEventHandler(AddressOf ConvertProgressChanged)
            AddHandler conversionWorker.RunWorkerCompleted, New RunWorkerCompletedEventHandler(AddressOf ConvertCompleted)

            Dim params As ConvertParams
            params.ProjectToConvert = ProjectToConvert
            params.TargetScaleType = TargetScaleType
            params.TargetVersion = TargetVersion

            SyncLock m_Lock
                If ShowProgress Then
                    m_Dialog_Progress = New DialogProgress
                    ' The worker reports percentages, so the dialog's maximum is 100.
                    m_Dialog_Progress.ProgressMax = 100
                    m_Dialog_Progress.Show()
                    m_Dialog_Progress.Refresh()
                Else
                    m_Dialog_Progress = Nothing
                End If
                'Start the worker
                m_Logger.Debug("starting project conversion thread")
                conversionWorker.RunWorkerAsync(params)

                ' a dispatch frame can be used to wait.
                ' Conversion completes handler will break out of the frame
                m_frame = New DispatcherFrame
                ' PushFrame runs a nested message loop on this thread, so the worker's progress
                ' and completion events can be handled while Run waits. ConvertCompleted ends the
                ' loop by clearing Continue.
                ' Under Mono PushFrame does not run the WinForms queue that the worker's events are
                ' posted to, so that queue is run here instead.
                Do While m_frame.Continue
                    System.Windows.Forms.Application.DoEvents()
                    Thread.Sleep(10)
                Loop
                m_Logger.Debug("project conversion wait exiting")

            End SyncLock
            Return m_ConversionResult
        End Function

        '''Called on background thread which blocks until completed.
        Private Shared Sub DoConvertProject(sender As Object, e As DoWorkEventArgs)
            Dim bw As BackgroundWorker = CType(sender, BackgroundWorker)
            Dim params As ConvertParams = DirectCast(e.Argument, ConvertParams)
            e.Result = ConvertProjectInternal(bw, params.ProjectToConvert, params.TargetScaleType, params.TargetVersion)
        End Sub

        Private Sub ConvertProgressChanged(sender As Object, e As ProgressChangedEventArgs)
            m_Logger.DebugFormat("project conversion progress event ={0}%", e.ProgressPercentage)
            If Not m_Dialog_Progress Is Nothing Then
                m_Dialog_Progress.ProgressValue = e.ProgressPercentage
                ' Only a string user state changes the caption; plain progress reports keep the
                ' current one.
                If TypeOf e.UserState Is String Then
                    m_Dialog_Progress.Caption = CStr(e.UserState)
                End If
                m_Dialog_Progress.Refresh()
            End If
        End Sub

        Private Sub ConvertCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
            m_Logger.Debug("project conversion completed event received")
            If Not m_Dialog_Progress Is Nothing Then
                m_Dialog_Progress.Close()
                m_Dialog_Progress = Nothing
            End If
            m_ConversionResult = CType(e.Result, ConversionBase.conversionResult)
            ' exit the dispatcherframe => message pump that blocks until conversion is complete.
            m_frame.Continue = False
        End Sub

        private structure ConvertParams
            dim ProjectToConvert as Project
            dim TargetScaleType as String
            dim TargetVersion As String
        end structure
    End Class

End Class
