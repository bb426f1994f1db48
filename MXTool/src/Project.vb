' Manages one project folder on disk as a tree node: reads and writes its Project.xml, takes an
' exclusive lock file, and loads the database, keyboard and label designs and their capability
' files into binding lists. The usual sequence is to construct from Project.xml (compatibility
' check, then legacy version upgrade), then Open, which syncs capability files from the
' installation, loads the designs and hooks editor events, and finally Close, which undoes all of
' that. The lists are filled by Open and emptied by Close. Import, copy, merge and replace
' operations change the lists in place and mark new designs AddedOrEdited. Export closes the
' project, zips the folder, and can wrap the zip with Project.xml for MXi.
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.XPath
Imports System.IO
Imports System.ComponentModel
Imports Database
Imports Database_Editor
Imports System.Text.RegularExpressions
Imports GalleNix
Imports GalleNix.ABMessageBox
Imports Localisation
Imports Database.GalrorenCol
Imports Ionic.Zip
Imports <xmlns:proj="urn:dormeto:project">

Public Class Project
    Inherits TreeNode
    Implements IProject

#Region "Declarations"
    ''' <summary>
    ''' One logger shared by every Project instance.
    ''' </summary>
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(Project))
    ''' <summary>
    ''' The project's "Data" folder. Its Database, Keyboards and Labels subfolders are what LoadData
    ''' walks.
    ''' </summary>
    Private m_ProjectDirectories As DirectoryInfo
    ''' <summary>
    ''' Open stream on Project.xml.lock, created with DeleteOnClose, so closing it in UnLockProject
    ''' also removes the lock file.
    ''' </summary>
    Private m_LockFile As FileStream
    Private m_Scale As String
    Private m_Version As String
    Private m_MXBusinessVersion As String
    ''' <summary>
    ''' Set only at the end of a successful Open and cleared at the end of a successful Close.
    ''' IsOpen reads it.
    ''' </summary>
    Private m_Open As Boolean
    ''' <summary>
    ''' Set by LoadLabels before RemoveInvalidStationery reads it through StationeryFile. It is
    ''' empty until labels have been loaded once.
    ''' </summary>
    Private m_StationeryFile As String
    ''' <summary>
    ''' True only while Open is loading capability files and designs. The Finally block in Open
    ''' resets it.
    ''' </summary>
    Private m_Isloading As Boolean
    ''' <summary>
    ''' Remembered from the last Open call. When true, Close does not prompt to save the database
    ''' design, and a failed Open does not unlock the project.
    ''' </summary>
    Private m_ExternalProcess As Boolean

    ''' <summary>
    ''' Nullable so that "not stated in Project.xml" stays distinct from False. IsProjectTemp
    ''' reports the unset state as False, and Save writes an empty temp element for it.
    ''' </summary>
    Private m_Temp As Nullable(Of Boolean)
    ''' <summary>
    ''' Holds at most one database design: LoadDatabase only adds when the list is empty, and the
    ''' other members always use entry 0.
    ''' </summary>
    Private ReadOnly m_DatabaseDesigns As New MXBindingList(Of DatabaseDesignFile)
    ''' <summary>
    ''' Capability lists are only appended to by Open (through
    ''' updateCapabilityFileInProjectToLatestVersionFromInstall) and are cleared by Close.
    ''' </summary>
    Private ReadOnly m_DatabaseCapabilities As New MXBindingList(Of ICapabilityFile)

    Private ReadOnly m_KeyboardDesigns As New MXBindingList(Of KeyboardDesignFile)
    Private ReadOnly m_KeyboardCapabilities As New MXBindingList(Of ICapabilityFile)

    Private ReadOnly m_LabelDesigns As New MXBindingList(Of LabelDesignFile)
    Private ReadOnly m_LabelCapabilities As New MXBindingList(Of ICapabilityFile)

    Private ReadOnly m_PrinterCapabilities As New MXBindingList(Of ICapabilityFile)
#End Region

#Region "Others Methods"

    ''' <summary>
    ''' Empty constructor. It leaves every field unset, so Location and the Data folder must be
    ''' assigned before the project is used.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Use to create a new project
    ''' </summary>
    ''' <param name="Name"></param>
    ''' <param name="Scale"></param>
    ''' <param name="Version"></param>
    ''' <param name="Location"></param>
    ''' <param name="Customer"></param>
    ''' <param name="MXiCategory"></param>
    ''' <param name="Temp"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Name As String, ByVal Scale As String, ByVal Version As String, Location As String,
                   Customer As String, MXiCategory As String, ByVal Temp As Boolean)

        ' Builds the project in memory only. Nothing is written to disk until Save is called, and
        ' no directories are created here.
        Text = Name
        Me.Customer = Customer
        m_Scale = Scale
        m_Version = Version
        Me.Location = Location
        Me.MXICategory = MXiCategory
        m_Temp = Temp
        ' The Data folder is derived from Location, so it must be recomputed whenever Location
        ' changes (RefreshProjectFileDataHelper does this).
        m_ProjectDirectories = New DirectoryInfo(Location & "\Data")
        ' Replaces the tree children with the single "Scale Version" node built from the values
        ' just assigned.
        RefreshChildNodes()
    End Sub

    ''' <summary>
    ''' Use this to open an existing project
    ''' </summary>
    ''' <param name="ProjectFile"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ProjectFile As String, Location As String, Optional ByVal clearTempFlag As Boolean = False)
        Dim Project As XDocument
        ' Loading fails with an exception if the file is missing or is not well-formed XML.
        ' Nothing is caught here.
        Project = XDocument.Load(ProjectFile)

        ' IsProjectCompatible either returns True or throws, so an incompatible project never
        ' reaches the field assignment or the legacy upgrade.
        If IsProjectCompatible(Project) Then
            Me.RefreshProjectFileDataHelper(Project, Location)
            ' Must run after the helper has filled m_Scale and m_Version, because the upgrade
            ' looks up the scale from those two fields.
            SetLegacyVersionedProjectToNewVersion()
        End If

        If clearTempFlag Then
            ' Clears the temp flag in memory only. It reaches Project.xml only on a later Save.
            m_Temp = False
        End If

    End Sub

    ''' <summary>
    ''' Upgrades a project whose version string has no dot (the legacy format) to the dotted version
    ''' of the matching supported scale. It copies the database capability file for that scale into
    ''' the project, points Database.xml at it when a copy was made, and then saves Project.xml.
    ''' Dotted versions pass through unchanged. An unknown legacy scale/version pair throws.
    ''' </summary>
    Private Sub SetLegacyVersionedProjectToNewVersion()

        If Not m_Version.Contains(".") Then
            ' The match uses Type and LegacyVersion exactly as stored, with no case folding,
            ' unlike the lookups in Open.
            Dim scale = SupportedScales.Scale.FirstOrDefault(Function(w) w.Type = m_Scale And w.LegacyVersion = m_Version)

            If scale IsNot Nothing Then
                m_Logger.DebugFormat("Project is using a legacy version - {0} {1}", m_Scale, m_Version)
                Dim capFile As String
                ' Builds an anchored regex for "<TypeAlias>_<Version>.xml", escaping spaces in the
                ' alias. For example, alias "A B" with version "1.2" gives "^A\ B_1.2\.xml$".
                ' Files matching it are copied from the default database capability location into
                ' the project's Capabilities\Database folder.
                capFile = Projects.CopyCapabilityFiles("^" & scale.TypeAlias.Replace(" ", "\ ") & "_" & scale.Version & "\.xml$",
                                              Projects.Default_DatabaseCapabilityLocation,
                                              Me.Location & "\Capabilities\Database", Nothing, False)

                ' An empty result means no file was copied, so Database.xml keeps its current
                ' capability reference.
                If Not String.IsNullOrEmpty(capFile) Then
                    MXDatabase.ReassignCapabiltyFilename(Me.Location & "\Data\Database" & "\Database.xml", capFile)
                End If
                m_Version = scale.Version
                ' The version must be set before Save, so Project.xml records the dotted version
                ' and the next load does not treat the project as legacy again.
                Save()
                m_Logger.Debug("Project version set to " & m_Version)
            Else
                Throw New ApplicationException(String.Format(Translate.GetScreenText("The project scale type and version is not supported{0}{0}{1} - {2}"),
                                                             vbNewLine, m_Scale, m_Version))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares this application's version with the project's compatibility_level by removing the
    ''' dots from both and comparing them as integers. Returns True or throws
    ''' IncompatibleProjectException; it never returns False.
    ''' </summary>
    Public Shared Function IsProjectCompatible(ProjectXML As XDocument) As Boolean
        Dim mxBusinessVersion As Integer = CInt(String.Join("", Application.ProductVersion.Split({"."c}, 4), 0, 3))
        Dim projectCompatibility As String = ProjectXML.<proj:project>.<proj:compatibility_level>.Value

        If String.IsNullOrEmpty(projectCompatibility) Then
            ' A missing or empty level is stored as "0", so projects without one (such as scales
            ' for which GetProjectCompatibilityLevel returns "") open on any version.
            projectCompatibility = 0
        End If

        ' A level of "4.0.1" becomes 401, so an application at 4.0.1 (401 >= 401) accepts the
        ' project, while one at 4.0.0 (400) throws below.
        If mxBusinessVersion >= CInt(projectCompatibility.Replace(".", "")) Then
            Return True
        End If

        Throw New IncompatibleProjectException(String.Format(Translate.GetScreenText("The current project is not compatible with this version of MXBusiness. You must use MXBusiness version {0} or greater"), projectCompatibility))

    End Function

    ''' <summary>
    ''' Open the project
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Open() As Boolean Implements IProject.Open

        ' The plain interface Open always takes the lock, as a non-external process.
        Return Open(False)


    End Function

    ''' <summary>
    ''' Open project with the external process flag. This flag is used to override which process has a project open
    ''' </summary>
    ''' <param name="ExternalProcess"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Open(ByVal ExternalProcess As Boolean) As Boolean
        ' Stored before the IsOpen check, so calling this on an already open project still changes
        ' how a later Close prompts.
        m_ExternalProcess = ExternalProcess
        If IsOpen Then Return True
        ' Only a non-external open takes the lock file. An external open skips the lock and calls
        ' SupportedScales.GetScales before the scale lookups below use SupportedScales.Scale.
        If Not ExternalProcess Then
            If Not Me.LockProject() Then
                Dim ex As New ApplicationException(String.Format("The project is currently open in another instance of {0}. You must close it before opening it this instance", Application.ProductName))
                m_Logger.Error(ex)
                ' The lock failure is shown to the user and reported as False rather than thrown,
                ' so callers must check the return value.
                Dialog_Exception.ShowDialog(ex, False, False)

                Return False
            End If
        Else
            SupportedScales.GetScales()
        End If

        Try
            ' IsLoading reads true from here until the Finally block, including while designs are
            ' constructed in LoadData.
            m_Isloading = True
            Dim capabilityDirectories As New DirectoryInfo(Location & "\Capabilities")
            Dim capabilityDirectory As DirectoryInfo
            ' Only the subfolder names handled below are acted on. Any other folder under
            ' Capabilities is ignored.
            For Each capabilityDirectory In capabilityDirectories.GetDirectories
                Select Case capabilityDirectory.Name
                    Case "Database"
                        'only copy the files from installation in updateCapabilityFileInProjectToLatestVersionFromInstall() if they are different MD5 
                        updateCapabilityFileInProjectToLatestVersionFromInstall(m_DatabaseCapabilities, ICapabilityFile.CapabilityType.Database,
                                                                                capabilityDirectory, "Database")
                    Case "Keyboard Designer"
                        ' Case-insensitive match on scale type, with an exact match on the
                        ' (dotted) version. If no supported scale matches, nothing is copied, but
                        ' the sync of existing files still runs.
                        Dim scale = SupportedScales.Scale.FirstOrDefault(Function(w) w.Type.ToUpperInvariant = m_Scale.ToUpperInvariant And w.Version = m_Version)

                        If scale IsNot Nothing Then
                            ' Regex for "<TypeAlias>_<anything>_<KeyboardVersion>_<anything>.xml",
                            ' with spaces in the alias escaped. Files matching it in the
                            ' installation's keyboard capability folder are copied into this
                            ' project folder before the sync below.
                            Dim baseCapPath As String = String.Format("^{0}_.+?_{1}_.+?\.xml$",
                                                                      scale.TypeAlias.Replace(" ", "\ "), scale.KeyboardVersion)
                            Dim installedBaseCapPath As String = String.Format("{0}\Scales\Capabilities\Keyboard Designer", Globals.ApplicationLocation)
                            Dim locationCapPath As String = String.Format("{0}", capabilityDirectory.FullName)
                            Projects.CopyCapabilityFiles(baseCapPath, installedBaseCapPath, locationCapPath, Nothing, True)
                        End If
                        updateCapabilityFileInProjectToLatestVersionFromInstall(m_KeyboardCapabilities, ICapabilityFile.CapabilityType.Keyboard, capabilityDirectory, "Keyboard Designer")

                    Case "Label Designer"
                        Dim scale = SupportedScales.Scale.FirstOrDefault(Function(w) w.Type.ToUpperInvariant = m_Scale.ToUpperInvariant And w.Version = m_Version)
                        If scale IsNot Nothing Then
                            ' The basic label capability file for this scale is named
                            ' "<TypeAlias>_<LabelVersion>.xml" and lives in the Scales subfolder
                            ' of both the project and the installation.
                            Dim BasicLabelFilename = String.Format("{0}_{1}.xml", scale.TypeAlias, scale.LabelVersion)
                            Dim locationCapPath As String = String.Format("{0}\Scales\{1}", capabilityDirectory.FullName, BasicLabelFilename)

                            Dim installedBaseCapPath As String = String.Format("{0}\Scales\Capabilities\Label Designer\Scales\{1}",
                                                                                Globals.ApplicationLocation, BasicLabelFilename)
                            'make sure the basic label design is copied into the project so that the basic label in the project is not overwritten by updateCapabilityFileInProjectToLatestVersionFromInstall()
                            If Not File.Exists(locationCapPath) Then
                                ' File.Copy without overwrite: the project copy is created only
                                ' when it is missing. A missing installation file makes this
                                ' throw, which aborts Open through the Catch below.
                                File.Copy(installedBaseCapPath, locationCapPath)
                            End If
                        End If

                        ' Label capabilities are split into Scales and Printers subfolders, and
                        ' each feeds its own list. Other subfolders are ignored.
                        For Each scalesDir In capabilityDirectory.GetDirectories
                            Select Case scalesDir.Name
                                Case "Scales"
                                    updateCapabilityFileInProjectToLatestVersionFromInstall(m_LabelCapabilities, ICapabilityFile.CapabilityType.Label, scalesDir, "Label Designer\Scales")
                                Case "Printers"
                                    updateCapabilityFileInProjectToLatestVersionFromInstall(m_PrinterCapabilities, ICapabilityFile.CapabilityType.Printer, scalesDir, "Label Designer\Printers")
                            End Select
                        Next
                End Select

            Next

            ' Designs are loaded only after every capability list is filled, because the design
            ' loads check and rewrite capability file references.
            Me.LoadData()

            If m_DatabaseDesigns.Count <> 0 Then
                ' Only the single database design gets the table fix and the deletion handler,
                ' which keeps the keyboard and label lists in step with deletions in the database.
                m_DatabaseDesigns(0).Database.FixDesignTables()
                AddHandler m_DatabaseDesigns.Item(0).Database.DesignDeleted, AddressOf DesignDeleted
            End If

            ' These handlers are removed again in Close. Each Open adds them once, because an
            ' already open project returns early above.
            AddHandler EditorManager.LabelChanged, AddressOf RefreshLabelsHandler
            AddHandler EditorManager.KeyboardChanged, AddressOf RefreshKeyboards
            m_Open = True
            Return True


        Catch ex As Exception
            ' Close(False) clears any partly filled lists and handlers. The explicit unlock keeps
            ' an external open from touching a lock it never took, and the exception is then
            ' rethrown to the caller.
            Me.Close(False)
            If Not ExternalProcess Then
                UnLockProject()
            End If

            Throw
        Finally
            m_Isloading = False
        End Try

    End Function

    ''' <summary>
    ''' Pushes the current project Location into every design's capability references, then saves
    ''' the database design. Only the database is saved here; keyboard and label files are handled
    ''' by their own UpdateCapabilityLocations calls.
    ''' </summary>
    Friend Sub UpdateFileLocations(updateMediaUsageFlags As Boolean, Optional ByVal SetAllDataAsChanged As Boolean = True)

        m_Logger.Debug("UpdateFileLocations:: ProjectToUpdate.Location = " & Me.Location)

        m_Logger.Debug("Updating capability file locations in keyboards")
        Dim Keyboard As KeyboardDesignFile
        For Each Keyboard In KeyboardDesigns
            Keyboard.UpdateCapabilityLocations()
        Next

        m_Logger.Debug("Updating capability file locations in labels")
        Dim Label As LabelDesignFile
        For Each Label In LabelDesigns
            Label.UpdateCapabilityLocations()
        Next

        m_Logger.Debug("Updating capability file locations in database")
        Dim Database As DatabaseDesignFile
        For Each Database In DatabaseDesigns

            Database.UpdateCapabilityLocations()

            ' When the flag is set (the default), every database record is flagged as changed
            ' before the save, so the whole database is written rather than only edited rows.
            If SetAllDataAsChanged Then
                m_Logger.Debug("Setting all change flags to changed")
                Database.SetAllDataToChanged()
            End If


            If Database.Database IsNot Nothing Then
                ' The media usage flag is passed through to the database save. A design without a
                ' loaded database is skipped.
                Database.Database.Save(updateMediaUsageFlags)
            End If

        Next
    End Sub

    Private Shared Sub updateCapabilityFileInProjectToLatestVersionFromInstall(capabilityListInProject As MXBindingList(Of ICapabilityFile),
                                                                       type As ICapabilityFile.CapabilityType,
                                                                       CapabilityDirectory As DirectoryInfo,
                                                                       BaseCapabilityRelativePath As String)

        For Each CapabilityFile As FileInfo In CapabilityDirectory.GetFiles("*.xml")
            Dim baseCapabilityFileName As String = String.Format("{0}\Scales\Capabilities\{1}\{2}",
                                                                 Globals.ApplicationLocation,
                                                                 BaseCapabilityRelativePath,
                                                                 CapabilityFile.Name)
            'make sure a copy action completes faster by checking for the existance of file first then check the hash. DateTime.Ticks is always slower than the hash function on smallish files
            If File.Exists(baseCapabilityFileName) AndAlso
             File.GetLastWriteTime(baseCapabilityFileName) <> File.GetLastWriteTime(CapabilityFile.FullName) Then

                Dim MD5InInstallFile As String = GalleNix.Common.CalculateMD5Checksum(baseCapabilityFileName)
                Dim MD5inProject As String = GalleNix.Common.CalculateMD5Checksum(CapabilityFile.FullName)

                'check that the file in the installation is downloaded and in the project is different. if so then replace the file in the project
                If MD5InInstallFile <> MD5inProject Then
                    Try
                        m_Logger.Info("replacing capability file in project with latest from installation. file being copied in =" & baseCapabilityFileName)
                        ' Only one ".old" copy is kept. A previous one is removed so that the Move
                        ' below does not fail because the target exists.
                        If File.Exists(CapabilityFile.FullName & ".old") Then
                            File.Delete(CapabilityFile.FullName & ".old")
                        End If

                        File.Move(CapabilityFile.FullName, CapabilityFile.FullName & ".old")
                        ' The project copy is renamed to ".old" before the installation file is
                        ' copied over its name, so a failed copy still leaves the previous content
                        ' in the ".old" file.
                        File.Copy(baseCapabilityFileName, CapabilityFile.FullName, True)

                    Catch ex As Exception
                        m_Logger.Error(ex)
                        ' A failure is shown and logged but does not stop the loop, and the file
                        ' is still added to the list below under its project path.
                        Dialog_Exception.ShowDialog(ex, False, False)
                    End Try

                End If
            End If

            ' Every XML file in the folder is listed, whether or not it was replaced, and the list
            ' is not cleared first. Close does the clearing.
            capabilityListInProject.Add(New CapabilityFile(CapabilityFile.FullName, type))
        Next
    End Sub

    ''' <summary>
    ''' Save the Project XML file to disk
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Save()

        Dim doc As XDocument

        m_Logger.Debug("Saving project.xml file")
        ' Rewrites Project.xml in full from the in-memory values. Elements not held by this class
        ' are not preserved. A null m_Temp produces an empty temp element, which
        ' RefreshProjectFileDataHelper reads back as unset.
        doc = <?xml version="1.0" encoding="UTF-8"?>
              <project xmlns="urn:dormeto:project">
                  <mxi_category><%= MXICategory %></mxi_category>
                  <customer><%= Customer %></customer>
                  <name><%= ProjectName %></name>
                  <scale><%= m_Scale %></scale>
                  <version><%= m_Version %></version>
                  <compatibility_level><%= GetProjectCompatibilityLevel() %></compatibility_level>
                  <temp><%= m_Temp %></temp>
                  <mxbusiness_version><%= IniFile.GetVersion() %></mxbusiness_version>
              </project>

        ' Saving overwrites the existing file. Location must already exist as a directory.
        doc.Save(Location & "\Project.xml")

    End Sub

    ''' <summary>
    ''' Returns "4.0.1" for the four listed scale types, compared case-insensitively. Every other
    ''' scale gets an empty string, which IsProjectCompatible treats as level 0.
    ''' </summary>
    Private Function GetProjectCompatibilityLevel() As String
        Select Case Me.Scale.ToUpperInvariant
            Case "IM SERIES", "M SERIES", "XS SERIES", "XSM SERIES"
                Return "4.0.1"

            Case Else

                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Load the properties from the project XML file
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RefreshProjectFileData() As Boolean
        ' Re-reads Project.xml from the current Location. Any failure, including a missing file,
        ' is logged and reported as False instead of being thrown.
        Dim Project As XDocument
        Try
            Project = XDocument.Load(Me.Location & "\Project.xml")
            Me.RefreshProjectFileDataHelper(Project, Me.Location)
            Return True

        Catch ex As Exception
            m_Logger.Error(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies every project.xml field into this instance. A missing element yields Nothing from the
    ''' XML axis Value, so scale, version and the other strings can be Nothing afterwards.
    ''' </summary>
    Private Sub RefreshProjectFileDataHelper(ProjectXML As XDocument, Location As String)
        Dim temp As String

        Me.Text = ProjectXML.<proj:project>.<proj:name>.Value

        Me.Customer = ProjectXML.<proj:project>.<proj:customer>.Value
        ' Only a missing customer element gets the translated "Undefined"; an empty element keeps
        ' its empty string.
        If IsNothing(Me.Customer) Then Me.Customer = Translate.GetScreenText("Undefined")
        Me.MXICategory = ProjectXML.<proj:project>.<proj:mxi_category>.Value
        m_Scale = ProjectXML.<proj:project>.<proj:scale>.Value
        m_Version = ProjectXML.<proj:project>.<proj:version>.Value
        m_MXBusinessVersion = ProjectXML.<proj:project>.<proj:mxbusiness_version>.Value
        temp = ProjectXML.<proj:project>.<proj:temp>.Value
        If Not String.IsNullOrEmpty(temp) Then
            ' CBool accepts the "True"/"False" text that Save writes. An empty element leaves
            ' m_Temp unchanged, so it stays unset on a fresh instance.
            m_Temp = CBool(temp)
        End If
        ' Location comes from the caller, not from the XML, so a project folder that has been
        ' moved still resolves to its new place.
        Me.Location = Location
        m_ProjectDirectories = New DirectoryInfo(Location & "\Data")
        Me.RefreshChildNodes()
    End Sub
    ''' <summary>
    ''' Change the projects name or Location
    ''' </summary>
    ''' <param name="NewName"></param>
    ''' <remarks></remarks>
    Public Sub ChangeSettings(ByVal NewName As String)
        ' Renaming changes the tree node text and is written to Project.xml immediately.
        Me.Text = NewName
        Me.Save()
    End Sub

    ''' <summary>
    ''' Close the Project
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Close(Optional ByVal Deleting As Boolean = False) As Boolean Implements IProject.Close
        ' The database design is asked to prompt for unsaved changes only on a normal, user-driven
        ' close. External-process closes and deletions close silently.
        Dim PromptToSaveDesign As Boolean
        If m_ExternalProcess Or Deleting Then
            PromptToSaveDesign = False
        Else
            PromptToSaveDesign = True
        End If

        ' If an editor refuses to close, the project stays fully open and nothing below runs.
        If Not EditorManager.CloseOpenEditors Then Return False

        If m_DatabaseDesigns.Count > 0 Then
            ' The handler is detached before closing, so a deletion event raised during the close
            ' cannot reach the design lists.
            If m_DatabaseDesigns.Item(0).Database IsNot Nothing Then RemoveHandler m_DatabaseDesigns.Item(0).Database.DesignDeleted, AddressOf DesignDeleted
            ' If the database design declines to close, for example after the user cancels the
            ' save prompt, Close stops here and the lists, event handlers and lock all stay in
            ' place.
            If m_DatabaseDesigns.Item(0).Close(PromptToSaveDesign) Then
                m_DatabaseDesigns.Item(0) = Nothing
            Else
                Return False
            End If
        End If

        ' All seven lists are emptied, so a later Open rebuilds capabilities and designs from disk
        ' without duplicates.
        m_DatabaseDesigns.Clear()
        m_KeyboardDesigns.Clear()
        m_LabelDesigns.Clear()
        m_DatabaseCapabilities.Clear()
        m_KeyboardCapabilities.Clear()
        m_LabelCapabilities.Clear()
        m_PrinterCapabilities.Clear()

        RemoveHandler EditorManager.LabelChanged, AddressOf RefreshLabelsHandler
        RemoveHandler EditorManager.KeyboardChanged, AddressOf RefreshKeyboards

        ' Closing the lock stream deletes the lock file, which lets other instances open the
        ' project again.
        UnLockProject()

        m_Open = False
        Return True
    End Function

    ''' <summary>
    ''' Keeps the keyboard and label lists in step with the database when a design row is deleted,
    ''' by removing the list entry with the same ID. Deleted database designs are not handled here,
    ''' and errors are shown rather than passed back to the database.
    ''' </summary>
    Private Sub DesignDeleted(sender As Object, e As DesignDeletedEventArgs)
        Try
            Select Case e.DesignType

                Case DesignDeletedEventArgs.DesignTypeEnum.KeyboardDesign
                    Dim ref = m_KeyboardDesigns.Where(Function(w) w.ID = e.Id).FirstOrDefault
                    If ref IsNot Nothing Then
                        m_KeyboardDesigns.Remove(ref)
                    End If

                Case DesignDeletedEventArgs.DesignTypeEnum.LabelDesign
                    Dim ref = m_LabelDesigns.Where(Function(w) w.ID = e.Id).FirstOrDefault
                    If ref IsNot Nothing Then
                        m_LabelDesigns.Remove(ref)
                    End If

            End Select
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Export the project to zip file
    ''' </summary>
    ''' <param name="ZipFilename"></param>
    ''' <param name="IncludeBackups"></param>
    ''' <param name="IncludeMedia"></param>
    ''' <param name="ExportForMXi"></param>
    ''' <remarks></remarks>
    Public Sub Export(ByVal ZipFilename As String, IncludeBackups As Boolean, IncludeMedia As Boolean,
                       ExportForMXi As Boolean)

        ' Exports the project folder as a zip. It first closes the project (releasing the lock)
        ' and adds a database backup and the shared report files to the folder. Backups, media,
        ' MXI.BIN and the lock file are left out of the archive, and totals paths are shortened.
        ' For MXi the zip is wrapped in an outer .MXI archive. The project is left closed
        ' afterwards, so callers must Open it again.
        Dim projectDirectory As String
        Dim projectMXiFile As String
        Dim dbOldBackupFileLocation As String
        Dim ProjectZipFilename As String


        dbOldBackupFileLocation = String.Format("{0}\{1}", Me.Location, "SQLBackup")
        projectDirectory = String.Format("{0}\{1}", Me.Location, "Reports")
        projectMXiFile = Me.Location & "\MXI.BIN"

        If Not ExportForMXi Then
            ' The archive is first built in the temp folder under the destination file name, then
            ' moved, so a failed save never leaves a partial file at the destination.
            ProjectZipFilename = Path.Combine(Path.GetTempPath, Path.GetFileName(ZipFilename))
        Else
            ' For MXi, the inner archive takes the destination's base name with a ".mxtool"
            ' extension. For example, "C:\Out\Shop.mxi" gives "<temp>\Shop.mxtool".
            ProjectZipFilename = Path.Combine(Path.GetTempPath, String.Concat(Path.GetFileNameWithoutExtension(ZipFilename), ".mxtool"))
        End If

        Try
            ' Closing here releases the lock file and the open database files before the folder is
            ' backed up and zipped.
            If Me.IsOpen Then Me.Close(False)

            If File.Exists(ZipFilename) Then
                File.Delete(ZipFilename)
            End If

            ' Make BCP of database.
            ' Biggest problem is bulk could have a different type of database i.e. 2012 to others
            ' noticed when couldn't upload mdf file
            SQLCEDatabaseFunctions.BackupDatabaseBCP(dbOldBackupFileLocation, SQLCEDatabaseFunctions.DatabaseNamesEnum.ZALVIRIO)

            ' Store static reports data in project
            FileIO.FileSystem.CopyDirectory(Globals.ApplicationDataLocation & "\Reports", projectDirectory, True)

            'ZIP entire directory
            Using _Project As New ZipFile()
                ' Entry names use a non-default encoding only when a name cannot be stored
                ' otherwise.
                _Project.AlternateEncodingUsage = ZipOption.AsNecessary
                _Project.AddDirectory(Me.Location)

                Dim filesToRemove As New List(Of String)
                Dim totalFilesToRemove As New List(Of ZipEntry)
                ' Entries to drop are collected first and removed after the loop, because removing
                ' entries while enumerating _Project.Entries would change the collection being
                ' walked.
                For Each Entry In _Project.Entries
                    ' MXI.BIN is matched case-insensitively anywhere in the entry path. For MXi
                    ' exports it is added separately to the outer archive instead.
                    If Entry.FileName.ToUpper.Contains("MXI.BIN") Then
                        filesToRemove.Add(Entry.FileName.ToString)
                    End If

                    ' Entry names use "/" and are relative to the project folder, so "Backup/" and
                    ' "Data/Media/" mean the top-level backup folder and the media folder.
                    ' Directory entries are kept, so the empty folders stay in the archive.
                    If (Not IncludeBackups) AndAlso (Entry.FileName.StartsWith("Backup/")) AndAlso (Not Entry.IsDirectory) Then
                        filesToRemove.Add(Entry.FileName.ToString)
                    End If

                    If (Not IncludeMedia) AndAlso (Entry.FileName.StartsWith("Data/Media/")) AndAlso (Not Entry.IsDirectory) Then
                        filesToRemove.Add(Entry.FileName.ToString)
                    End If

                    If (Entry.FileName.StartsWith("Data/Totals/")) Then
                        totalFilesToRemove.Add(Entry)
                    End If

                    ' The lock file is only left out if it still exists, for example when it is
                    ' held by another process.
                    If Entry.FileName.ToLowerInvariant = "project.xml.lock" Then
                        filesToRemove.Add(Entry.FileName.ToString)
                    End If
                Next

                For Each entryName In filesToRemove
                    _Project.RemoveEntry(entryName)
                Next


                ' Totals entries with at least five path parts have their fourth part (the "day"
                ' folder) cut to its first two characters. For example,
                ' "Data/Totals/A/AB99/t.totals" becomes "Data/Totals/A/AB/t.totals". Shorter paths
                ' are left as they are.
                For Each entr As ZipEntry In totalFilesToRemove
                    Dim splitStrings() As String = entr.FileName.Split("/"c)
                    If splitStrings.Length >= 5 Then
                        Dim day As String = splitStrings(3)
                        Dim month As String = day.Substring(0, 2)
                        entr.FileName = entr.FileName.Replace("/" & day, "/" & month)
                    End If
                Next

                ' The destination folder is created in advance so that the later Move or .MXI save
                ' has somewhere to go.
                If Not Directory.Exists(Path.GetDirectoryName(ZipFilename)) Then
                    Directory.CreateDirectory(Path.GetDirectoryName(ZipFilename))
                End If

                _Project.Save(ProjectZipFilename)
            End Using

            If Not ExportForMXi Then
                ' Move fails if a file already exists at ZipFilename. The Delete at the start of
                ' the Try covers the case where one existed before the export.
                IO.File.Move(ProjectZipFilename, ZipFilename)
            Else
                Using ZipMxi As New ZipFile
                    ' The mxi file is another zip file that contains the project xml and the mxtool file that has been zipped
                    ' so as we don't have a project.xml on disk, we will load it in temporarily, modify it then inject it back into a
                    ' memory stream.
                    Dim projectXml = XDocument.Load(String.Format("{0}\{1}", Me.Location, "Project.xml"))
                    Dim xmlns As XNamespace
                    xmlns = XNamespace.Get("urn:dormeto:project")
                    Dim projectRoot = xmlns.GetName("project")
                    Dim scale = xmlns.GetName("scale")
                    Dim version = xmlns.GetName("version")

                    ' Every "XT" in the scale text becomes "XM" for the MXi copy only.
                    projectXml.Elements(projectRoot).Elements(scale).Value = Me.m_Scale.Replace("XT", "XM")

                    If Not MXSettings.Comms_IncludeDotsForMXiExport Then
                        ' Unless the setting asks to keep them, the dots are removed from the
                        ' version. For example, "4.0.1" becomes "401" in the exported copy.
                        projectXml.Elements(projectRoot).Elements(version).Value = Me.m_Version.Replace(".", "")
                    End If

                    ZipMxi.AddEntry("Project.xml", projectXml.ToString)
                    ' An empty archive directory places the inner .mxtool archive and MXI.BIN at
                    ' the root of the outer archive. MXI.BIN must exist in the project folder, or
                    ' the save fails.
                    ZipMxi.AddFile(ProjectZipFilename, "")
                    ZipMxi.AddFile(projectMXiFile, "")

                    ' The outer archive is written next to ZipFilename, using its base name with
                    ' an ".MXI" extension.
                    ZipMxi.Save(String.Format("{0}\{1}.MXI", Path.GetDirectoryName(ZipFilename), Path.GetFileNameWithoutExtension(ZipFilename)))
                End Using
            End If

            'Project is zipped and the MXi file could be transfered from the source directory to the destination
            'make sure every user of the machine has access to this file (Modify)
            If File.Exists(ZipFilename) = True Then GalleNix.Common.GrantAccess(ZipFilename)
        Finally
            Try
                ' Cleanup runs whether or not the export succeeded. Errors here are only logged,
                ' so they never hide an exception thrown by the Try block.
                If Me.IsOpen Then Me.Close(False)
                If Directory.Exists(dbOldBackupFileLocation) Then Directory.Delete(dbOldBackupFileLocation, True)
                If Directory.Exists(projectDirectory) Then Directory.Delete(projectDirectory, True)

            Catch ex As Exception
                m_Logger.Error(ex)
            End Try

        End Try
    End Sub

    Public Sub CreateDatabase(LoadDefaults As Boolean)
        ' Uses the first database capability file, so DatabaseCapabilities must already have been
        ' filled by Open. The new database design is built under Data\Database.
        Dim Design = New DatabaseDesignFile(Me, m_DatabaseCapabilities.Item(0).Filename, Me.Location & "\Data\Database", LoadDefaults)
    End Sub
    ''' <summary>
    ''' Used to import a Keyboard scan
    ''' </summary>
    ''' <param name="Capability"></param>
    ''' <remarks></remarks>
    Public Sub CreateKeyboardDesign(ByVal Capability As String)
        Try
            ' Errors from creating the keyboard are shown and logged here, not passed back to the
            ' caller.
            EditorManager.CreateKeyboard(Me, Capability)
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Merge the selected keyboard designs into one keyboard then import it
    ''' </summary>
    ''' <param name="Filenames"></param>
    ''' <remarks></remarks>
    Public Sub MergeKeyboardDesigns(Filenames As List(Of String), NewDesignName As String, NewDesignFilename As String,
                            NewDesignID As Integer)

        ' OK This is a two stage process
        '   1)  Merge
        '
        '   To perform the merge change the 
        '       <id> attributes (renumber them serially)
        '       <reference> tags change the same tag 
        '       <menu name>
        '
        '   Then of course place entire menu node into a new XML 
        ' 
        '   2)  Import design as usual

        Dim DesignsXMLFile As List(Of XDocument)
        ' Every file is parsed before anything is checked, so a missing or malformed file throws
        ' before any merge work starts.
        DesignsXMLFile = New List(Of XDocument)
        For Each fname In Filenames
            Dim myXML As XDocument
            myXML = XDocument.Load(fname)
            DesignsXMLFile.Add(myXML)
        Next

        'Are all the designs on the list of the same scale/key cap size ?

        Dim DesignCategories As IEnumerable(Of String)

        ' Collects the type attribute of each root menu element. A file with no type attribute
        ' contributes Nothing.
        DesignCategories = From cat In DesignsXMLFile Select cat.<menu>.@type


        ' True when the designs share at most one type value. The new root copies capability and
        ' type from the first file and starts with pages="0".
        If DesignCategories.Distinct().Skip(1).Count() = 0 Then
            Dim capability1 As String = DesignsXMLFile(0).<menu>.@capability
            Dim type As String = DesignsXMLFile(0).<menu>.@type
            Dim newXML = New XDocument(<menu name=<%= NewDesignName %> id=<%= NewDesignID %> capability=<%= capability1 %> type=<%= type %> pages="0"></menu>)

            ' Keyboard references are renumbered from 1 across all files, in file order. For
            ' example, two files with references 1 and 2 each become 1, 2 and 3, 4.
            Dim currentMenu As Integer = 1
            Dim DesignNames As New HashSet(Of String)
            For Each xd In DesignsXMLFile 'This list is files that need to be merged
                ' Maps old to new references for the current file only, so each file's key
                ' references resolve within that file. A reference repeated inside one file makes
                ' Add throw.
                Dim ReplaceReferences As New Dictionary(Of String, String)

                For Each N In xd.<menu>.<keyboard>

                    Dim ref = N.@reference
                    ReplaceReferences.Add(ref, currentMenu)
                    N.@reference = CStr(currentMenu)
                    currentMenu += 1

                    Dim oldName = N.@name
                    Dim newName = oldName
                    ' A repeated keyboard name gets the first free "(n)" suffix. For example, a
                    ' second "Main" becomes "Main(1)" and a third becomes "Main(2)". The first
                    ' occurrence keeps its name.
                    If DesignNames.Contains(newName) = True Then
                        Dim index = 1

                        Do
                            newName = $"{oldName}({index})"
                            If DesignNames.Contains(newName) = False Then
                                N.@name = newName
                                Exit Do
                            End If

                            index += 1
                        Loop

                    End If

                    DesignNames.Add(newName)

                Next

                Dim baseDesignforMenus As XDocument
                ' The menu limit comes from the max_refs attribute of the scale element in the
                ' first file's capability file, with a default of 100.
                baseDesignforMenus = XDocument.Load(capability1)
                Dim MaxRefs As Integer = 100
                If Not baseDesignforMenus.<scale>.@max_refs Is Nothing Then
                    MaxRefs = baseDesignforMenus.<scale>.@max_refs
                End If
                ' currentMenu is one more than the number of menus renumbered so far. With the
                ' default limit, 98 menus (currentMenu 99) pass and 99 menus (currentMenu 100)
                ' stop the merge. No file is written in that case.
                If currentMenu >= MaxRefs Then
                    ABMessageBox.Show("Cannot merge the selected keyboards because there are too many menus", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                For Each menuIDs In xd.<menu>.<keyboard>
                    Dim LoopKeys = menuIDs.<keys>.<key>
                    For Each keyEntry In LoopKeys
                        'Fix any reference to a menu that has been renumbered
                        Dim PropOperationID = CType(keyEntry.XPathEvaluate("property[@name='operation_id']"), IEnumerable).Cast(Of XElement).FirstOrDefault()
                        Dim PropRef1 = CType(keyEntry.XPathEvaluate("property[@name='reference_1']"), IEnumerable).Cast(Of XElement).FirstOrDefault()
                        Dim TempPropRef = CType(keyEntry.XPathEvaluate("property[@name='reference_66']"), IEnumerable).Cast(Of XElement).FirstOrDefault() 'shortcut menu

                        ' Operation 304 keys point at a menu through reference_1. Those references
                        ' are translated to the new numbers, and other operations are left
                        ' unchanged.
                        If PropOperationID IsNot Nothing AndAlso PropOperationID.Value = "304" Then
                            If PropRef1 IsNot Nothing AndAlso Not PropRef1.Value = "0" Then 'some DIC shortcut keys have a menu item accessible on a different hard key
                                'Now change the menu number here
                                If ReplaceReferences.ContainsKey(PropRef1.Value) Then
                                    ' The stored value is the new menu number from this file's
                                    ' map.
                                    PropRef1.Value = ReplaceReferences(PropRef1.Value)
                                Else
                                    'Key programmed on this page referencing a hidden menu so remove the key
                                    PropOperationID.Value = "0"
                                    PropRef1.Value = "0"
                                End If
                            Else
                                ' A 304 key whose reference_1 is "0" is cleared to operation 0 as
                                ' well.
                                PropOperationID.Value = "0"
                                PropRef1.Value = "0"
                            End If
                        End If
                    Next

                    ' Adding a keyboard element that already has a parent in its source document
                    ' puts a copy into the new menu, so the source documents are not changed.
                    newXML.Descendants("menu").FirstOrDefault.Add(menuIDs)
                Next
            Next ' XDoc in DesignsXMLFile

            ' Save XML design in designs grid
            Dim NewDesignFile = GetUniqueFilename(Path.GetDirectoryName(NewDesignFilename), "Merged", "kbd")

            newXML.Save(NewDesignFile)

            'Load this file into MXDatabase
            Dim Design As DesignFileBase
            ' The merged file becomes a design like any other: ID and name are set, it is saved,
            ' its details are read, and it is marked AddedOrEdited so that it shows up as new.
            Design = New KeyboardDesignFile(Me, NewDesignFile)
            Design.ID = NewDesignID
            Design.Name = NewDesignName
            Design.Save()
            Design.GetDetails()
            Design.State = DesignFileBase.DesignStateEnum.AddedOrEdited
            m_KeyboardDesigns.Add(Design)
        Else
            ABMessageBox.Show("The selected keyboard designs must be all the same type", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Given a file path a filename and an extension this function will check for an existing file and if it does exist it will put a increment on the filename
    ''' and recheck until a unique filepath is found. If it does not exist then orginal format and filename will be returned.
    ''' There is no clash checking in MXBDataset so a file called Test.kbd is the same as a file called Test(1).kbd
    ''' </summary>
    ''' <param name="Path"></param>
    ''' <param name="Filename"></param>
    ''' <param name="Extension"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetUniqueFilename(Path As String, Filename As String, Extension As String) As String
        Dim NewFilename As String
        ' Returns the plain name when it is free. Otherwise it tries suffixes from 1 upward; for
        ' example, with Merged.kbd and Merged(1).kbd present, it returns "...\Merged(2).kbd".
        NewFilename = $"{Path}\{Filename}.{Extension}"
        If Not File.Exists(NewFilename) Then Return NewFilename
        Dim index As Integer = 1

        ' The loop has no upper limit and ends at the first name that does not exist on disk.
        Do
            NewFilename = $"{Path}\{Filename}({index}).{Extension}"
            If Not File.Exists(NewFilename) Then
                Return NewFilename
            End If

            index += 1
        Loop

    End Function

    ''' <summary>
    ''' Create a new design from this one
    ''' </summary>
    ''' <param name="OldDesignFile"></param>
    ''' <param name="NewDesignFile"></param>
    ''' <param name="NewName"></param>
    ''' <param name="NewID"></param>
    ''' <param name="DesignType"></param>
    ''' <remarks></remarks>
    Public Sub CopyDesign(OldDesignFile As String, NewDesignFile As String, NewName As String, NewID As String, DesignType As ICapabilityFile.CapabilityType, NewStationery As String)
        Try
            ' The copy overwrites any file already at NewDesignFile.
            System.IO.File.Copy(OldDesignFile, NewDesignFile, True)
            Dim DesignList As IBindingList

            Dim NewDesign As DesignFileBase

            Select Case DesignType
                Case ICapabilityFile.CapabilityType.Keyboard
                    ' The copied file still holds the source's ID: its row is written on Save, under the new ID.
                    NewDesign = New KeyboardDesignFile(Me, NewDesignFile, False)
                    DesignList = m_KeyboardDesigns

                Case ICapabilityFile.CapabilityType.Label
                    NewDesign = New LabelDesignFile(Me, NewDesignFile)
                    DesignList = m_LabelDesigns

                ' Types other than keyboard and label return here, after the file has already been
                ' copied.
                Case Else
                    Exit Sub
            End Select

            NewDesign.ID = NewID
            NewDesign.Name = NewName
            ' The design is saved under its new ID and name before the details are read back, so
            ' the list shows the new values.
            NewDesign.Save()
            NewDesign.GetDetails()
            ' set new as added so keyboard will be displayed
            NewDesign.State = DesignFileBase.DesignStateEnum.AddedOrEdited

            If DesignType = ICapabilityFile.CapabilityType.Label Then
                ' The stationery is applied only to labels, after the save.
                CType(NewDesign, LabelDesignFile).UpdateStationery(NewStationery)
            End If

            ' Finds an existing design in the list that already uses the new ID. It is replaced
            ' below, and its file is deleted.
            Dim OldDesign = (From design As DesignFileBase In DesignList Where design.ID = NewID Select design).FirstOrDefault

            Try
                IO.File.Delete(OldDesign.Filename)
            Catch ex As Exception
                ' A failed file delete is only logged, and the list is still updated.
                m_Logger.Error(ex)
            End Try
            DesignList.Remove(OldDesign)
            DesignList.Add(NewDesign)

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Used to import Label scan
    ''' </summary>
    ''' <param name="Capability"></param>
    ''' <remarks></remarks>
    Public Sub CreateLabelDesign(Capability As String)
        Try
            EditorManager.CreateLabel(Me, Capability)
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Load the data
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadData()
        ' A full reload empties all three design lists first. Capability lists are left alone.
        m_DatabaseDesigns.Clear()
        m_KeyboardDesigns.Clear()
        m_LabelDesigns.Clear()

        Dim Directory As DirectoryInfo
        ' In name order, as Windows lists them: Database first, which the keyboard and label loads point at their folders.
        For Each Directory In m_ProjectDirectories.GetDirectories.OrderBy(Function(d) d.Name)
            LoadData(Directory.Name, "")
        Next

    End Sub

    ''' <summary>
    ''' Dispatches a load by data folder name. An unknown folder name does nothing. On an
    ''' IOException it tries up to three times in all, sleeping one second between attempts, so the
    ''' wait totals at most two seconds before the last exception is rethrown. Other exceptions are
    ''' not retried.
    ''' </summary>
    Private Sub LoadData(ByVal directory As String, ByVal filename As String)
        For tries = 1 To 3

            Try
                Select Case directory
                    Case "Database"
                        LoadDatabase()
                    Case "Keyboards"
                        LoadKeyboards(filename)
                    Case "Labels"
                        LoadLabels(filename)
                End Select
                Exit For
            Catch ex As IO.IOException
                If tries = 3 Then
                    Throw
                Else
                    'error trying to read the file, wait 1 second and try again
                    m_Logger.Error("Exception occured, retrying", ex)
                    System.Threading.Thread.Sleep(1000)
                End If
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Expects the database design to be loaded, because entry 0 is read without a check. When
    ''' nothing is AddedOrEdited, the function ends without a Return and gives Boolean's default,
    ''' False.
    ''' </summary>
    Public Function ContainsChanges() As Boolean
        'Project contains changes if the database has changed or any labels or keyboards have changed
        If m_DatabaseDesigns.Item(0).State = DesignFileBase.DesignStateEnum.AddedOrEdited Then Return True

        For Each Design As DesignFileBase In m_LabelDesigns
            If Design.State = DesignFileBase.DesignStateEnum.AddedOrEdited Then Return True
        Next

        For Each Design As DesignFileBase In m_KeyboardDesigns
            If Design.State = DesignFileBase.DesignStateEnum.AddedOrEdited Then Return True
        Next
    End Function

    ''' <summary>
    ''' Load the Database
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadDatabase()

        ' All three paths sit in Data\Database. Only the .xml and .bak names are used below.
        Dim DatabaseFile As String = IO.Path.Combine(m_ProjectDirectories.FullName, "Database", "Database.xml")
        Dim BackupDatabaseFile As String = IO.Path.Combine(m_ProjectDirectories.FullName, "Database", "Database.bak")
        Dim TempDatabaseFile As String = IO.Path.Combine(m_ProjectDirectories.FullName, "Database", "Database.tmp")

        'Check for the existence of the backup file (i.e. Something went wrong writing the database previously)
        If Not IO.File.Exists(DatabaseFile) Then
            ' A missing Database.xml with a Database.bak present is recovered by renaming the
            ' backup, before the existence check below.
            If IO.File.Exists(BackupDatabaseFile) Then
                m_Logger.Warn("Database.xml not found but a backup exists")
                IO.File.Move(BackupDatabaseFile, DatabaseFile)
            End If
        End If

        If IO.File.Exists(DatabaseFile) Then
            ' The database design is created and opened only once. A second call while one is
            ' loaded does nothing.
            If m_DatabaseDesigns.Count = 0 Then
                Dim Database = New DatabaseDesignFile(Me, DatabaseFile)
                Database.Open()
                m_DatabaseDesigns.Add(Database)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refresh the keyboards. If a filename is supplied only that file will be refreshed
    ''' </summary>
    ''' <param name="FileName"></param>
    ''' <remarks></remarks>
    Friend Sub RefreshKeyboards(ByVal FileName As String)
        ' Reloads one keyboard file, or all of them when FileName is empty, through LoadData's
        ' retry logic.
        LoadData("Keyboards", FileName)
    End Sub

    ''' <summary>
    ''' LoadData the keyboard designs
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadKeyboards(ByVal FileName As String)

        ' Before any design is read, the database is told where the keyboard folder is, if a
        ' database design is loaded.
        Dim KeyboardDirectory = New DirectoryInfo(m_ProjectDirectories.FullName & "\Keyboards")
        If DatabaseDesigns.Count > 0 Then
            DatabaseDesigns(0).Database.KeyboardDesignLocation = KeyboardDirectory.FullName
        End If

        'If no filename is specified or the list is empty then get refresh them all
        If FileName = "" Or m_KeyboardDesigns.Count = 0 Then
            m_Logger.Debug("Refreshing all keyboards")
            'Save any deleted keyboards
            Dim TempDeletedDesigns As New ArrayList
            ' Designs marked Deleted are set aside so they survive the reload and can still be
            ' shown. The reload itself only reads files that are still on disk.
            For Each Keyboard In m_KeyboardDesigns
                If Keyboard.State = DesignFileBase.DesignStateEnum.Deleted Then
                    TempDeletedDesigns.Add(Keyboard)
                End If
            Next

            'Clear the binding list
            m_KeyboardDesigns.Clear()

            'Load all keyboard files
            m_Logger.Debug("Getting all designs from " & KeyboardDirectory.FullName)
            Dim Files() As FileInfo

            Files = KeyboardDirectory.GetFiles("*.kbd")

            Dim File As FileInfo
            For Each File In Files
                m_Logger.Trace("Processing design file " & File.FullName)
                Dim Keyboard As New KeyboardDesignFile(Me, File.FullName)
                ' Designs read in a full reload start as Unchanged. Only single-file refreshes
                ' mark a design AddedOrEdited.
                Keyboard.State = DesignFileBase.DesignStateEnum.Unchanged
                m_Logger.Debug("Checking capability exists")
                ' The reference is upgraded first, so the existence check then looks for the
                ' upgraded file name.
                UpgradeCapabilityFileReference(Keyboard)
                CheckKeyboardCapabilityExists(Keyboard)
                m_KeyboardDesigns.Add(Keyboard)
            Next

            'REstore any deleted files (so they may be displayed in the grid)
            For Each designFile In TempDeletedDesigns
                m_KeyboardDesigns.Add(designFile)
            Next

            'Otherwise just refresh the specified keyboard
        Else
            m_Logger.Debug("Refreshing keyboard " & FileName)
            Dim Keyboard As KeyboardDesignFile
            ' Matches on exact Filename text, so a differently written path for the same file adds
            ' a second entry.
            Keyboard = (From kybs In m_KeyboardDesigns Where kybs.Filename = FileName Select kybs).FirstOrDefault

            If IsNothing(Keyboard) Then
                m_Logger.Trace("Processing design file " & FileName)
                Keyboard = New KeyboardDesignFile(Me, FileName)
                m_Logger.Debug("Checking capability exists")
                UpgradeCapabilityFileReference(Keyboard)
                CheckKeyboardCapabilityExists(Keyboard)
                m_KeyboardDesigns.Add(Keyboard)
            Else
                ' An existing entry is refreshed in place, which keeps the same object in the
                ' binding list.
                Keyboard.Refresh()
            End If

            m_Logger.Debug("Reading design details")
            Keyboard.GetDetails()
            ' A single-file refresh comes from an editor change, so the design is flagged as
            ' edited.
            Keyboard.State = DesignFileBase.DesignStateEnum.AddedOrEdited
        End If

    End Sub

    ''' <summary>
    ''' Rewrites a keyboard design's capability reference to point into this project's Keyboard
    ''' Designer capability folder, with the four-digit part replaced by the scale's current
    ''' keyboard version. The design is saved only when the path changes. Names that do not match
    ''' the pattern, or an unsupported scale, leave the design unchanged.
    ''' </summary>
    Private Sub UpgradeCapabilityFileReference(DesignFile As KeyboardDesignFile)
        Dim currentCapabilityFileName = DesignFile.CapabilityFileName
        Dim Scale = SupportedScales.Scale.Where(Function(w) w.Type.ToUpperInvariant = m_Scale.ToUpperInvariant And w.Version = m_Version).FirstOrDefault
        Dim fullCapabilityfilename = System.IO.Path.GetFileName(DesignFile.CapabilityFileName)
        ' Groups: 1 is everything before the last "_xx_dddd_" run (the greedy group takes as much
        ' as it can), 2 is two characters, 3 is four digits, and 4 is the rest. For example,
        ' "Alias_AB_1234_Std.xml" with keyboard version "5678" gives
        ' "<Location>\Capabilities\Keyboard Designer\Alias_AB_5678_Std.xml".
        Dim CapabilityFilenameRegex As String = "^(.*)_(..)_(\d\d\d\d)_(.*).xml$"
        Dim RegexMatchResult As Match = Regex.Match(fullCapabilityfilename, CapabilityFilenameRegex, RegexOptions.IgnoreCase)
        If RegexMatchResult.Success AndAlso Scale IsNot Nothing Then
            Dim newcap As String = String.Format("{0}\Capabilities\Keyboard Designer\{1}_{2}_{3}_{4}.xml",
                 Me.Location, RegexMatchResult.Groups(1), RegexMatchResult.Groups(2), Scale.KeyboardVersion, RegexMatchResult.Groups(4))
            If newcap <> currentCapabilityFileName Then
                DesignFile.CapabilityFileName = newcap
                DesignFile.Save()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Restores a missing capability file for a keyboard design by copying the file of the same
    ''' name from the installation's Keyboard Designer folder. References beginning with
    ''' "[REPLACEME]" are skipped, and every failure is only logged.
    ''' </summary>
    Private Sub CheckKeyboardCapabilityExists(DesignFile As KeyboardDesignFile)
        Try
            If Not File.Exists(DesignFile.CapabilityFileName) And Not DesignFile.CapabilityFileName.StartsWith("[REPLACEME]") Then
                ' Linked file does not exist, check install folder.
                m_Logger.InfoFormat("Capability file {0} for design {1} does not exist!", DesignFile.CapabilityFileName, DesignFile.Filename)
                Dim fileName As String = Path.GetFileName(DesignFile.CapabilityFileName)
                Dim installedCapability As String = String.Format("{0}\Scales\Capabilities\Keyboard Designer\{1}", Globals.ApplicationLocation, fileName)
                If File.Exists(installedCapability) Then
                    m_Logger.InfoFormat("Copying {0} to {1}", installedCapability, DesignFile.CapabilityFileName)
                    ' The copy goes to the exact path the design references, overwriting any
                    ' existing file.
                    File.Copy(installedCapability, DesignFile.CapabilityFileName, True)
                Else
                    m_Logger.Info(installedCapability & " does not exist!")
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try

    End Sub

    Private Sub RefreshLabelsHandler(ByVal FileName As String)
        ' Pauses 100 ms before the label file is read. Read failures after that are handled by the
        ' retry in LoadData.
        Threading.Thread.Sleep(100)
        RefreshLabels(FileName)
    End Sub

    Friend Sub RefreshLabels(ByVal FileName As String)
        ' Reloads one label file, or all of them when FileName is empty, through LoadData's retry
        ' logic.
        LoadData("Labels", FileName)
    End Sub

    ''' <summary>
    ''' Load the label designs. If a specific filename is provided only that design file will be loaded
    ''' </summary>
    ''' <param name="FileName"></param>
    ''' <remarks></remarks>
    Private Sub LoadLabels(ByVal FileName As String)

        ' The stationery path must be set before RemoveInvalidStationery, which opens the file
        ' through StationeryFile.
        m_StationeryFile = String.Format("{0}\{1}\{2}", Me.Location, "\Data\Labels\Stationery", "Stationery.xml")
        RemoveInvalidStationery()

        Dim LabelDirectory = New DirectoryInfo(m_ProjectDirectories.FullName & "\Labels")
        ' The database is told where the label folder is before any label design is read, if a
        ' database design is loaded.
        If DatabaseDesigns.Count > 0 Then
            DatabaseDesigns(0).Database.LabelDesignLocation = LabelDirectory.FullName
        End If

        'If no filename is specified then refresh them all
        If FileName = "" Then
            m_Logger.Debug("Refreshing all labels")

            'Save any deleted labels
            Dim TempDeletedDesigns As New ArrayList
            ' Labels marked Deleted are kept across the reload so they can still be shown, in the
            ' same way as for keyboards.
            For Each Label In m_LabelDesigns
                If Label.State = DesignFileBase.DesignStateEnum.Deleted Then
                    TempDeletedDesigns.Add(Label)
                End If
            Next

            'Clear the binding list
            m_LabelDesigns.Clear()

            'LoadData all label files
            m_Logger.Debug("Getting all designs from " & LabelDirectory.FullName)
            Dim Files() As FileInfo

            Files = LabelDirectory.GetFiles("*.awx")

            Dim File As FileInfo
            For Each File In Files
                m_Logger.Trace("Processing design file " & File.FullName)
                Dim Label As New LabelDesignFile(Me, File.FullName)
                ' Labels read in a full reload start as Unchanged.
                Label.State = DesignFileBase.DesignStateEnum.Unchanged
                m_LabelDesigns.Add(Label)
            Next

            'Restore any deleted files (so they can be displayed in the grid)
            For Each designFile In TempDeletedDesigns
                m_LabelDesigns.Add(designFile)
            Next

            'Otherwise just refresh the specified file
        Else
            m_Logger.Debug("Refreshing keyboard " & FileName)
            Dim Label As LabelDesignFile
            ' Matches on exact Filename text. A label that is not yet listed is constructed and
            ' added; a listed one is refreshed in place.
            Label = (From lbls In m_LabelDesigns Where lbls.Filename = FileName Select lbls).FirstOrDefault
            If IsNothing(Label) Then
                m_Logger.Trace("Processing design file " & FileName)
                Label = New LabelDesignFile(Me, FileName)
                m_LabelDesigns.Add(Label)
            Else
                Label.Refresh()
            End If

            m_Logger.Debug("Reading design details")
            Label.GetDetails()
            ' A single-file refresh is flagged as edited, in the same way as for keyboards.
            Label.State = DesignFileBase.DesignStateEnum.AddedOrEdited
        End If


    End Sub

    ''' <summary>
    ''' Tries to create an exculsive lock on the project. The lock is created by creating a file and setting it to destroy on close
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function LockProject() As Boolean
        ' Tries for one minute to create the lock file exclusively. CreateNew fails while the file
        ' exists, and each failure waits five seconds, so there are about twelve attempts. After
        ' that, one last attempt deletes the existing file and creates it again. A file still held
        ' open by another instance cannot be deleted, so that attempt fails and False is returned.
        Dim LockFileName As String = Location & "\Project.xml.lock"
        Dim startTime As Date = Date.Now

        While startTime.AddMinutes(1) > Date.Now
            Try
                ' FileShare.None keeps other processes from opening the file, and DeleteOnClose
                ' removes it when m_LockFile is closed.
                m_LockFile = New FileStream(LockFileName, FileMode.CreateNew, FileAccess.ReadWrite, FileShare.None, 1, FileOptions.DeleteOnClose)
                Return True
            Catch ex As IOException
                'file is locked by antivirus or other process try again after delay
                System.Threading.Thread.Sleep(5000)
            End Try
        End While

        'last try was 5 seconds ago so try one more time and return this result
        Try
            If File.Exists(LockFileName) Then
                ' Removes a lock file that is still on disk but no longer held open, so the
                ' project can be opened again.
                File.Delete(LockFileName)
            End If
            m_LockFile = New FileStream(LockFileName, FileMode.CreateNew, FileAccess.ReadWrite, FileShare.None, 1, FileOptions.DeleteOnClose)
            Return True
        Catch ex As IOException
            m_Logger.Error("anticipated exception attempting to lock an already locked project", ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Release the lock file making the project available to other instances of MXTool
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UnLockProject()
        'Release the lock file
        If (m_LockFile IsNot Nothing) Then
            ' Closing the stream removes the lock file. The field is not reset, and a second call
            ' is harmless because closing a closed stream does nothing.
            m_LockFile.Close()
        End If
    End Sub

    ''' <summary>
    ''' Refresh any Child Nodes
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshChildNodes()
        Nodes.Clear()
        ' The project node always has exactly one child, showing scale and version, with image
        ' index 2 for both states. The Scale and Version setters call this again.
        Nodes.Add(New TreeNode(Me.Scale & " " & Me.Version, 2, 2))
    End Sub

    Private Sub RemoveInvalidStationery()
        ' Reads the stationery file at StationeryFile and fills in missing sizes.
        Dim Stationery = New Stationery(StationeryFile)
        If Stationery IsNot Nothing Then

            'Project must have a default width and height set
            For Each StationeryDesign In Stationery.StationeryItems
                ' Unset sizes (equal to their type's default) get a roll width of 59 and a label
                ' height of 160. The file is saved even when nothing changed.
                If StationeryDesign.RollWidth = Nothing Then StationeryDesign.RollWidth = 59
                If StationeryDesign.LabelHeight = Nothing Then StationeryDesign.LabelHeight = 160
            Next
            Stationery.Save()
        End If

    End Sub

    Public Function GetUnprocessedTotalsFiles() As List(Of String) Implements IProject.GetUnprocessedTotalsFiles
        Dim totalsFiles As List(Of String)
        ' Only .totals files directly inside Data\Totals are returned. Files in subfolders are
        ' found by GetMXSBTTotalsFiles instead. A missing folder gives an empty list.
        Dim totalsDirectory As String = String.Format("{0}\{1}", Location, "\Data\Totals")

        If Directory.Exists(totalsDirectory) Then
            totalsFiles = Directory.GetFiles(totalsDirectory, "*.totals").ToList()
        Else
            totalsFiles = New List(Of String)
        End If

        Return totalsFiles
    End Function

    ''' <summary>
    ''' Gets all the .totals file in the project's directory
    ''' </summary>
    ''' <returns>A LIst(Of String) with all the .totals file in the project's Location</returns>
    Public Function GetMXSBTTotalsFiles() As List(Of String)
        ' Walks Data\Totals two folder levels down and then collects .totals files at any depth
        ' below each second-level folder. Files directly in Data\Totals or in first-level folders
        ' are not included.
        Dim data = String.Format("{0}\Data\Totals", Me.Location)
        Dim totalsFiles As New List(Of String)

        If Directory.Exists(data) Then
            Dim totalsDirectory = New DirectoryInfo(data)

            For Each monthFolder As DirectoryInfo In totalsDirectory.GetDirectories
                For Each dayFolder As DirectoryInfo In monthFolder.GetDirectories
                    Dim totalFiles = dayFolder.GetFiles("*.totals", SearchOption.AllDirectories)

                    For Each file As FileInfo In totalFiles
                        totalsFiles.Add(file.FullName)
                    Next
                Next
            Next
        End If

        Return totalsFiles
    End Function

    ''' <summary>
    ''' Imports a label or keyboard design file and replaces any existing design that it collides
    ''' with. Returns True only when one was replaced. ImportedDesignID returns the ID that was
    ''' used, and DesignType returns the keyboard type.
    ''' </summary>
    Public Function ReplaceDesign(fileName As String, type As ICapabilityFile.CapabilityType, ByRef DesignType As Integer,
                                  Optional ByRef ImportedDesignID As Integer = 0) As Boolean Implements IProject.ReplaceDesign
        Dim DesignToReplace As Boolean = False
        Dim ImportedLabel As LabelDesignFile
        Dim ExistingLabel As LabelDesignFile
        Dim ImportedKeyboard As KeyboardDesignFile


        Select Case type

            Case ICapabilityFile.CapabilityType.Label
                ImportedLabel = New LabelDesignFile(Me, fileName, Scale, Version)

                ' Receipt labels are not imported at all: the method returns False and leaves
                ' ImportedDesignID unchanged.
                If ImportedLabel.IsReceipt = False Then
                    ImportedDesignID = ImportedLabel.ID
                    'this will only work for standard label formats (as receipts change ID every time they are exported)
                    For Each ExistingLabel In LabelDesigns
                        ' A label with the same ID is deleted and taken out of the list before the
                        ' imported one is written and added.
                        If ExistingLabel.ID = ImportedDesignID Then
                            m_Logger.TraceFormat("Label with ID {0} already exists. It will be overwritten", ImportedDesignID)
                            ExistingLabel.Delete()
                            LabelDesigns.RemoveAt(LabelDesigns.IndexOf(ExistingLabel))
                            DesignToReplace = True
                            Exit For
                        End If
                    Next

                    ImportedLabel.WriteDesignToFile()
                    ImportedLabel.State = DesignFileBase.DesignStateEnum.AddedOrEdited
                    LabelDesigns.Add(ImportedLabel)
                    m_Logger.Trace("Label imported " & ImportedLabel.Filename)
                End If

            Case ICapabilityFile.CapabilityType.Keyboard

                ImportedKeyboard = New KeyboardDesignFile(Me, fileName, Scale, Version)
                ' The keyboard type is returned to the caller for every keyboard import, whatever
                ' happens below.
                DesignType = ImportedKeyboard.KeyboardType

                Select Case ImportedKeyboard.KeyboardType
                    Case KeyboardTypeEnum.BTN, KeyboardTypeEnum.ARTSN, KeyboardTypeEnum.ARTSO,
                        KeyboardTypeEnum.AmendBDN, KeyboardTypeEnum.AmendBSO, KeyboardTypeEnum.AmendCI,
                        KeyboardTypeEnum.PalletScreen, KeyboardTypeEnum.ArtWorksMDH, KeyboardTypeEnum.AmendLDL,
                        KeyboardTypeEnum.CustomCommandIdleFooterKeyboard, KeyboardTypeEnum.CustomCommandKeyboard, KeyboardTypeEnum.CustomCommandIdleHeaderKeyboard

                        ' get the list of ids already assigned then pick the lowest value not assigned
                        Dim usedIDs As List(Of Integer) = (From keyboard As KeyboardDesignFile In KeyboardDesigns
                                                           Select keyboard.ID).ToList()
                        ' The listed keyboard types get the lowest positive ID not yet used. For
                        ' example, with IDs 1, 2 and 4 taken, the new ID is 3.
                        ImportedDesignID = Enumerable.Range(1, Integer.MaxValue).Except(usedIDs).First()
                        ImportedKeyboard.ID = ImportedDesignID

                        ' The scale checks here and below read Globals.CurrentProject, not this
                        ' instance.
                        If Globals.CurrentProject.Scale.ToUpperInvariant = "XSM SERIES" Then
                            Dim DeviceType As String
                            DeviceType = ImportedKeyboard.GetCalculatedScaleType
                            DeviceType = DeviceType.Replace(" SERIES", "")
                            ' For "XSM SERIES" the name begins with the calculated scale type
                            ' without " SERIES", followed by the translated "Design" and the ID.
                            ImportedKeyboard.SetDesignName(DeviceType & " " & Translate.GetScreenText("Design") & " " & ImportedKeyboard.ID)
                        Else
                            ImportedKeyboard.SetDesignName(Translate.GetScreenText("Design") & " " & ImportedKeyboard.ID)
                        End If

                        m_Logger.DebugFormat("Set design ID to {0} for design {1}", ImportedKeyboard.ID, ImportedKeyboard.Name)
                End Select

                'if xm device then not using keyboard type for ID it's just range of keyboard 
                If Globals.CurrentProject.Scale.ToUpperInvariant = "XM SERIES" Then
                    ' check for existing name (this will happen when an XM scale version in changed as all designs are unique )
                    For Each ExistingKeyboard In KeyboardDesigns
                        If ExistingKeyboard.Name = ImportedKeyboard.Name Then
                            m_Logger.TraceFormat("Keyboard with Name {0} already exists. It will be overwritten",
                                                 ImportedKeyboard.Name)
                            ImportedKeyboard.ID = ExistingKeyboard.ID
                            ExistingKeyboard.Delete()
                            KeyboardDesigns.RemoveAt(KeyboardDesigns.IndexOf(ExistingKeyboard))
                            DesignToReplace = True
                            Exit For
                        End If
                    Next
                Else
                    For Each ExistingKeyboard In KeyboardDesigns
                        If ExistingKeyboard.ID = ImportedKeyboard.ID Then
                            m_Logger.TraceFormat("Keyboard with ID {0} already exists. It will be overwritten",
                                                 ImportedKeyboard.ID)
                            ExistingKeyboard.Delete()
                            KeyboardDesigns.RemoveAt(KeyboardDesigns.IndexOf(ExistingKeyboard))
                            DesignToReplace = True
                            Exit For
                        End If
                    Next
                End If

                ImportedKeyboard.WriteDesignToFile()
                ImportedKeyboard.State = DesignFileBase.DesignStateEnum.AddedOrEdited
                KeyboardDesigns.Add(ImportedKeyboard)
                m_Logger.Trace("Keyboard imported " & ImportedKeyboard.Filename)

                ' Read after the clash handling, so the returned ID includes an ID taken over on
                ' XM scales.
                ImportedDesignID = ImportedKeyboard.ID

            Case Else
                Throw New ApplicationException("Unhandled type in Project.replaceDesign")
        End Select

        Return DesignToReplace
    End Function

#End Region

#Region "Properties"
    ''' <summary>
    ''' Throws when no database design is loaded, for example before Open or after Close, instead of
    ''' returning Nothing.
    ''' </summary>
    Public ReadOnly Property Database As MXDatabase Implements IProject.Database
        Get
            If DatabaseDesigns.Count < 1 Then
                Throw New ApplicationException("Database is not loaded into project. Have you forgotten to open the project ?")
            Else
                Return DatabaseDesigns.Item(0).Database
            End If
        End Get
    End Property
    Public Property MXICategory As String Implements IProject.MXICategory
    Public Property Customer As String Implements IProject.Customer
    Public Property ProjectName As String Implements IProject.ProjectName
        Get
            ProjectName = Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property
    Public Property Location As String Implements IProject.Location
    Public ReadOnly Property DateCreated As String Implements IProject.DateCreated
        Get
            ' The file time is converted to its default string form. A missing Project.xml gives
            ' the file system's placeholder time rather than an error.
            DateCreated = IO.File.GetCreationTime(Me.Location & "\Project.xml")
        End Get
    End Property
    Public ReadOnly Property DateModified As String Implements IProject.DateModified
        Get
            DateModified = IO.File.GetLastWriteTime(Me.Location & "\Project.xml")
        End Get
    End Property
    Public Property Scale As String Implements IProject.Scale
        Get
            ' Setting Scale or Version refreshes the child node but does not write Project.xml.
            ' Save must be called for that.
            Scale = m_Scale
        End Get
        Set(value As String)
            m_Scale = value
            Me.RefreshChildNodes()
        End Set
    End Property
    Public Property Version As String Implements IProject.Version
        Get
            Version = m_Version
        End Get
        Set(value As String)
            m_Version = value
            Me.RefreshChildNodes()
        End Set
    End Property

    Public ReadOnly Property MXBusinessVersion As String
        Get
            Return m_MXBusinessVersion
        End Get
    End Property

    ''' <summary>
    ''' True if the project is currently locked by another instance, False if not
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsProjectLocked As Boolean Implements IProject.IsProjectLocked
        Get
            ' Only checks that the lock file exists, so this is also True while this instance
            ' holds the lock itself.
            Return IO.File.Exists(Me.Location & "\Project.xml.lock")
        End Get
    End Property

    Public Property IsProjectTemp As Boolean Implements IProject.IsProjectTemp
        Get
            ' An unset value counts as not temporary.
            If Not m_Temp.HasValue Then Return False
            Return m_Temp
        End Get
        Set(value As Boolean)
            m_Temp = value
        End Set
    End Property

    Public ReadOnly Property ScriptLocation As String Implements IProject.ScriptLocation
        Get
            Return Me.Location & "\Data\Scripts"
        End Get
    End Property

    Public ReadOnly Property AuditLocation As String Implements IProject.AuditLocation
        Get
            Return Me.Location & "\Data\Audit"
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property DatabaseDesigns As BindingList(Of DatabaseDesignFile)
        Get
            Return m_DatabaseDesigns
        End Get
    End Property

    Public ReadOnly Property DatabaseCapabilities As BindingList(Of ICapabilityFile) Implements IProject.DatabaseCapabilities
        Get
            Return m_DatabaseCapabilities
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property KeyboardDesigns As BindingList(Of KeyboardDesignFile)
        Get
            Return m_KeyboardDesigns
        End Get
    End Property

    Public ReadOnly Property KeyboardDesignsLocation As String Implements IProject.KeyboardDesignsLocation
        Get
            Return Me.Location & "\Data\Keyboards"
        End Get
    End Property

    Public ReadOnly Property KeyboardCapabilities As BindingList(Of ICapabilityFile) Implements IProject.KeyboardCapabilities
        Get
            Return m_KeyboardCapabilities
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property LabelDesigns As BindingList(Of LabelDesignFile)
        Get
            Return m_LabelDesigns
        End Get
    End Property

    Public ReadOnly Property LabelDesignsLocation As String Implements IProject.LabelDesignsLocation
        Get
            Return Me.Location & "\Data\Labels"
        End Get
    End Property

    Public ReadOnly Property LabelCapabilities As BindingList(Of ICapabilityFile) Implements IProject.LabelCapabilities
        Get
            Return m_LabelCapabilities
        End Get
    End Property

    Public ReadOnly Property PrinterCapabilities() As BindingList(Of ICapabilityFile) Implements IProject.PrinterCapabilities
        Get
            Return m_PrinterCapabilities
        End Get
    End Property

    Public ReadOnly Property IsOpen As Boolean Implements IProject.IsOpen
        Get
            Return m_Open
        End Get
    End Property

    Public ReadOnly Property ContainsData As Boolean Implements IProject.ContainsData
        Get
            ' When no design is loaded, the getter ends without a Return and gives Boolean's
            ' default, False.
            If m_DatabaseDesigns.Count > 0 Or m_KeyboardDesigns.Count > 0 Or m_LabelDesigns.Count > 0 Then
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property StationeryFile As String Implements IProject.StationeryFile
        Get
            Return m_StationeryFile
        End Get
    End Property

    Public ReadOnly Property FontsFile As String
        Get
            Return Me.Location & "\Fonts.txt"
        End Get
    End Property

    Public ReadOnly Property IsLoading As Boolean Implements IProject.IsLoading
        Get
            Return m_Isloading
        End Get
    End Property

    Public Property ConversionReport As String Implements IProject.ConversionReport

#Region " Browsable(False) for Treenode standard properties "

    ''' <summary>
    ''' These overloads pass straight through to TreeNode and only add Browsable(False), which keeps
    ''' the tree node properties out of property grids that show the project.
    ''' </summary>
    <Browsable(False)>
    Public Overloads Property Name As String
        Get
            Return MyBase.Name
        End Get
        Set(value As String)
            MyBase.Name = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property BackColor As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(value As Color)
            MyBase.BackColor = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property ForeColor As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(value As Color)
            MyBase.ForeColor = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property NodeFont As Font
        Get
            Return MyBase.NodeFont
        End Get
        Set(value As Font)
            MyBase.NodeFont = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property ToolTipText As String
        Get
            Return MyBase.ToolTipText
        End Get
        Set(value As String)
            MyBase.ToolTipText = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property Checked As Boolean
        Get
            Return MyBase.Checked
        End Get
        Set(value As Boolean)
            MyBase.Checked = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property ContextMenu As ContextMenu
        Get
            Return MyBase.ContextMenu
        End Get
        Set(value As ContextMenu)
            MyBase.ContextMenu = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property ContextMenuStrip As ContextMenuStrip
        Get
            Return MyBase.ContextMenuStrip
        End Get
        Set(value As ContextMenuStrip)
            MyBase.ContextMenuStrip = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property ImageIndex As Integer
        Get
            Return MyBase.ImageIndex
        End Get
        Set(value As Integer)
            MyBase.ImageIndex = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property ImageKey As String
        Get
            Return MyBase.ImageKey
        End Get
        Set(value As String)
            MyBase.ImageKey = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads ReadOnly Property Index As Integer
        Get
            Return MyBase.Index
        End Get
    End Property

    <Browsable(False)>
    Public Overloads Property SelectedImageIndex As Integer
        Get
            Return MyBase.SelectedImageIndex
        End Get
        Set(value As Integer)
            MyBase.SelectedImageIndex = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property SelectedImageKey As String
        Get
            Return MyBase.SelectedImageKey
        End Get
        Set(value As String)
            MyBase.SelectedImageKey = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property StateImageIndex As Integer
        Get
            Return MyBase.StateImageIndex
        End Get
        Set(value As Integer)
            MyBase.StateImageIndex = value
        End Set
    End Property

    <Browsable(False)>
    Public Overloads Property StateImageKey As String
        Get
            Return MyBase.StateImageKey
        End Get
        Set(value As String)
            MyBase.StateImageKey = value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as String over the base Object Tag, so values are converted to String in both
    ''' directions.
    ''' </summary>
    <Browsable(False)>
    Public Overloads Property Tag As String
        Get
            Return MyBase.Tag
        End Get
        Set(value As String)
            MyBase.Tag = value
        End Set
    End Property

#End Region

#End Region

End Class
