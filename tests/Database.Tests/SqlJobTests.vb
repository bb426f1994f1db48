Imports System.Data.SqlClient
Imports Database
Imports Xunit

''' <summary>
''' xUnit creates one SqlServerFixture for all the tests of this class and shares it between them.
''' </summary>
Public Class SqlJobTests
    Implements IClassFixture(Of SqlServerFixture)

    <Fact>
    Public Sub SettingsRolesAndRights()
        ' The value is saved, cleared in memory and then refreshed, so the assertion passes only
        ' if RefreshSettings reads back what SaveSettings stored.
        MXSettings.Email_Address = "shop@example.org"
        MXSettings.SaveSettings()
        MXSettings.Email_Address = ""
        MXSettings.RefreshSettings()
        Assert.Equal("shop@example.org", MXSettings.Email_Address)

        SQLCEDatabaseFunctions.AddRole("SUPERVISOR", {LoggedInUserRights.SecuredFunctionsEnum.TotalsExport})
        ' Adding a role name that already exists throws DuplicateIDException even when the new
        ' role has no rights.
        Assert.Throws(Of DuplicateIDException)(Sub() SQLCEDatabaseFunctions.AddRole("SUPERVISOR", {}))
        Dim Admin As USER = SQLCEDatabaseFunctions.DB1Context.USERs.Single(Function(u) u.ID = "admin")
        LoggedInUserRights.Init(Admin)
        Assert.True(LoggedInUserRights.IsUserAssignedRole("ADMINISTRATOR"))
        Assert.False(LoggedInUserRights.IsUserAssignedRole("SUPERVISOR"))
        ' The admin user is allowed TotalsExport without having the SUPERVISOR role.
        Assert.True(LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.TotalsExport))
    End Sub

    <Fact>
    Public Sub StoresAndAllergens()
        ' AddUpdateStore returns the stored object with a positive database ID assigned.
        Dim Store As StoreObject = SQLCEDatabaseFunctions.AddUpdateStore(New StoreObject("High Street", "1 High St", "", "", "", "AB1 2CD", "", "", "", 0, "Ann"))
        Assert.True(Store.ID > 0)
        Assert.Equal("AB1 2CD", SQLCEDatabaseFunctions.GetStoreByName("High Street").PostCode)
        Store.PostCode = "AB1 9ZZ"
        ' Passing the same object again, now with its ID, updates the row instead of adding a
        ' second store.
        SQLCEDatabaseFunctions.AddUpdateStore(Store)
        Assert.Equal("AB1 9ZZ", SQLCEDatabaseFunctions.GetStores(Store.ID).Single().PostCode)

        SQLCEDatabaseFunctions.AddAllergen(New Allergens.AllergenItem("Celery", False, "Celery"))
        ' Adding the same allergen twice still leaves a single row named Celery.
        SQLCEDatabaseFunctions.AddAllergen(New Allergens.AllergenItem("Celery", False, "Celery"))
        Assert.Equal(1, SQLCEDatabaseFunctions.GetAllergens().Where(Function(a) a.Name = "Celery").Count())
        SQLCEDatabaseFunctions.DeleteAllergen(New Allergens.AllergenItem("Celery", False, "Celery"))
        ' GetAllergen returns Nothing once the allergen is deleted.
        Assert.Null(SQLCEDatabaseFunctions.GetAllergen("Celery"))
    End Sub

    <Fact>
    Public Sub ScalesAndNetworks()
        Dim Db As MXDatabase = ProjectDatabaseTests.NewDatabase(Nothing)
        Dim Store As StoreObject = SQLCEDatabaseFunctions.AddUpdateStore(New StoreObject("Market", "", "", "", "", "", "", "", "", 0, ""))
        Dim Scale As New NetworkScale With {.NetworkID = 7, .StoreID = Store.ID, .NetworkDescripion = "Deli", .NetworkType = "XM SERIES", .NetworkVersion = "9.1",
            .InternalMachineID = 1, .PhysicalMachineID = 1, .ScaleDescription = "Deli 1", .ScaleAddress = "127.0.0.1", .ScalePort = 3001,
            .ScaleUsage = NetworkScale.ScaleUsageEnum.StandAlone, .Enabled = True, .CollectTotals = True, .Platform = "XM", .ScaleVersion = "9.1", .SerialNumber = "24150001", .PingTimeStamp = Now}
        ' Saving a new scale reports Added; saving the same scale again with a changed description
        ' reports Updated.
        Assert.Equal(SQLCEDatabaseFunctions.AddOrUpdateEnum.Added, SQLCEDatabaseFunctions.AddOrUpdateNetworkScale(Scale, False, Db))
        Scale.ScaleDescription = "Deli counter"
        Assert.Equal(SQLCEDatabaseFunctions.AddOrUpdateEnum.Updated, SQLCEDatabaseFunctions.AddOrUpdateNetworkScale(Scale, False, Db))
        Dim Listed As NetworkScale = SQLCEDatabaseFunctions.GetNetworkScalesForStore(Store.ID).Single()
        Assert.Equal("Deli counter", Listed.ScaleDescription)
        ' The count of 1 requires that no other scale is stored in the shared database when this
        ' runs.
        Assert.Equal(1, SQLCEDatabaseFunctions.GetScaleCount())
        Assert.True(SQLCEDatabaseFunctions.DeleteNetworkScale(Listed, Db))
        ' After the delete, GetNetworkScales with both flags False lists nothing.
        Assert.Empty(SQLCEDatabaseFunctions.GetNetworkScales(False, False))
    End Sub

    <Fact>
    Public Sub TotalsProcessExportAndDelete()
        Dim Db As MXDatabase = ProjectDatabaseTests.NewDatabase(Nothing)
        Dim Day As Date = New Date(2025, 3, 4)
        Dim TotalsFile As String = IO.Path.GetTempFileName()
        ' The totals file holds one DTOT record for period 2, with its timestamp in the sortable
        ' "s" format.
        Call <totals timestamp=<%= Day.ToString("s") %>>
                 <table name="DTOT" period="2">
                     <record><field column_name="DID">3</field><field column_name="CAG">12.5</field></record>
                 </table>
             </totals>.Save(TotalsFile)
        Dim TotalName As String = Nothing
        ' ProcessTotals returns True once the file is loaded, and fills TotalName through ByRef.
        Assert.True(TotalsDataProcessor.ProcessTotals(TotalsFile, Db, 5, TotalName))
        ' The expected pair is the day of the totals' timestamp and today's date.
        Assert.Equal({Day, Now.Date}, TotalsDataProcessor.GetMinMaxTotalsDates(Db))

        ' The Excel export needs a Graphics; one made from a 1×1 bitmap gives it a drawing surface
        ' without any window, and the "ALLTOT" entry of the returned map is a file path.
        Dim Excel As String = TotalsDataProcessor.ArchiveTotals(Day, Day, Db, DataProcessorBase.ExportTypeEnum.ExportExcel, Drawing.Graphics.FromImage(New Drawing.Bitmap(1, 1)))("ALLTOT")
        Assert.Contains("12.5", IO.File.ReadAllText(Excel))
        Assert.True(TotalsDataProcessor.DeleteTotals(Day, Day, Db))
        ' DeleteTotals for that one day removes the DTOT row for DID 4... for DID 3 that
        ' ProcessTotals added.
        Assert.False(SQLCEDatabaseFunctions.DB1Context.DTOTs.Any(Function(t) t.DID = 3))
    End Sub

    <Fact>
    Public Sub TotalsArchiveAndRestore()
        Dim Db As MXDatabase = ProjectDatabaseTests.NewDatabase(Nothing)
        Dim Day As Date = New Date(2025, 4, 5)
        Dim TotalsFile As String = IO.Path.GetTempFileName()
        Call <totals timestamp=<%= Day.ToString("s") %>>
                 <table name="DTOT" period="2">
                     <record><field column_name="DID">4</field><field column_name="CAG">7.25</field></record>
                 </table>
             </totals>.Save(TotalsFile)
        TotalsDataProcessor.ProcessTotals(TotalsFile, Db, 6, Nothing)
        ' The Archive export needs no Graphics, so Nothing is passed.
        Dim Archive As Dictionary(Of String, String) = TotalsDataProcessor.ArchiveTotals(Day, Day, Db, DataProcessorBase.ExportTypeEnum.Archive, Nothing)
        TotalsDataProcessor.DeleteTotals(Day, Day, Db)
        ' MXTool keys the archive files by the table name after the restore order.
        Assert.True(TotalsDataProcessor.RestoreTotals(Archive.ToDictionary(Function(f) f.Key.Split(" "c)(1), Function(f) f.Value), Db, Day, Day, New List(Of TotalsExistException)))
        Assert.Equal(7.25D, SQLCEDatabaseFunctions.DB1Context.DTOTs.Single(Function(t) t.DID = 4).CAG)
    End Sub

    <Fact>
    Public Sub AlertsAddDisplayAndDelete()
        Dim Data As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(Data, "job log")
        Dim Alert As New MXAlert("Scheduler", MXAlert.AlertTypeEnum.General, "Totals collection failed", GalleNix.ScheduledTask.Type.CollectTotals, Nothing)
        SQLCEDatabaseFunctions.AddAlert(Alert, Data)
        ' A newly added alert is listed as not yet displayed.
        Dim Listed As MXAlert = SQLCEDatabaseFunctions.GetAlerts(True).Single(Function(a) a.ID = Alert.ID)
        Assert.False(Listed.Displayed)
        ' GetAlertBLOB returns a file path, and that file holds the bytes given to AddAlert.
        Assert.Equal("job log", IO.File.ReadAllText(SQLCEDatabaseFunctions.GetAlertBLOB(Alert.ID)))
        Assert.True(SQLCEDatabaseFunctions.MarkAlertAsDisplayed(Alert.ID))
        Assert.True(SQLCEDatabaseFunctions.GetAlerts(False).Single(Function(a) a.ID = Alert.ID).Displayed)
        SQLCEDatabaseFunctions.DeleteAlert(Alert.ID)
        ' GetAlerts(False) is empty only if no other alert is left in the shared database.
        Assert.Empty(SQLCEDatabaseFunctions.GetAlerts(False))
    End Sub

    <Fact>
    Public Sub PeerChangesQueuedForEachPeer()
        ' The peers file lists one peer as "id|description", with the id OTHER matched in the
        ' CHANGES query below.
        Dim PeerFile As String = IO.Path.Combine(GalleNix.IniFile.GetAppDataFolderWithoutInstanceName(), "Change Data", "Peers15.txt")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(PeerFile))
        IO.File.WriteAllLines(PeerFile, {"OTHER|Other instance"})
        PeerManagement.LoadPeers()
        ' Peer mode is switched on so that edits are queued for every peer loaded above.
        MXSettings.App_IsPeer = True
        Dim Db As MXDatabase = ProjectDatabaseTests.NewDatabase(Nothing)
        Db.GetProductTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 20}, {"DESC", "Plums"}})
        ' GenerateFullChangesFromIMDb returns 1 for the single product added.
        Assert.Equal(1, ChangeDataManagement.GenerateFullChangesFromIMDb(Db))
        ' A cleared description is queued for the peer too.
        Dim Queued As Func(Of Integer) =
            Function()
                ' CHANGEDATA is opened on the same server and with the same login as the
                ' application's own databases.
                Using CN As New SqlConnection($"Data Source={SQLCEDatabaseFunctions.ServerName};Initial Catalog=CHANGEDATA;" &
                                              SQLCEDatabaseFunctions.GetLoginForConnectionString(True, SQLCEDatabaseFunctions.SQLUsername, SQLCEDatabaseFunctions.SQLPassword))
                    CN.Open()
                    Using CM As New SqlCommand("SELECT COUNT(*) FROM [CHANGES] WHERE INSTANCE = 'OTHER'", CN)
                        Return CInt(CM.ExecuteScalar())
                    End Using
                End Using
            End Function
        Dim Products As MXTable = Db.GetProductTable()
        Dim Plums As DataRow = Products.FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "20"}})
        Dim Before As Integer = Queued()
        ' Clearing the description to DBNull must add exactly one CHANGES row for OTHER.
        Plums(Products.GetColumnLongName("DESC")) = DBNull.Value
        Assert.Equal(Before + 1, Queued())
        ' The queued changes and peer mode are reset so that later tests on the shared fixture do
        ' not run as a peer.
        ChangeDataManagement.DeleteAllChangesForAllInstances()
        MXSettings.App_IsPeer = False
    End Sub

    <Fact>
    Public Sub CompactShrinksTheCatalogFile()
        Dim Data As String = IO.Path.GetTempFileName()
        ' New Byte(2000000) makes 2,000,001 zero bytes, because VB gives the upper bound, not the
        ' length.
        IO.File.WriteAllBytes(Data, New Byte(2000000) {})
        Dim Alert As New MXAlert("Scheduler", MXAlert.AlertTypeEnum.General, "Large log", GalleNix.ScheduledTask.Type.CollectTotals, Nothing)
        SQLCEDatabaseFunctions.AddAlert(Alert, Data)
        SQLCEDatabaseFunctions.DeleteAlert(Alert.ID)
        ' The size counts every file that starts with ZALVIRIO.sqlite in the fixture's data
        ' folder, not only the main file.
        Dim Size As Func(Of Long) = Function() IO.Directory.GetFiles(SqlServerFixture.m_Data, "ZALVIRIO.sqlite*").Sum(Function(f) New IO.FileInfo(f).Length)
        Dim Before As Long = Size()
        SQLCEDatabaseFunctions.CompactDatabase("ZALVIRIO")
        ' Compacting must free at least 1,000,000 bytes of the roughly 2 MB stored and then
        ' deleted with the alert.
        Assert.InRange(Size(), 0, Before - 1000000)
    End Sub

    <Fact>
    Public Sub BackupAndRestore()
        ' The backup runs bcp.exe from the SQL Server client tools folder under ProgramW6432.
        Dim ProgramFiles As String = IO.Path.Combine(IO.Path.GetTempPath(), "programs-" & Guid.NewGuid().ToString("N"))
        ' The backup looks for bcp.exe in this client tools path under ProgramW6432, so a copy is
        ' placed in a fresh temporary tree.
        Dim Tools As String = IO.Path.Combine(ProgramFiles, "Microsoft SQL Server", "Client SDK", "ODBC", "170", "Tools", "Binn")
        IO.Directory.CreateDirectory(Tools)
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bcp.exe"), IO.Path.Combine(Tools, "bcp.exe"))
        ' The variable is changed only for this test process, so the backup finds the copied
        ' bcp.exe.
        Environment.SetEnvironmentVariable("ProgramW6432", ProgramFiles)
        SQLCEDatabaseFunctions.AddUpdateStore(New StoreObject("Backup Store", "", "", "", "", "", "", "", "", 0, ""))

        Dim Location As String = IO.Path.Combine(IO.Path.GetTempPath(), "backup-" & Guid.NewGuid().ToString("N"))
        SQLCEDatabaseFunctions.BackupDatabaseBCP(Location, SQLCEDatabaseFunctions.DatabaseNamesEnum.ZALVIRIO)
        ' The .dat data file is read as UTF-16, the encoding that the Encoding.Unicode argument
        ' reads.
        Assert.Contains("Backup Store", IO.File.ReadAllText(IO.Path.Combine(Location, "STORE.dat"), Text.Encoding.Unicode))
        ' Each table also gets an .xml file that lists its columns, such as NAME.
        Assert.Contains("NAME", IO.File.ReadAllText(IO.Path.Combine(Location, "STORE.xml")))
        ' No IMDB_MM.dat is written, so that table is left out of the ZALVIRIO backup.
        Assert.False(IO.File.Exists(IO.Path.Combine(Location, "IMDB_MM.dat")))

        SQLCEDatabaseFunctions.DeleteStore(SQLCEDatabaseFunctions.GetStoreByName("Backup Store"), Nothing)
        Assert.Null(SQLCEDatabaseFunctions.GetStoreByName("Backup Store"))
        SQLCEDatabaseFunctions.RestoreDatabase(Location, SQLCEDatabaseFunctions.DatabaseNamesEnum.ZALVIRIO, Nothing)
        Assert.NotNull(SQLCEDatabaseFunctions.GetStoreByName("Backup Store"))
        ' After the restore, both the deleted store and the admin user are in the database.
        Assert.True(SQLCEDatabaseFunctions.DB1Context.USERs.Any(Function(u) u.ID = "admin"))
    End Sub

    <Fact>
    Public Sub JobHistoryExportAndImport()
        Dim ProgramFiles As String = IO.Path.Combine(IO.Path.GetTempPath(), "programs-" & Guid.NewGuid().ToString("N"))
        Dim Tools As String = IO.Path.Combine(ProgramFiles, "Microsoft SQL Server", "Client SDK", "ODBC", "170", "Tools", "Binn")
        IO.Directory.CreateDirectory(Tools)
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bcp.exe"), IO.Path.Combine(Tools, "bcp.exe"))
        Environment.SetEnvironmentVariable("ProgramW6432", ProgramFiles)
        Dim Comms As Func(Of String, Object) =
            Function(SQL)
                Using CN As New SqlConnection(SQLCEDatabaseFunctions.ConnectionStringCommDB)
                    CN.Open()
                    Using CM As New SqlCommand(SQL, CN)
                        Return CM.ExecuteScalar()
                    End Using
                End Using
            End Function
        ' A JOB row is inserted straight into the comms database, so the backup has a record to
        ' carry.
        Comms("INSERT INTO JOB (DESCRIPTION, JOB_TYPE, POSTED_DATETIME, RESULT, JOB_STATE, TOTAL_INSTRUCTION_COUNT, ACKNOWLEDGED) VALUES ('Send changes', 1, '2025-05-06', 0, 2, 0, 0)")

        ' The Job Manager's export backs up the comms database; its import clears the job history and restores that backup.
        Dim Location As String = IO.Path.Combine(IO.Path.GetTempPath(), "jobs-" & Guid.NewGuid().ToString("N"))
        SQLCEDatabaseFunctions.BackupDatabaseBCP(Location, SQLCEDatabaseFunctions.DatabaseNamesEnum.MXBCOMMS)
        SQLCEDatabaseFunctions.ClearJobHistory()
        SQLCEDatabaseFunctions.RestoreDatabase(Location, SQLCEDatabaseFunctions.DatabaseNamesEnum.MXBCOMMS, Nothing)
        ' ExecuteScalar returns the first column of the first row, which after the clear and
        ' restore must be the inserted job.
        Assert.Equal("Send changes", Comms("SELECT DESCRIPTION FROM JOB"))
    End Sub

    <Fact>
    Public Sub ScriptKeepsGOInsideItsStatements()
        ' Only a line holding GO ends a batch of a database script.
        Dim Script As String = IO.Path.GetTempFileName()
        ' The store name begins with GO, so a splitter that breaks batches on any GO in the text
        ' would cut the INSERT.
        IO.File.WriteAllText(Script, "INSERT INTO [STORE] ([NAME], [BAND]) VALUES (N'GOSPORT', 0)" & vbCrLf & "GO" & vbCrLf)
        ' ProcessCommandsFromFile is private and shared, so it is called through reflection with
        ' the script path, a connection string and a catalog name.
        GetType(SQLCEDatabaseFunctions).GetMethod("ProcessCommandsFromFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {Script, SQLCEDatabaseFunctions.ConnectionStringDataDB, "ZALVIRIO"})
        Assert.NotNull(SQLCEDatabaseFunctions.GetStoreByName("GOSPORT"))
    End Sub

    <Fact>
    Public Sub SQLWithAParameterBeforeAnyColumnValidates()
        ' The test passes if ValidateSQL does not throw for a query whose only item is a
        ' parameter.
        SQLCEDatabaseFunctions.ValidateSQL("SELECT @Top")
    End Sub

End Class
