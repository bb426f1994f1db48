Imports Database
Imports Xunit

''' <summary>
''' IClassFixture gives the class one running server, made before its first test and disposed after
''' its last.
''' </summary>
Public Class TotalsImportTests
    Implements IClassFixture(Of SqlServerFixture)

    <Fact>
    Public Sub NewRecordsKeepEmptyKeysAndImportedSums()
        Dim Db As MXDatabase = ProjectDatabaseTests.NewDatabase(Nothing)
        Dim Day As Date = New Date(2025, 6, 7)
        ' An empty temp file whose path the XML below overwrites.
        Dim TotalsFile As String = IO.Path.GetTempFileName()
        ' An account with no account ID, and a department total whose customer count (TCG) starts
        ' out NULL on a new record.
        Call <totals timestamp=<%= Day.ToString("s") %>>
                 <table name="ACTOT" period="2">
                     <record><field column_name="ACID"></field><field column_name="VAL">5</field></record>
                 </table>
                 <table name="DTOT" period="2">
                     <record><field column_name="DID">9</field><field column_name="TCG">3</field></record>
                 </table>
             </totals>.Save(TotalsFile)
        ' The third argument, 8, comes back as the account row's NETID, which is how the next line
        ' finds that row with its ACID left empty.
        Assert.True(TotalsDataProcessor.ProcessTotals(TotalsFile, Db, 8, Nothing))
        Assert.Equal(5D, SQLCEDatabaseFunctions.DB1Context.ACTOTs.Single(Function(t) t.NETID = 8).VAL)
        ' TCG holds the imported 3 rather than staying NULL on the new record.
        Assert.Equal(3, SQLCEDatabaseFunctions.DB1Context.DTOTs.Single(Function(t) t.DID = 9).TCG)
    End Sub

End Class
