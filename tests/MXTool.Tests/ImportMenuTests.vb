Imports System.IO
Imports System.Windows.Forms
Imports Database
Imports GalleNix
Imports Xunit

''' <summary>
''' The Import item: import.exe run on the files that files.dat in the import folder names, on a
''' project made for the test (open, so locked: the records come in through the main window) and removed after.
''' </summary>
<Collection("Main window")>
Public Class ImportMenuTests
    Implements IDisposable

    Private ReadOnly m_Host As MainWindowHost
    Private ReadOnly m_Project As MXTool.Project
    Private ReadOnly m_Settings As String = Path.Combine(IniFile.GetAppDataFolder(), "ConnectionSettings.xml")
    Private ReadOnly m_SavedSettings As Byte()

    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
        m_SavedSettings = If(File.Exists(m_Settings), File.ReadAllBytes(m_Settings), Nothing)
        ' import.exe reads the server from the saved settings.
        SQLCEDatabaseFunctions.SaveConnectionConfiguration()
        Directory.CreateDirectory(MXTool.Globals.ImportLocation)
        m_Project = MXTool.Globals.ScaleProjects.Create("Import " & Guid.NewGuid().ToString("N"), "XM Series", "9.1.0.0", False, "Customer", False, "Category")
        Host.Open(m_Project)
        ' The department of the imported product, saved where import.exe reads the project.
        m_Project.Database.GetDepartmentTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"DESC", "Fruit"}})
        m_Project.Database.Save(False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If m_SavedSettings IsNot Nothing Then File.WriteAllBytes(m_Settings, m_SavedSettings)
        File.Delete(Path.Combine(MXTool.Globals.ImportLocation, "files.dat"))
        File.Delete(Path.Combine(MXTool.Globals.ImportLocation, "plu.1"))
        m_Project.Close(True)
        MXTool.Globals.ScaleProjects.Delete(m_Project, False)
        MXTool.Globals.CurrentProject = Nothing
    End Sub

    <Fact>
    Public Sub ImportRunsImportExeOnTheListedFilesAndReportsItsResult()
        File.WriteAllText(Path.Combine(MXTool.Globals.ImportLocation, "plu.1"), "DID,PLU,DESC,P1" & vbLf & "1,41,Quinces,175" & vbLf)
        File.WriteAllText(Path.Combine(MXTool.Globals.ImportLocation, "files.dat"), "plu.1" & vbCrLf)
        Dim Messages As New List(Of String)
        Dim Seen As New HashSet(Of Form)
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not TypeOf x Is DialogPleaseWait AndAlso Seen.Add(x)).ToList()
                                       Messages.Add(f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f)))
                                       f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                                   Next
                               End Sub
        Watch.Start()
        m_Host.Main.BarButtonItem_Import.PerformClick()
        Watch.Stop()
        Dim Row = m_Project.Database.GetProductTable().FindRow(New Dictionary(Of String, String) From {{"Department ID", "1"}, {"PLU Number", "41"}})
        Assert.True(Row IsNot Nothing AndAlso CStr(Row("Description")) = "Quinces", String.Join(" / ", Messages))
        Assert.Contains("Import successful", String.Join(" / ", Messages))
        ' The Product Editor shows the imported price (1.75), and keeps it in the product and its default band row (which Export to MXi sends) after the description is edited there.
        Dim Products As MXTable = m_Project.Database.GetProductTable()
        Dim Grid As Database_Editor.TableEditor = m_Host.Main.DockPanel_Main.Contents.OfType(Of Database_Editor.FormProductEditor)().Single().GetEditor(Products)
        Grid.View.FocusedRowHandle = Enumerable.Range(0, Grid.View.RowCount).Single(Function(h) Grid.View.GetDataRow(h) Is Row)
        Assert.Equal(1.75D, CDec(Grid.View.GetFocusedRowCellValue(Products.GetColumnLongName("P1"))))
        Grid.View.FocusedColumn = Grid.View.Columns.ColumnByFieldName(Products.GetColumnLongName("DESC"))
        Grid.View.ShowEditor()
        MainWindowHost.PressKeys(MainWindowHost.AllControls(Grid).OfType(Of DevExpress.XtraEditors.TextEdit)().Single().MaskBox, "Ripe ", Keys.Enter)
        Dim Bands As MXTable = m_Project.Database.GetPLUInBandTable()
        Dim Band = Bands.FindRow(New Dictionary(Of String, String) From {{Bands.GetColumnLongName("BANDID"), "0"}, {Bands.GetColumnLongName("DID"), "1"}, {Bands.GetColumnLongName("PLU"), "41"}})
        Assert.Equal({"Ripe Quinces", "1.75", "1.75"}, {CStr(Row("Description")), CDec(Row("Retail Price (1st)")).ToString(), CDec(Band("Retail Price (1st)")).ToString()})
    End Sub

End Class
