Imports System.Data.SqlClient
Imports Database
Imports Xunit

Public Class PeerChangeTests
    Implements IClassFixture(Of SqlServerFixture)

    <Fact>
    Public Sub ClearedDescriptionIsQueuedForThePeer()
        Dim PeerFile As String = IO.Path.Combine(GalleNix.IniFile.GetAppDataFolderWithoutInstanceName(), "Change Data", "Peers15.txt")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(PeerFile))
        IO.File.WriteAllLines(PeerFile, {"OTHER|Other instance"})
        PeerManagement.LoadPeers()
        MXSettings.App_IsPeer = True
        Try
            Dim Products As MXTable = ProjectDatabaseTests.NewDatabase(Nothing).GetProductTable()
            Products.AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 30}, {"DESC", "Figs"}})
            Dim Figs As DataRow = Products.FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "30"}})
            Dim Queued As Func(Of Integer) =
                Function()
                    Using CN As New SqlConnection($"Data Source={SQLCEDatabaseFunctions.ServerName};Initial Catalog=CHANGEDATA;" &
                                                  SQLCEDatabaseFunctions.GetLoginForConnectionString(True, SQLCEDatabaseFunctions.SQLUsername, SQLCEDatabaseFunctions.SQLPassword))
                        CN.Open()
                        Using CM As New SqlCommand("SELECT COUNT(*) FROM [CHANGES] WHERE INSTANCE = 'OTHER'", CN)
                            Return CInt(CM.ExecuteScalar())
                        End Using
                    End Using
                End Function
            Dim Before As Integer = Queued()
            Figs(Products.GetColumnLongName("DESC")) = DBNull.Value
            Assert.Equal(Before + 1, Queued())
        Finally
            ChangeDataManagement.DeleteAllChangesForAllInstances()
            MXSettings.App_IsPeer = False
        End Try
    End Sub

End Class
