Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Xunit

''' <summary>
''' The text editor as the data editors open it: an ABML text column's button in the product
''' editor (opened through FormMain's own item) on a project made for the test and removed after.
''' </summary>
<Collection("Main window")>
Public Class TextEditorJobTests
    Implements IDisposable

    Private ReadOnly m_Host As MainWindowHost
    Private ReadOnly m_Project As MXTool.Project
    Private ReadOnly m_Exchange As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Gardevan Telbevio", "MXBusiness", GalleNix.IniFile.GetLongInstanceName())

    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
        m_Project = MXTool.Globals.ScaleProjects.Create("Text " & Guid.NewGuid().ToString("N"), "XM Series", "9.1.0.0", False, "Text", False, "")
        Host.Open(m_Project)
        ' The text editor's exchange folder, made by the install (tools/run.sh for the program).
        IO.Directory.CreateDirectory(m_Exchange)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Project.Close(True)
        MXTool.Globals.ScaleProjects.Delete(m_Project, False)
        MXTool.Globals.CurrentProject = Nothing
    End Sub

    <Fact>
    Public Sub TextColumnButtonEditsTheCellInTheTextEditor()
        Dim Editor = m_Host.Main.DockPanel_Main.Contents.OfType(Of Database_Editor.FormProductEditor)().Single()
        Dim Grid As Database_Editor.TableEditor = Editor.GetEditor(m_Project.DatabaseDesigns(0).Database.GetProductTable())
        Grid.AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"DESC", "Bread"}})
        Dim Column = Grid.View.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn)().First(Function(c) TypeOf c.ColumnEdit Is RepositoryItemButtonEdit AndAlso c.ColumnEdit.Name = "TextEditor")
        Grid.View.FocusedRowHandle = 0
        Grid.View.FocusedColumn = Column
        Grid.View.ShowEditor()
        Dim Cell As ButtonEdit = MainWindowHost.AllControls(Grid.View.GridControl).OfType(Of ButtonEdit)().Single()

        ' The user types a line and makes it bold from the editor's toolbar, types a second line in a chosen font and size and
        ' saves; the editor opened again on the cell shows the text as it was entered and saves it unchanged. The editor
        ' opens over the first open form, which in the program is the main window; these tests don't show it, so a
        ' modal form stands in for it.
        Dim First As String = Nothing
        Dim Reopened As String = Nothing
        Dim Bold, Size As Single
        Using Owner As New Form
            AddHandler Owner.Shown, Sub()
                                        MainWindowHost.Run(Sub() Cell.PerformClick(Cell.Properties.Buttons(0)),
                                                           Sub(f)
                                                               If f Is Owner Then Return
                                                               Dim Text = DirectCast(f.Controls("gardevanCustomRTF"), RichTextBox)
                                                               Dim Tools = DirectCast(f.Controls("toolstrip_Main"), ToolStrip)
                                                               Text.SelectedText = "Fresh bread"
                                                               Text.Select(0, 11)
                                                               Tools.Items("boldButton").PerformClick()
                                                               Text.Select(11, 0)
                                                               Text.SelectedText = vbLf & "Rolls"
                                                               Text.Select(12, 5)
                                                               Dim Fonts = DirectCast(Tools.Items("toolStripComboFontName"), ToolStripComboBox).ComboBox
                                                               Fonts.SelectedIndex = Fonts.FindStringExact("DejaVu Sans")
                                                               DirectCast(Tools.Items("toolStripComboFontSize"), ToolStripComboBox).SelectedItem = "18"
                                                               DirectCast(f.Controls("btnSave"), Button).PerformClick()
                                                           End Sub, KeepOpen:=GetType(Form))
                                        First = CStr(Cell.EditValue)
                                        MainWindowHost.Run(Sub() Cell.PerformClick(Cell.Properties.Buttons(0)),
                                                           Sub(f)
                                                               If f Is Owner Then Return
                                                               Dim Text = DirectCast(f.Controls("gardevanCustomRTF"), RichTextBox)
                                                               Reopened = Text.Text
                                                               Text.Select(0, 11)
                                                               Bold = If(Text.SelectionFont.Bold, 1, 0)
                                                               Text.Select(12, 5)
                                                               Size = Text.SelectionFont.Size
                                                               DirectCast(f.Controls("btnSave"), Button).PerformClick()
                                                           End Sub, KeepOpen:=GetType(Form))
                                        Owner.Close()
                                    End Sub
            Owner.ShowDialog()
        End Using
        Grid.View.PostEditor()

        ' The text saved in the editor's exchange file, in stored form (ESC replaced, markup escaped), without an
        ' inverse mark; opened again, it starts on the first line, bold, with its second line in the size given.
        Dim Stored As String = CStr(Grid.View.GetRowCellValue(0, Column))
        Assert.Equal(Database.EditorManager.ConvertFromABML(IO.File.ReadAllText(IO.Path.Combine(m_Exchange, "TextEditor.txt"))), Stored)
        Assert.Equal("Fresh bread Rolls", Database.EditorManager.RemoveXMLABML(Stored, Database.EditorManager.LineFeedReplacementEnum.Space))
        Assert.DoesNotContain("␛&lt;I&gt;", First)
        Assert.StartsWith("Fresh bread" & vbLf & "Rolls", Reopened)
        Assert.Equal({1, 18}, {Bold, Size})
        Assert.Equal(First, Stored)
    End Sub

End Class
