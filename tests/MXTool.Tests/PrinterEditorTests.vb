Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The printer and stationery editors on an open XM Series project (created, opened, closed and deleted as
''' DesignMenuTests does), reached as a user reaches them: the glyph buttons beside the printer and stationery
''' lists of the new label design dialog. With a second printer and stationery item beside the shipped ones, each row clicked
''' shows its own values; values changed in the editor are saved to that item's file; New then Cancel leaves no row, and a
''' printer and a stationery item made with New are saved as typed (dead spaces 1.2 and 0.35 among them), beside the
''' others, and the printer is used by the label designer for a design made on it.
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

    ''' <summary>Start (Edit on the clicked row, or New), the values typed into their boxes, then Update.</summary>
    Private Shared Sub EditRow(ByVal Dialog As Form, ByVal Start As String, ParamArray Values() As (Box As String, Text As String))
        Find(Of Button)(Dialog, Start).PerformClick()
        For Each Edited In Values
            Dim Box = Find(Of DevExpress.XtraEditors.TextEdit)(Dialog, Edited.Box)
            Box.Focus()
            Box.MaskBox.Text = Edited.Text
        Next
        Dim Update = Find(Of Button)(Dialog, "SimpleButton_Update")
        Update.Focus()
        Update.PerformClick()
    End Sub

    ''' <summary>New, then Cancel: the rows the grid holds afterwards.</summary>
    Private Shared Function NewAndCancel(ByVal Dialog As Form, ByVal Grid As String) As Integer
        Find(Of Button)(Dialog, "SimpleButton_New").PerformClick()
        Find(Of Button)(Dialog, "SimpleButton_Cancel").PerformClick()
        Return Find(Of Control)(Dialog, Grid).Controls.OfType(Of DataGridView).Single().RowCount
    End Function

    ''' <summary>Runs the steps; a message box they open is closed, its caption kept in Boxes, as is the message of an exception they end in (neither is expected).</summary>
    Private Shared Sub Unprompted(ByVal Boxes As List(Of String), ByVal Steps As Action)
        Dim Watch As New Timer With {.Interval = 300}
        AddHandler Watch.Tick, Sub()
                                   For Each Box In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                       Boxes.Add(Box.Text)
                                       Box.Close()
                                   Next
                               End Sub
        Watch.Start()
        Try
            Steps()
        Catch ex As Exception
            Boxes.Add(ex.Message)
        Finally
            Watch.Stop()
        End Try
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
        Dim Listed As Integer = -1, Refused As Boolean, Shipped As Integer = Directory.GetFiles(Folder).Length, ShownWidths As Object() = Nothing, ShownRolls As Object() = Nothing, AfterCancel As Integer() = {-1, -1}, Boxes As New List(Of String)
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
                                                            CType(f, MXTool.DialogNewDesign).ComboBoxEdit_PrinterType.SelectedItem = "Rb Deli"
                                                            CType(f, MXTool.DialogNewDesign).TextEdit_Name.Text = "Printed"
                                                            CType(f, MXTool.DialogNewDesign).SimpleButton_Ok.PerformClick()
                                                        End Sub))
                        Return
                    ElseIf TypeOf f Is GalleNix.DialogStationeryEditor Then
                        ShownRolls = {ClickRow(f, "GridControl_Stationery", 0, "TextEdit_RollWidth"), ClickRow(f, "GridControl_Stationery", 1, "TextEdit_RollWidth")}
                        Unprompted(Boxes, Sub()
                                              EditRow(f, "SimpleButton_Edit", ("TextEdit_RollWidth", "70"))
                                              EditRow(f, "SimpleButton_New", ("TextEdit_Name", "Rb 80 x 50"), ("TextEdit_RollWidth", "80"), ("TextEdit_LabelHeight", "50"))
                                              AfterCancel(1) = NewAndCancel(f, "GridControl_Stationery")
                                          End Sub)
                        Find(Of Button)(f, "SimpleButton_Done").PerformClick()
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
                    Unprompted(Boxes, Sub()
                                          EditRow(f, "SimpleButton_Edit", ("TextEdit_CarriageWidth", "80.5"), ("TextEdit_DeadspacePNPA", "2.5"))
                                          EditRow(f, "SimpleButton_New", ("TextEdit_Name", "Rb Deli"), ("TextEdit_Pseudonym", "Rb Deli"), ("TextEdit_Scale", "Sample Scale"), ("TextEdit_PrinterWidth", "80"), ("TextEdit_CarriageWidth", "90"), ("TextEdit_DeadspacePNPA", "1.2"), ("TextEdit_DeadSpacePSNPA", "0.35"))
                                          AfterCancel(0) = NewAndCancel(f, "GridControl1")
                                      End Sub)
                    Find(Of Button)(f, "SimpleButton_Done").PerformClick()
                    ' Done closes the dialog as its modal loop next turns; one still open is refused (closed here unvalidated).
                    Dim Check As New Timer With {.Interval = 1000}
                    AddHandler Check.Tick, Sub()
                                               Check.Stop()
                                               Refused = f.Visible
                                               If Refused Then f.AutoValidate = AutoValidate.Disable : f.DialogResult = DialogResult.Cancel
                                           End Sub
                    Check.Start()
                End Sub, KeepOpen:=GetType(Form))
        Assert.Equal({GetType(MXTool.DialogNewDesign), GetType(GalleNix.DialogPrinterEditor), GetType(GalleNix.DialogStationeryEditor)}, Opened)
        Assert.False(Refused)
        Assert.Equal(Shipped, Listed)
        Assert.Equal({56.0F, 64.0F}, ShownWidths.Select(Function(w) CSng(w)))
        Assert.Equal({60.0F, 62.0F}, ShownRolls.Select(Function(w) CSng(w)))
        Assert.Empty(Boxes)
        Assert.Equal({Shipped + 1, 3}, AfterCancel)
        Dim Saved = New GalleNix.Printer(Folder).PrinterItems.OrderBy(Function(p) p.Filename).Select(Function(p) (p.Filename, p.CW, p.Deadspace1, p.Deadspace2, p.PW))
        Assert.Equal({("Rb Deli", 90.0F, 1.2F, 0.35F, 80.0F), ("Second Printer", 80.5F, 2.5F, 0.0F, 64.0F), ("XM Series_Printer", 60.0F, 0.0F, 0.0F, 56.0F)}, Saved)
        Assert.Equal({("58 x 40", 60.0F, 40.0F), ("62 x 30", 70.0F, 30.0F), ("Rb 80 x 50", 80.0F, 50.0F)}, New GalleNix.Stationery(StationeryFile).StationeryItems.Select(Function(s) (s.Name, s.RollWidth, s.LabelHeight)))
        Dim Design = MainWindowHost.AllControls(m_Host.Main.DockPanel_Main.Contents.OfType(Of LabelDesigner.LabelDesignerForm)().Single()).OfType(Of LabelDesigner.UI.LabelArea).Single().LabelDesign
        Assert.Equal({90.0F, 80.0F, 1.2F, 0.35F, "Rb Deli"}, {Design.CarriageWidth, Design.PrinterHeadWidth, Design.PNPA, Design.PSNPA, Design.PrinterName})
    End Sub

End Class
