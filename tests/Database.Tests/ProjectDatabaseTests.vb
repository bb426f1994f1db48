Imports System.IO
Imports Database
Imports Xunit

Public Class ProjectDatabaseTests

    ''' <summary>A new project database from the XM SERIES capability file, in a new project folder.</summary>
    Friend Shared Function NewDatabase(ByRef Filename As String) As MXDatabase
        ' A GUID in "N" format (32 hex digits, no hyphens) gives each call its own temporary
        ' project folder, so tests never share a database file.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "mxproject-" & Guid.NewGuid().ToString("N"))
        ' The Data\Database folder is created first, because the database file is written inside
        ' it.
        Directory.CreateDirectory(Path.Combine(Folder, "Data", "Database"))
        ' The path is returned through ByRef so that a caller can reopen the same file after Save.
        Filename = Path.Combine(Folder, "Data", "Database", "Database.xml")
        ' The four-argument constructor builds a new database from the capability XML that is
        ' copied beside the test assembly.
        Return New MXDatabase(Filename, False, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Scales", "Capabilities", "Database", "XM SERIES.xml"), False)
    End Function

    <Fact>
    Public Sub CreateFromCapabilityEditImportDeleteSaveAndReopen()
        Dim Filename As String = Nothing
        Dim Db As MXDatabase = NewDatabase(Filename)
        ' ScaleType comes from the capability file the database was built from.
        Assert.Equal("XM SERIES", Db.ScaleType)
        Dim Products As MXTable = Db.GetProductTable()
        Products.AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 10}, {"DESC", "Apples"}, {"P1", 1.25D}})
        Products.AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 11}, {"DESC", "Pears"}, {"P1", 2D}})
        ' A third record with the existing key DID 1 / PLU 10 replaces the first one, so the
        ' reread row has "Red apples" and 1.5, not the first values.
        Products.AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 10}, {"DESC", "Red apples"}, {"P1", 1.5D}})
        ' DeleteRecord takes short column names, while FindRow takes long ones.
        Products.DeleteRecord(New Dictionary(Of String, String) From {{"DID", "1"}, {"PLU", "11"}})
        Db.Save(False)

        Dim Reopened As New MXDatabase(Filename, False, Db.ProjectFolder)
        Dim Reread As MXTable = Reopened.GetProductTable()
        Dim Apples As DataRow = Reread.FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "10"}})
        Assert.Equal("Red apples", Apples(Reread.GetColumnLongName("DESC")))
        Assert.Equal(1.5D, CDec(Apples(Reread.GetColumnLongName("P1"))))
        ' FindRow returns Nothing for a key whose record was deleted before the save.
        Assert.Null(Reread.FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "11"}}))
    End Sub

    <Fact>
    Public Sub ProductsLinkToTheDepartmentTheirCapabilityNames()
        ' A capability that names the products' parent table by its name, Departments.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "mxproject-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Folder, "Data", "Database"))
        Dim Capability As String = Path.Combine(Folder, "XM SERIES.xml")
        ' The capability's parent link is rewritten from the short name DEPT to the table name, so
        ' the DataRelation has to be resolved by table name.
        File.WriteAllText(Capability, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Scales", "Capabilities", "Database", "XM SERIES.xml")).
                          Replace("parent_shortname=""DEPT""", "parent_shortname=""Departments"""))
        Dim Db As New MXDatabase(Path.Combine(Folder, "Data", "Database", "Database.xml"), False, Capability, False)
        Db.GetDepartmentTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"DESC", "Fruit"}})
        Db.GetProductTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 10}, {"DESC", "Apples"}})
        Dim Fruit As DataRow = Db.GetDepartmentTable().FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}})
        ' Single fails if the department table has no relation to the product table, or more than
        ' one.
        Dim ToProducts As DataRelation = Fruit.Table.ChildRelations.Cast(Of DataRelation).Single(Function(r) r.ChildTable Is Db.GetProductTable())
        Assert.Equal("Apples", Fruit.GetChildRows(ToProducts).Single()(Db.GetProductTable().GetColumnLongName("DESC")))
    End Sub

End Class
