Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The printer and stationery editors on an open XM Series project (created, opened, closed and deleted as
''' DesignMenuTests does), reached as a user reaches them: the glyph buttons beside the printer and stationery
''' lists of the new label design dialog. A printer value changed in the editor is saved to its file, and Done closes it.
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
    Public Sub NewLabelDesignButtonsOpenTheEditorsAndAChangedPrinterValueIsSaved()
        Dim Folder As String = Path.Combine(m_Project.Location.Replace("\", "/"), "Capabilities/Label Designer/Printers")
        Dim Listed As Integer = -1, Refused As Boolean, Shipped As Integer = Directory.GetFiles(Folder).Length
        Dim Opened As New List(Of Type)
        MainWindowHost.Run(AddressOf m_Host.Main.BarButtonItem_CreateLDE.PerformClick, Sub(f) Return)
        MainWindowHost.ClickThumbnail(MainWindowHost.AllControls(m_Host.Main.ThumbnailPreviewer).OfType(Of GalleNix.Thumbnail).Single(),
                Sub(f)
                    Opened.Add(f.GetType())
                    If TypeOf f Is MXTool.DialogNewDesign Then
                        ' Each button's editor runs as a dialog over this one, answered by the next ticks; the dialog itself is then closed unconfirmed.
                        f.BeginInvoke(New MethodInvoker(Sub()
                                                            Glyph(CType(f, MXTool.DialogNewDesign).ComboBoxEdit_PrinterType)?.PerformClick()
                                                            Glyph(CType(f, MXTool.DialogNewDesign).ComboBoxEdit_Stationery)?.PerformClick()
                                                            f.Close()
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
                    Dim Width = Find(Of DevExpress.XtraEditors.TextEdit)(f, "TextEdit_CarriageWidth")
                    Width.Focus()
                    Width.MaskBox.Text = "12.5"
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
        Assert.Contains(Directory.GetFiles(Folder), Function(p) New GalleNix.PrinterItem(p).CW = 12.5)
    End Sub

End Class
