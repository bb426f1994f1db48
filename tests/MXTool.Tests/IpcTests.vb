Imports System.Collections.Generic
Imports System.IO
Imports System.Windows.Forms
Imports Database
Imports GalleNix
Imports Xunit

''' <summary>
''' The main window's IMXBusinessIPC host, called by import.exe.
''' </summary>
<Collection("Main window")>
Public Class IpcTests

    Private ReadOnly m_Host As MainWindowHost

    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
    End Sub

    <Fact>
    Public Sub ImportIntoTheOpenProjectIsTakenInByTheMainWindow()
        ' The open project is locked, so import.exe writes change data and asks the main window to take it in.
        Dim Settings As String = Path.Combine(IniFile.GetAppDataFolder(), "ConnectionSettings.xml")
        Dim SavedSettings As Byte() = If(File.Exists(Settings), File.ReadAllBytes(Settings), Nothing)
        Dim Plu As String = Path.Combine(Path.GetTempPath(), "ipc-" & Guid.NewGuid().ToString("N") & ".1")
        File.WriteAllText(Plu, "DID,PLU,DESC,P1" & vbLf & "1,31,Plums,150" & vbLf)
        Dim Bin As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "bin")
        Dim Folder As String = Path.Combine(IniFile.GetAppDataFolder(), "Project", "MXBusiness - IPC")
        Directory.CreateDirectory(Path.Combine(Folder, "Capabilities"))
        Directory.CreateDirectory(Path.Combine(Folder, "Data", "Database"))
        File.WriteAllText(Path.Combine(Folder, "Project.xml"), "<project xmlns=""urn:dormeto:project""><name>IPC</name><scale>XM SERIES</scale><version>3.0</version></project>")
        Call New MXDatabase(Path.Combine(Folder, "Data", "Database", "Database.xml"), False, Path.Combine(Bin, "Scales", "Capabilities", "Database", "XM SERIES.xml"), False).Save(False)
        Dim Project As New MXTool.Project(Path.Combine(Folder, "Project.xml"), Folder)
        MXTool.Globals.CurrentProject = Project
        Try
            Assert.True(Project.Open(False))
            SQLCEDatabaseFunctions.SaveConnectionConfiguration()
            Dim Import As Process = Process.Start(New ProcessStartInfo("mono", $"import.exe -d -f ""{Plu}""") With {.UseShellExecute = False, .WorkingDirectory = Bin})
            While Not Import.WaitForExit(100)
                Application.DoEvents()
            End While
            Assert.Equal(0, Import.ExitCode)
            Dim Row = Project.Database.GetProductTable().FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "31"}})
            Assert.Equal("Plums", Row("Description"))
        Finally
            If SavedSettings IsNot Nothing Then File.WriteAllBytes(Settings, SavedSettings)
            File.Delete(Plu)
            Project.Close(True)
            MXTool.Globals.CurrentProject = Nothing
            Directory.Delete(Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub InstallAndRemoveSchedulerServiceRunAndEndTheSchedulerUnderMonoService()
        ' The service tools are found beside the program (MXBusiness runs from its folder); the scheduler reads this server's settings.
        Dim Settings As String = Path.Combine(IniFile.GetAppDataFolder(), "ConnectionSettings.xml")
        Dim SavedSettings As Byte() = If(File.Exists(Settings), File.ReadAllBytes(Settings), Nothing)
        Dim SavedDirectory As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Try
            SQLCEDatabaseFunctions.SaveConnectionConfiguration()
            m_Host.Main.BarButtonItem4.PerformClick()
            Assert.Equal("Scheduler Status: Running", m_Host.Main.BarStaticItem_SchedulerStatus.Caption)
            m_Host.Main.BarButtonItem5.PerformClick()
            Assert.Equal("Scheduler Status: NotInstalled", m_Host.Main.BarStaticItem_SchedulerStatus.Caption)
        Finally
            Environment.CurrentDirectory = SavedDirectory
            If SavedSettings IsNot Nothing Then File.WriteAllBytes(Settings, SavedSettings)
        End Try
    End Sub

End Class
