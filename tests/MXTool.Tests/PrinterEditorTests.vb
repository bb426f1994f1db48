Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The printer and stationery editors on an open XM Series project (created, opened, closed and deleted as
''' DesignMenuTests does), reached as a user reaches them: the glyph buttons beside the printer and stationery
''' lists of the new label design dialog. The shipped printer shows its values there; values changed in the editor are
''' saved to its file, shown again when the editor reopens, and used by the label designer for a design made on that printer.
''' </summary>
<Collection("Main window")>
Public Class PrinterEditorTests
    Implements IDisposable

    Private ReadOnly m_Host As MainWindowHost
    Private ReadOnly m_Project As MXTool.Project

    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
        m_Project = MXTool.Globals.ScaleProjects.Create("Printer " & Now.Ticks, "XM Series", "9.1.0.0", False, "Printer", False, "")
        Host.Open(m_Project)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MainWindowHost.Run(Sub() MXTool.ProjectFunctions.CloseCurrentProject(True), Sub(f) Press(f, "No"))
        MXTool.Globals.ScaleProjects.Delete(m_Project, False)
    End Sub

    Private Shared Sub Press(ByVal Dialog As Form, ByVal Caption As String)
        Dim Button = MainWindowHost.AllControls(Dialog).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = Caption)
        If Button IsNot Nothing Then Button.PerformClick()
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal Dialog As Form, ByVal Name As String) As T
        Return CType(Dialog.Controls.Find(Name, True).Single(), T)
    End Function

    ''' <summary>The glyph button the dialog's designer adds beside the list (the drop-down arrow is the combo's own).</summary>
    Private Shared Function Glyph(ByVal List As DevExpress.XtraEditors.ComboBoxEdit) As Button
        Return MainWindowHost.AllControls(List).OfType(Of Button).SingleOrDefault()
    End Function

    <Fact>
    Public Sub NewLabelDesignButtonsOpenTheEditorsAndTheDesignerUsesTheEditedPrinter()
        Dim Folder As String = Path.Combine(m_Project.Location.Replace("\", "/"), "Capabilities/Label Designer/Printers")
        Dim Listed As Integer = -1, Refused As Boolean, Shipped As Integer = Directory.GetFiles(Folder).Length, ShownWidth As Object = Nothing
        Dim SharedData As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Gardevan Telbevio", "Shared Data")
        Directory.CreateDirectory(SharedData)
        If Not File.Exists(Path.Combine(SharedData, "static_tables.xml")) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Shared Data", "static_tables.xml"), Path.Combine(SharedData, "static_tables.xml"))
        Dim Opened As New List(Of Type)
        MainWindowHost.Run(AddressOf m_Host.Main.BarButtonItem_CreateLDE.PerformClick, Sub(f) Return)
        MainWindowHost.ClickThumbnail(MainWindowHost.AllControls(m_Host.Main.ThumbnailPreviewer).OfType(Of GalleNix.Thumbnail).Single(),
                Sub(f)
                    Opened.Add(f.GetType())
                    If TypeOf f Is MXTool.DialogNewDesign Then
                        ' Each button's editor runs as a dialog over this one, answered by the next ticks; a design is then made on the edited printer.
                        f.BeginInvoke(New MethodInvoker(Sub()
                                                            Glyph(CType(f, MXTool.DialogNewDesign).ComboBoxEdit_PrinterType)?.PerformClick()
                                                            Glyph(CType(f, MXTool.DialogNewDesign).ComboBoxEdit_Stationery)?.PerformClick()
                                                            ' The editor's name box keeps no '_': the edit of the shipped XM Series_Printer is saved beside it, and chosen.
                                                            CType(f, MXTool.DialogNewDesign).ComboBoxEdit_PrinterType.SelectedItem = New GalleNix.Printer(Folder).PrinterItems.Single(Function(p) p.CW = 80.5F).Filename
                                                            CType(f, MXTool.DialogNewDesign).TextEdit_Name.Text = "Printed"
                                                            CType(f, MXTool.DialogNewDesign).SimpleButton_Ok.PerformClick()
                                                        End Sub))
                        Return
                    ElseIf Not TypeOf f Is GalleNix.DialogPrinterEditor Then
                        f.Close()
                        Return
                    End If
                    ' A click on the first row (the grid reads the row under the pointer) selects it for Edit.
                    Dim Grid = Find(Of Control)(f, "GridControl1")
                    Dim Rows = Grid.Controls.OfType(Of DataGridView).Single()
                    Listed = Rows.RowCount
                    Cursor.Position = Rows.PointToScreen(Rows.GetCellDisplayRectangle(0, 0, False).Location + New Drawing.Size(3, 3))
                    GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {EventArgs.Empty})
                    Find(Of Button)(f, "SimpleButton_Edit").PerformClick()
                    ShownWidth = Find(Of DevExpress.XtraEditors.TextEdit)(f, "TextEdit_PrinterWidth").EditValue
                    For Each Edited In {("TextEdit_CarriageWidth", "80.5"), ("TextEdit_DeadspacePNPA", "2.5")}
                        Dim Box = Find(Of DevExpress.XtraEditors.TextEdit)(f, Edited.Item1)
                        Box.Focus()
                        Box.MaskBox.Text = Edited.Item2
                    Next
                    Dim Update = Find(Of Button)(f, "SimpleButton_Update")
                    Update.Focus()
                    Update.PerformClick()
                    Find(Of Button)(f, "SimpleButton_Done").PerformClick()
                    ' Done closes the dialog as its modal loop next turns; one still open is refused (closed here unvalidated).
                    Dim Check As New Timer With {.Interval = 1000}
                    AddHandler Check.Tick, Sub()
                                               Check.Stop()
                                               Refused = f.Visible
                                               If Refused Then f.AutoValidate = AutoValidate.Disable : f.Close()
                                           End Sub
                    Check.Start()
                End Sub, KeepOpen:=GetType(Form))
        Assert.Equal({GetType(MXTool.DialogNewDesign), GetType(GalleNix.DialogPrinterEditor), GetType(GalleNix.DialogStationeryEditor)}, Opened)
        Assert.False(Refused)
        Assert.Equal(Shipped, Listed)
        Assert.Equal(56.0F, CSng(ShownWidth))
        Dim Saved = New GalleNix.Printer(Folder).PrinterItems.Single(Function(p) p.CW = 80.5F)
        Assert.Equal({80.5F, 2.5F}, {Saved.CW, Saved.Deadspace1})
        Dim Design = MainWindowHost.AllControls(m_Host.Main.DockPanel_Main.Contents.OfType(Of LabelDesigner.LabelDesignerForm)().Single()).OfType(Of LabelDesigner.UI.LabelArea).Single().LabelDesign
        Assert.Equal({80.5F, 56.0F, 2.5F, Saved.Pseudonym}, {Design.CarriageWidth, Design.PrinterHeadWidth, Design.PNPA, Design.PrinterName})
    End Sub

End Class
