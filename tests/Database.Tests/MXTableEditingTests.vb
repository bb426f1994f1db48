Imports Database
Imports Xunit

Public Class MXTableEditingTests

    <Fact>
    Public Sub MarginFollowsPricesAfterTheCostCellWasCleared()
        ' Passing Nothing to the ByRef filename throws away the database path, because this test
        ' never reopens the file.
        Dim Products As MXTable = ProjectDatabaseTests.NewDatabase(Nothing).GetProductTable()
        ' Records are added with short column names (DID, PLU, DESC, P1), while FindRow below
        ' takes the long names shown to the user.
        Products.AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 10}, {"DESC", "Apples"}, {"P1", 2D}})
        Dim Row As DataRow = Products.FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "10"}})
        ' Record.Exception catches anything thrown when the cost is cleared, so the test goes on
        ' whether or not the table rejects DBNull; what is checked is that the later edits still
        ' recompute the margin.
        Record.Exception(Sub() Row(Products.GetColumnLongName("CP")) = DBNull.Value)
        Row(Products.GetColumnLongName("CP")) = 1D
        Row(Products.GetColumnLongName("P1")) = 4D
        ' With cost 1 and price 4, the expected 75 is (4 − 1) / 4 × 100.
        Assert.Equal(75D, CDec(Row(Products.GetColumnLongName("MARG"))))
    End Sub

    <Fact>
    Public Sub TextSymbolsSurviveSaveAndReopen()
        Dim Filename As String = Nothing
        Dim Db As MXDatabase = ProjectDatabaseTests.NewDatabase(Filename)
        ' The description holds a non-ASCII symbol with spaces on both sides, so a save and reload
        ' that changes the encoding or trims the text would fail the assertion.
        Db.GetProductTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 12}, {"DESC", "Plums ␣ Box"}})
        Db.Save(False)

        ' The three-argument constructor reopens the saved XML from the project folder instead of
        ' building a new database from a capability file.
        Dim Reread As MXTable = New MXDatabase(Filename, False, Db.ProjectFolder).GetProductTable()
        Dim Plums As DataRow = Reread.FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "12"}})
        Assert.Equal("Plums ␣ Box", Plums(Reread.GetColumnLongName("DESC")))
    End Sub

    <Fact>
    Public Sub EditedProductIsSentAsAChange()
        Dim Db As MXDatabase = ProjectDatabaseTests.NewDatabase(Nothing)
        Dim Products As MXTable = Db.GetProductTable()
        Products.AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 10}, {"DESC", "Apples"}})
        Db.Save(False)
        ' The send time is taken after the save, so only edits made after it should count as
        ' changes.
        Dim LastSend As Date = Now
        Dim Apples As DataRow = Products.FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "10"}})
        Apples(Products.GetColumnLongName("DESC")) = "Green apples"
        ' Assert.Contains compares DataRow references, so GetChanges must return the same row
        ' instance that was edited.
        Assert.Contains(Apples, Products.GetChanges(LastSend, 0, Nothing))
    End Sub

    <Fact>
    Public Sub ProductWithoutATimestampIsSentAsAChange()
        Dim Filename As String = Nothing
        Dim Db As MXDatabase = ProjectDatabaseTests.NewDatabase(Filename)
        Db.GetProductTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 10}, {"DESC", "Apples"}})
        Db.Save(False)
        ' Every _TS field element is removed from the saved XML, so the product reloads with no
        ' timestamp at all.
        IO.File.WriteAllText(Filename, Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(Filename), "<field column_name=""_TS""[^<]*</field>", ""))
        Dim LastSend As Date = Now

        Dim Products As MXTable = New MXDatabase(Filename, False, Db.ProjectFolder).GetProductTable()
        Dim Apples As DataRow = Products.FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "10"}})
        ' The change list is asked for with a send time later than the save, yet the row without a
        ' timestamp must still be in it.
        Assert.Contains(Apples, Products.GetChanges(LastSend, 0, Nothing))
    End Sub

    ''' <summary>
    ''' This is the same edit-then-GetChanges check as for products, run on the trace attribute
    ''' table with its two-part key.
    ''' </summary>
    <Fact>
    Public Sub EditedTraceAttributeIsSentAsAChange()
        Dim Db As MXDatabase = ProjectDatabaseTests.NewDatabase(Nothing)
        Dim Attributes As MXTable = Db.GetTraceAttributeTable()
        Attributes.AddRecord(New Dictionary(Of String, Object) From {{"TSID", 1}, {"TAID", 1}, {"DESC", "Farm"}})
        Db.Save(False)
        Dim LastSend As Date = Now
        Dim Farm As DataRow = Attributes.FindRow(New Dictionary(Of String, String) From {{"Trace Scheme ID", "1"}, {"Attribute ID", "1"}})
        Farm(Attributes.GetColumnLongName("DESC")) = "Home farm"
        Assert.Contains(Farm, Attributes.GetChanges(LastSend, 0, Nothing))
    End Sub

End Class
