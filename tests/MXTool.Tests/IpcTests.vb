Imports System.IO
Imports Database
Imports GalleNix
Imports Xunit

''' <summary>
''' The scheduler service items and the scheduler status that the main window reads over IPC (import.exe calling
''' the main window's IMXBusinessIPC host is in ImportMenuTests).
''' </summary>
<Collection("Main window")>
Public Class IpcTests

    Private ReadOnly m_Host As MainWindowHost

    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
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
