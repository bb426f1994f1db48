Imports System.IO
Imports Database
Imports Database_Editor
Imports Xunit

''' <summary>The docked editors of the data menu, over a project database built from the XM SERIES capability.</summary>
Public Class EditorWindowTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>The user the program's start logs in: the editors' lookups ask for that user's rights.</summary>
    Public Sub New()
        ' xUnit builds the class anew for each test, so every test starts with the admin user's
        ' rights loaded; with no admin row, Nothing is passed.
        LoggedInUserRights.Init(SQLCEDatabaseFunctions.DB1Context.USERs.Where(Function(u) u.ID = "admin").FirstOrDefault())
    End Sub

    <Fact>
    Public Sub ProductEditorAddsEditsDeletesAndSavesProductsThenNotifies()
        Dim DB As MXDatabase = EditorTests.NewDatabase()
        Common.SetCommonDatabase(DB)
        Dim Notified As Boolean
        Using Editor As New FormProductEditor(False)
            AddHandler Editor.ProductDynamicDataChanged, Sub() Notified = True
            Dim Grid As TableEditor = Editor.GetEditor(DB.GetProductTable())
            ' Only DID given: the editor assigns the PLU, 1 for this record and 2 for the next, as
            ' the assert below checks.
            Dim First As DataRow = Grid.AddRecord(New Dictionary(Of String, Object) From {{"DID", 3}})
            Dim Second As DataRow = Grid.AddRecord(New Dictionary(Of String, Object) From {{"DID", 3}, {"DESC", "Pears"}})
            Assert.Equal({1L, 2L}, {CLng(First(DB.GetProductTable().GetColumnLongName("PLU"))), CLng(Second(DB.GetProductTable().GetColumnLongName("PLU")))})
            Second(DB.GetProductTable().GetColumnLongName("DESC")) = "Apples"
            ' Delete only marks the row with the Deleted change flag; the view then hides it,
            ' leaving one visible row.
            Grid.DeleteRecord(First)
            Assert.Equal(CInt(ChangeFlags.Deleted), CInt(First("_CF")))
            Assert.Equal(1, Grid.View.RowCount)
            ' Saving writes the file and raises ProductDynamicDataChanged, which the handler above
            ' records.
            Editor.SaveChanges()
        End Using
        Assert.True(Notified)
        Assert.Contains("Apples", File.ReadAllText(DB.Filename))
    End Sub

    ''' <summary>
    ''' Host for the media editor: its resize is a plain copy, and every busy-state call is recorded
    ''' in order.
    ''' </summary>
    Private Class Resizer
        Implements MediaResizingObject
        Public Busy As New List(Of Boolean)
        Public Function ResizeMedia(FileName As String, MediaUsage As GalrorenCol.MediaUsageEnum, ScaleType As String) As String Implements MediaResizingObject.ResizeMedia
            ' e.g. abc.png becomes abc.small.png beside it, overwritten if already there.
            Dim Resized As String = Path.ChangeExtension(FileName, ".small.png")
            File.Copy(FileName, Resized, True)
            Return Resized
        End Function
        Public Sub SetMXBusinessState(BusyState As Boolean) Implements MediaResizingObject.SetMXBusinessState
            Busy.Add(BusyState)
        End Sub
    End Class

    <Fact>
    Public Sub MediaEditorImportsTheResizedFileIntoTheMediaFolder()
        Dim DB As MXDatabase = EditorTests.NewDatabase()
        Common.SetCommonDatabase(DB)
        Dim Source As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        File.WriteAllBytes(Source, {1, 2, 3})
        ' The Media folder isn't created here; the import has to put the copy there itself.
        Dim MediaFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "Media")
        Dim Host As New Resizer
        Using Editor As New FormMediaEditor(MediaFolder, Host, "XM SERIES")
            Dim Row As DataRow = Editor.ImportMedia(Source, GalrorenCol.MediaUsageEnum.LabelLogo)
            Dim Copy As String = CStr(Row(DB.GetMediaTable().GetColumnLongName("MSFNAME")))
            ' The row points into the media folder under the resized file's name, not the
            ' source's.
            Assert.Equal(Path.Combine(MediaFolder, Path.GetFileName(Path.ChangeExtension(Source, ".small.png"))), Copy)
            Assert.True(File.Exists(Copy))
            ' MFE holds the extension without its dot.
            Assert.Equal("png", Row(DB.GetMediaTable().GetColumnLongName("MFE")))
            Editor.ImportMedia(Source, GalrorenCol.MediaUsageEnum.LabelLogo)
            Editor.SaveChanges()
        End Using
        ' Each of the two imports sets busy on and then off, giving four entries.
        Assert.Equal({True, False, True, False}, Host.Busy)
        ' The saved media rows are there when the project's database is opened again.
        Assert.Equal(2, New MXDatabase(DB.Filename, False, DB.ProjectFolder).GetMediaTable().Rows.Count)
    End Sub

    <Fact>
    Public Sub TraceSchemeEditorHandsTheSchemesAttributesInOrderToTheLabelBuilder()
        Dim DB As MXDatabase = EditorTests.NewDatabase()
        Common.SetCommonDatabase(DB)
        Dim Attributes As MXTable = DB.GetTraceAttributeTable()
        Using Editor As New FormTraceSchemeEditor
            ' The first of two schemes; the attributes below with TSID 1 belong to it, the one
            ' with TSID 2 to the second.
            Dim Scheme As DataRow = Editor.GetEditor(DB.GetTraceSchemeTable()).AddRecord()
            Editor.GetEditor(DB.GetTraceSchemeTable()).AddRecord()
            Dim Grid As TableEditor = Editor.GetEditor(Attributes)
            ' Added out of TAID order, so the test shows that the builder receives them sorted by
            ' TAID.
            Grid.AddRecord(New Dictionary(Of String, Object) From {{"TSID", 1}, {"TAID", 2}, {"DESC", "Origin"}})
            Grid.AddRecord(New Dictionary(Of String, Object) From {{"TSID", 1}, {"TAID", 1}, {"DESC", "Farm"}})
            Grid.AddRecord(New Dictionary(Of String, Object) From {{"TSID", 2}, {"TAID", 1}, {"DESC", "Other"}})
            Dim Received As List(Of String) = Nothing
            ' Each field key is cut at its first Chr(29) separator to keep the attribute's
            ' description; Complete is passed by reference, so setting it hands a result back to
            ' CreateLabel.
            AddHandler Editor.SchemeSaved, Sub(Fields As Dictionary(Of String, KeyValuePair(Of Integer, String)), ByRef LabelDesignID As Integer, ByRef Complete As Boolean, Combined As Boolean)
                                               Received = Fields.Keys.Select(Function(k) k.Split(Chr(29))(0)).ToList()
                                               Complete = True
                                           End Sub
            Editor.CreateLabel(Scheme, True)
            ' Only scheme 1's attributes, in TAID order: Farm (1) before Origin (2); Other, of
            ' scheme 2, is left out.
            Assert.Equal({"Farm", "Origin"}, Received)
        End Using
    End Sub

End Class
