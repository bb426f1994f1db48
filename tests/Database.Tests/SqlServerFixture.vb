Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Database

''' <summary>
''' Starts the SQL Server stand-in on a free loopback port with an empty data folder, points Database's
''' connection settings at it and lets Database create its catalogs (SQLCEDatabaseFunctions.Init).
''' </summary>
Public NotInheritable Class SqlServerFixture
    Implements IDisposable

    Private ReadOnly m_Process As Process
    ''' <summary>
    ''' Shared: computed once per run, so every fixture instance uses, and Dispose deletes, this
    ''' same folder.
    ''' </summary>
    Friend Shared ReadOnly m_Data As String = Path.Combine(Path.GetTempPath(), "sqlstandin-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' Port 0 makes the system pick a free loopback port; the probe stops at once so the server
        ' can bind that port.
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        Dim Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe")
        ' The port and data folder go to the server as arguments, the paths quoted so one with
        ' spaces stays a single argument.
        m_Process = Process.Start(New ProcessStartInfo("mono", $"""{Exe}"" {Port} ""{m_Data}""") With {.UseShellExecute = False})
        ' Up to 100 connection tries 100 ms apart, about ten seconds; if none succeeds the loop
        ' just ends and Init runs anyway.
        For i As Integer = 1 To 100
            Try
                Using New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next

        EntityFrameworkResources.ResourceResolver.Register()
        SQLCEDatabaseFunctions.ServerName = "127.0.0.1," & Port
        SQLCEDatabaseFunctions.SQLServerAuthentication = True
        SQLCEDatabaseFunctions.SQLUsername = "MXBusiness"
        SQLCEDatabaseFunctions.SQLPassword = "StandIn1"
        SQLCEDatabaseFunctions.Init(False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Database lets go of the server first; waiting for the exit frees the data files for the
        ' recursive delete.
        SQLCEDatabaseFunctions.Destroy()
        If Not m_Process.HasExited Then m_Process.Kill()
        m_Process.WaitForExit()
        If Directory.Exists(m_Data) Then Directory.Delete(m_Data, True)
    End Sub

End Class
