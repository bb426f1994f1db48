Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The printer and stationery editors on an open XM Series project (created, opened, closed and deleted as
''' DesignMenuTests does), reached as a user reaches them: the glyph buttons beside the printer and stationery
''' lists of the new label design dialog. With a second printer and stationery item beside the shipped ones, each row clicked
''' shows its own values; values changed in the editor are saved to that item's file and used by the label designer for a
''' design made on that printer.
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

    ''' <summary>A click on the row (the grid reads the row under the pointer): the value that the row's fields then show.</summary>
    Private Shared Function ClickRow(ByVal Dialog As Form, ByVal Grid As String, ByVal Row As Integer, ByVal Field As String) As Object
        Dim Rows = Find(Of Control)(Dialog, Grid).Controls.OfType(Of DataGridView).Single()
        Dim At = Rows.GetCellDisplayRectangle(0, Row, False).Location + New Drawing.Size(3, 3)
        For Each Handler As String In {"OnMouseDown", "OnMouseUp"}
            GetType(DataGridView).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Rows, {New MouseEventArgs(MouseButtons.Left, 1, At.X, At.Y, 0)})
        Next
        Cursor.Position = Rows.PointToScreen(At)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Rows.Parent, {EventArgs.Empty})
        Return Find(Of DevExpress.XtraEditors.TextEdit)(Dialog, Field).EditValue
    End Function

    ''' <summary>Edit on the clicked row, the values typed into their boxes, then Update and Done.</summary>
    Private Shared Sub EditRow(ByVal Dialog As Form, ParamArray Values() As (Box As String, Text As String))
        Find(Of Button)(Dialog, "SimpleButton_Edit").PerformClick()
        For Each Edited In Values
            Dim Box = Find(Of DevExpress.XtraEditors.TextEdit)(Dialog, Edited.Box)
            Box.Focus()
            Box.MaskBox.Text = Edited.Text
        Next
        Dim Update = Find(Of Button)(Dialog, "SimpleButton_Update")
        Update.Focus()
        Update.PerformClick()
        Find(Of Button)(Dialog, "SimpleButton_Done").PerformClick()
    End Sub

    <Fact>
    Public Sub NewLabelDesignButtonsOpenTheEditorsAndTheDesignerUsesTheEditedPrinter()
        Dim Folder As String = Path.Combine(m_Project.Location.Replace("\", "/"), "Capabilities/Label Designer/Printers")
        Dim StationeryFile As String = Path.Combine(m_Project.Location.Replace("\", "/"), "Data/Labels/Stationery/Stationery.xml")
        ' A second printer and stationery item (62 mm wide) beside the shipped ones (56 mm head, 60 mm roll).
        Dim Second = New GalleNix.Printer(Folder).PrinterItems.Single()
        Second.Pseudonym = "Second"
        Second.PW = 64
        Second.Save(Path.Combine(Folder, "Second Printer.xml"))
        Dim Stock As New GalleNix.Stationery(StationeryFile)
        Stock.StationeryItems.Add(New GalleNix.StationeryItem("62 x 30", False, 6200, 3000, 100, 100, 300, ""))
        Stock.Save()
        Dim Listed As Integer = -1, Refused As Boolean, Shipped As Integer = Directory.GetFiles(Folder).Length, ShownWidths As Object() = Nothing, ShownRolls As Object() = Nothing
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
                                                            CType(f, MXTool.DialogNewDesign).ComboBoxEdit_PrinterType.SelectedItem = New GalleNix.Printer(Folder).PrinterItems.Single(Function(p) p.CW = 80.5F).Filename
                                                            CType(f, MXTool.DialogNewDesign).TextEdit_Name.Text = "Printed"
                                                            CType(f, MXTool.DialogNewDesign).SimpleButton_Ok.PerformClick()
                                                        End Sub))
                        Return
                    ElseIf TypeOf f Is GalleNix.DialogStationeryEditor Then
                        ShownRolls = {ClickRow(f, "GridControl_Stationery", 0, "TextEdit_RollWidth"), ClickRow(f, "GridControl_Stationery", 1, "TextEdit_RollWidth")}
                        EditRow(f, ("TextEdit_RollWidth", "70"))
                        Return
                    ElseIf Not TypeOf f Is GalleNix.DialogPrinterEditor Then
                        f.Close()
                        Return
                    End If
                    ' The rows in the folder's order: the second printer's row is clicked last, and edited.
                    Dim Rows = Find(Of Control)(f, "GridControl1").Controls.OfType(Of DataGridView).Single()
                    Listed = Rows.RowCount
                    Dim Last As Integer = Rows.Rows.Cast(Of DataGridViewRow).Single(Function(r) CType(r.DataBoundItem, GalleNix.PrinterItem).Pseudonym = "Second").Index
                    ShownWidths = {ClickRow(f, "GridControl1", 1 - Last, "TextEdit_PrinterWidth"), ClickRow(f, "GridControl1", Last, "TextEdit_PrinterWidth")}
                    EditRow(f, ("TextEdit_CarriageWidth", "80.5"), ("TextEdit_DeadspacePNPA", "2.5"))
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
        Assert.Equal({56.0F, 64.0F}, ShownWidths.Select(Function(w) CSng(w)))
        Assert.Equal({60.0F, 62.0F}, ShownRolls.Select(Function(w) CSng(w)))
        Dim Saved = New GalleNix.Printer(Folder).PrinterItems.ToDictionary(Function(p) p.Filename, Function(p) (p.CW, p.Deadspace1, p.PW))
        Assert.Equal({(60.0F, 0.0F, 56.0F), (80.5F, 2.5F, 64.0F)}, {Saved("XM Series_Printer"), Saved("Second Printer")})
        Assert.Equal({60.0F, 70.0F}, New GalleNix.Stationery(StationeryFile).StationeryItems.Select(Function(s) s.RollWidth))
        Dim Design = MainWindowHost.AllControls(m_Host.Main.DockPanel_Main.Contents.OfType(Of LabelDesigner.LabelDesignerForm)().Single()).OfType(Of LabelDesigner.UI.LabelArea).Single().LabelDesign
        Assert.Equal({80.5F, 64.0F, 2.5F, "Second"}, {Design.CarriageWidth, Design.PrinterHeadWidth, Design.PNPA, Design.PrinterName})
    End Sub

End Class
