Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Database
Imports Database_Editor
Imports Xunit

''' <summary>Starts the SQL Server stand-in on a free loopback port and lets Database create its catalogs.</summary>
Public NotInheritable Class SqlServerFixture
    Implements IDisposable

    Private ReadOnly m_Process As Process
    Private ReadOnly m_Data As String = Path.Combine(Path.GetTempPath(), "sqlstandin-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' A free loopback port from the system, released before the server takes it.
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        m_Process = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe")}"" {Port} ""{m_Data}""") With {.UseShellExecute = False})
        ' Up to 100 tries 100 ms apart for the server to accept connections; if none succeeds,
        ' setup carries on regardless.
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
        SQLCEDatabaseFunctions.SQLPassword = ""
        SQLCEDatabaseFunctions.Init(False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Order matters: Database drops its connections, the process ends, and only then are its
        ' files free to delete.
        SQLCEDatabaseFunctions.Destroy()
        If Not m_Process.HasExited Then m_Process.Kill()
        m_Process.WaitForExit()
        If Directory.Exists(m_Data) Then Directory.Delete(m_Data, True)
    End Sub

End Class

Public Class EditorTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' A fresh project folder per call, so tests never share a database file; its layout is taken
    ''' from the XM SERIES capability file in the test output's Scales folder.
    ''' </summary>
    Friend Shared Function NewDatabase() As MXDatabase
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "mxproject-" & Guid.NewGuid().ToString("N"), "Data", "Database")
        Directory.CreateDirectory(Folder)
        Return New MXDatabase(Path.Combine(Folder, "Database.xml"), False, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Scales", "Capabilities", "Database", "XM SERIES.xml"), False)
    End Function

    <Fact>
    Public Sub NetworkCentreAddsANetworkAndAScaleAndRefusesAnUnsupportedOne()
        Common.SetCommonDatabase(NewDatabase())
        ' The returned store carries the ID that the following calls key on.
        Dim Store As StoreObject = SQLCEDatabaseFunctions.AddUpdateStore(New StoreObject("Market", "", "", "", "", "", "", "", "", 0, ""))
        Using Dialog As New DialogNetworkEditor
            Dim Scale As New NetworkScale With {.NetworkType = "XM SERIES", .NetworkVersion = "9.1", .NetworkDescripion = "Deli", .ScaleAddress = "127.0.0.1", .ScalePort = 3001}
            ' Version 1.0 is the unsupported scale: only the 9.1 one may end up listed, and Single
            ' below fails if both are.
            Dim Unsupported As New NetworkScale With {.NetworkType = "XM SERIES", .NetworkVersion = "1.0", .ScaleAddress = "127.0.0.2"}
            Dialog.CreateDetectedScales(New List(Of NetworkScale) From {Scale, Unsupported}, False, Store.ID, True)
            Dim Listed As NetworkScale = SQLCEDatabaseFunctions.GetNetworkScalesForStore(Store.ID).Single()
            ' The first network and the first machine of the store both get ID 1.
            Assert.Equal({1, 1}, {Listed.NetworkID, Listed.InternalMachineID})
            ' The description is taken from the scale's address, not from its network description.
            Assert.Equal("127.0.0.1", Listed.ScaleDescription)
            ' Tree path: the store's node, keyed by its ID as text, then its first child, then the
            ' one network node under that.
            Dim Node As NetworkTreeNode = Dialog.Nodes(Store.ID.ToString()).Nodes(0).Nodes.OfType(Of NetworkTreeNode).Single()
            Assert.Equal(1, Node.NetworkID)
        End Using
    End Sub

    <Fact>
    Public Sub ScheduleEditorSavesATask()
        ' Tomorrow at 06:00, counted from today so it always lies ahead.
        Dim Due As Date = Date.Today.AddDays(1).AddHours(6)
        Using Dialog As New DialogMXScheduleEditor
            Dialog.AddTask(GalleNix.ScheduledTask.Type.BackupDatabase, GalleNix.ScheduledTask.Interval.Hourly, Due)
        End Using
        ' ToList reads every row, so the filter then runs in memory instead of being translated
        ' into a query.
        Dim Saved As SCHEDULED_TASKS = SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.ToList().Single(Function(t) t.TYPE = GalleNix.ScheduledTask.Type.BackupDatabase)
        Assert.Equal({CInt(GalleNix.ScheduledTask.Interval.Hourly), 1}, {Saved.INTERVAL, Saved.ENABLED})
        ' Date and time are stored in separate columns; added back together they must give Due.
        Assert.Equal(Due, Saved.NEXT_EXECUTION_DATE + Saved.NEXT_EXECUTION_TIME)
    End Sub

End Class

Public Class ExcelTests

    <Fact>
    Public Sub ExcelExportThenImportRestoresTheRows()
        Dim Source As MXDatabase = EditorTests.NewDatabase()
        Source.GetProductTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 10}, {"DESC", "Apples"}, {"P1", 1.25D}})
        Dim File As String = Path.GetTempFileName()
        ' A 1×1 bitmap gives Export a drawing surface without any window.
        Excel.Export(Source, File, Drawing.Graphics.FromImage(New Drawing.Bitmap(1, 1)))

        Dim Target As MXDatabase = EditorTests.NewDatabase()
        ' An empty result from Import is what the test counts as success.
        Assert.Empty(Excel.Import(Target, File))
        Dim Products As MXTable = Target.GetProductTable()
        ' Looked up by the columns' long names, with the key values given as text.
        Dim Row As DataRow = Products.FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "10"}})
        Assert.Equal("Apples", Row(Products.GetColumnLongName("DESC")))
    End Sub

End Class
