Imports System.IO
Imports System.Windows.Forms
Imports Database
Imports Xunit

''' <summary>
''' Design and data-editor jobs of the main window, clicked through FormMain's own bar items with a
''' project open (an XM Series project created and opened through Projects/Project as FormMain does,
''' its editors docked in FormMain's DockPanel as its Load sets it; closed and deleted again).
''' </summary>
<Collection("Main window")>
Public Class DesignMenuTests
    Implements IDisposable

    Private ReadOnly m_Host As MainWindowHost
    Private ReadOnly m_Project As MXTool.Project
    Private ReadOnly m_DB As MXDatabase
    Private ReadOnly m_Messages As New List(Of String)
    Private ReadOnly m_Folder As String = Path.Combine(Path.GetTempPath(), "design-" & Guid.NewGuid().ToString("N"))

    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
        m_Project = MXTool.Globals.ScaleProjects.Create("Design " & Now.Ticks, "XM Series", "9.1.0.0", False, "Design", False, "")
        Host.Open(m_Project)
        m_DB = m_Project.DatabaseDesigns(0).Database
        m_DB.GetDepartmentTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 7}, {"DESC", "Bakery"}})
        Directory.CreateDirectory(m_Folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' No to saving the project; a keyboard design a failed test left unsaved is closed without saving.
        MainWindowHost.Run(Sub() MXTool.ProjectFunctions.CloseCurrentProject(True), Sub(f) Press(f, If(f.Text = "KEYBOARD DESIGNER", "Yes", "No")), m_Messages)
        MXTool.Globals.ScaleProjects.Delete(m_Project, False)
        Directory.Delete(m_Folder, True)
    End Sub

    ''' <summary>
    ''' Clicks the item through MainWindowHost.Run (message box texts kept in m_Messages). The file
    ''' dialogs take the name set before the click; Answer presses their Save/Open.
    ''' </summary>
    Private Sub Click(ByVal Item As DevExpress.XtraBars.BarItem, Optional ByVal Answer As Action(Of Form) = Nothing)
        MainWindowHost.Run(AddressOf Item.PerformClick, If(Answer, Sub(f) Return), m_Messages)
    End Sub

    Private Shared Sub Press(ByVal Dialog As Form, ParamArray Captions() As String)
        Dim Button As Object = MainWindowHost.AllControls(Dialog).OfType(Of ButtonBase).FirstOrDefault(Function(b) Captions.Contains(b.Text.Replace("&", "")))
        If Button IsNot Nothing Then Button.PerformClick()
    End Sub

    ''' <summary>The new-design dialog named Name (and its ID left as offered), confirmed.</summary>
    Private Shared Function NameDesign(ByVal Name As String) As Action(Of Form)
        Return Sub(f)
                   Dim Dialog As MXTool.DialogNewDesign = TryCast(f, MXTool.DialogNewDesign)
                   If Dialog Is Nothing Then Return
                   Dialog.TextEdit_Name.Text = Name
                   Dialog.SimpleButton_Ok.PerformClick()
               End Sub
    End Function

    Private Sub ClickThumbnail(ByVal Thumb As GalleNix.Thumbnail, Optional ByVal Answer As Action(Of Form) = Nothing)
        MainWindowHost.ClickThumbnail(Thumb, If(Answer, Sub(f) Return), m_Messages)
    End Sub

    Private Sub NoMessages()
        Assert.True(m_Messages.Count = 0, String.Join(vbLf, m_Messages))
    End Sub

    Private Function Document(Of T)() As T
        Return m_Host.Main.DockPanel_Main.Contents.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub DockedEditorsShowTheProjectTables()
        Dim Main = m_Host.Main
        Click(Main.BarButtonItem_DBE)
        Dim Departments = Document(Of Database_Editor.FormDatabaseEditor)().GetEditor(m_DB.GetDepartmentTable())
        Assert.Equal(1, Departments.View.RowCount)
        Assert.Equal("Bakery", Departments.View.GetRowCellValue(0, m_DB.GetDepartmentTable().GetColumnLongName("DESC")))
        For Each Editor In {(Main.BarButtonItem_PLUEditor, GetType(Database_Editor.FormProductEditor), m_DB.GetProductTable()),
                            (Main.BarButtonItem_SecurityEditor, GetType(Database_Editor.FormSecurityEditor), Nothing),
                            (Main.BarButtonItem_OperatorEditor, GetType(Database_Editor.FormOperatorEditor), m_DB.GetOperatorTable())}
            Click(Editor.Item1)
            Dim Grid = MainWindowHost.AllControls(Main.DockPanel_Main.Contents.Cast(Of Form).Single(Function(d) d.GetType() Is Editor.Item2)).OfType(Of Database_Editor.TableEditor).First()
            If Editor.Item3 IsNot Nothing Then Assert.Same(Editor.Item3, Grid.Table)
            Assert.Equal(Grid.Table.Rows.Count, Grid.View.RowCount)
        Next
        NoMessages()
    End Sub

    <Fact>
    Public Sub TableEditorsOpenOnTheirTables()
        Dim Main = m_Host.Main
        ' Each item opens its editor (a dialog, or docked for media and trace schemes) on its table of the XM Series capability, a row added showing.
        For Each Editor In {(Main.BarButtonItem_DepartmentEditor, "DEPT"), (Main.BarButtonItem_GroupEditor, "PLUGRP"), (Main.BarButtonItem_PaymentTypeEditor, "PAY"),
                            (Main.BarButtonItem_DiscountEditor, "DISC"), (Main.BarButtonItem_MessageEditor, "MSG"), (Main.BarButtonItem_TimePeriod, "TMPRD"),
                            (Main.BarButtonItem_PackRunEditor, "PR"), (Main.BarButtonItem_BinEditor, "BLU"), (Main.BarButtonItem_ContainerEditor, "CONT"),
                            (Main.BarButtonItem_FunctionEditor, "FNCT"), (Main.BarButtonItem_BarcodeEditor, "BCODE"), (Main.BarButtonItem_ScheduledTasks, "SCHED"),
                            (Main.BarButtonItem_LedgerEditor, "LDG"), (Main.BarButtonItem_PrintDataEditor, "PRND"), (Main.BarButtonItem_Nutrient, "NUTR"),
                            (Main.BarButtonItem_MixAndMatch, "MM"), (Main.BarButtonItem_PluMacro, "PLUMAC"), (Main.BarButtonItem_TaxRateEditor, "TAX"),
                            (Main.BarButtonItem_OperatingModeEditor, "MODES"), (Main.BarButtonItem_EftEditor, "EFT"), (Main.BarButtonItem_ESL, "ESL"),
                            (Main.BarButtonItem_MediaManager, "MEDIA"), (Main.BarButtonItem_TraceSchemeEditor, "TRSCH")}
            Dim Table As MXTable = m_DB.GetTableByShortName(Editor.Item2)
            Table.Rows.Add(Table.NewRow())
            Dim Grid As Database_Editor.TableEditor = Nothing, Rows As Integer = -1
            Click(Editor.Item1, Sub(f)
                                    Grid = MainWindowHost.AllControls(f).OfType(Of Database_Editor.TableEditor).First()
                                    Rows = Grid.View.RowCount
                                End Sub)
            NoMessages()
            If Grid Is Nothing Then
                Grid = Main.DockPanel_Main.Contents.Cast(Of Form).SelectMany(AddressOf MainWindowHost.AllControls).OfType(Of Database_Editor.TableEditor).First(Function(g) g.Table Is Table)
                Rows = Grid.View.RowCount
            End If
            Assert.Same(Table, Grid.Table)
            Assert.Equal(Table.Rows.Count, Rows)
        Next
    End Sub

    <Fact>
    Public Sub DepartmentEditorStoresWhatIsTypedIntoItsGrid()
        ' The user types a new name over the department's and presses Enter, which moves on to the row added below.
        Dim Name As String = m_DB.GetDepartmentTable().GetColumnLongName("DESC")
        Dim Moved As Integer = -1
        Click(m_Host.Main.BarButtonItem_DepartmentEditor, Sub(f)
                                                               Press(f, "Add")
                                                               Dim Grid = MainWindowHost.AllControls(f).OfType(Of Database_Editor.TableEditor).Single()
                                                               Grid.View.FocusedRowHandle = 0
                                                               Grid.View.FocusedColumn = Grid.View.Columns.ColumnByFieldName(Name)
                                                               Grid.View.Focus()
                                                               MainWindowHost.PressKeys(f, "Dairy", Keys.Enter)
                                                               Moved = Grid.View.FocusedRowHandle
                                                           End Sub)
        NoMessages()
        Assert.Equal("Dairy", m_DB.GetDepartmentTable().Rows(0)(Name))
        Assert.Equal(1, Moved)
    End Sub

    <Fact>
    Public Sub TaxRateEditorKeepsAnEmptiedTaxIdInItsEditor()
        ' The user empties the added rate's Tax ID and presses Enter: a value the column can't hold is not stored, the cell stays in its editor with the error.
        Dim Id As String = m_DB.GetTaxRateTable().GetColumnLongName("TXID")
        Dim Editing As Boolean, Failure As String = ""
        Click(m_Host.Main.BarButtonItem_TaxRateEditor, Sub(f)
                                                            Press(f, "Add")
                                                            Dim Grid = MainWindowHost.AllControls(f).OfType(Of Database_Editor.TableEditor).Single()
                                                            Grid.View.FocusedColumn = Grid.View.Columns.ColumnByFieldName(Id)
                                                            Grid.View.Focus()
                                                            MainWindowHost.PressKeys(f, Keys.F2, Keys.End, Keys.Back, Keys.Enter)
                                                            Editing = Grid.View.IsEditing
                                                            Failure = MainWindowHost.AllControls(Grid).OfType(Of DevExpress.XtraEditors.BaseEdit).Single().ErrorText
                                                        End Sub)
        NoMessages()
        Assert.True(Editing)
        Assert.NotEqual("", Failure)
        Assert.Equal(1L, CLng(m_DB.GetTaxRateTable().Rows(0)(Id)))
    End Sub

    <Fact>
    Public Sub KeyboardDesignIsCreatedAndManaged()
        Dim Main = m_Host.Main
        ' Create: the drop-down lists the keyboard capabilities; one click names the design and
        ' docks the keyboard designer, whose save writes the design into the project.
        Click(Main.BarButtonItem_CreateKDE)
        ClickThumbnail(MainWindowHost.AllControls(Main.ThumbnailPreviewer).OfType(Of GalleNix.Thumbnail).Single(), NameDesign("Deli"))
        Dim Designer = Document(Of KeyboardDesigner.FormKeyboardDesigner)()
        MainWindowHost.AllControls(Designer).OfType(Of ToolStrip).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)).First(Function(i) i.Name = "toolMainSave").PerformClick()
        Assert.True(File.Exists(Path.Combine(m_Project.Location.Replace("\", "/"), "Data/Keyboards/Deli.kbd")))
        Assert.Equal({"Deli"}, m_Project.KeyboardDesigns.Select(Function(d) d.Name))

        ' The designer (on screen, the main window being unseen here) re-reads the designers' table data whenever it changes:
        ' each Save of the docked Product Editor, which writes it twice (the database's save, then the products'), goes through
        ' and leaves the file whole.
        Designer.Show(Main.DockPanel_Main, New Drawing.Rectangle(0, 0, 1200, 900))
        Dim Tables As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Gardevan Telbevio", "Shared Data", "dynamic_tables.xml")
        Click(Main.BarButtonItem_PLUEditor)
        Dim Save = MainWindowHost.AllControls(Document(Of Database_Editor.FormProductEditor)()).OfType(Of DevExpress.XtraEditors.SimpleButton).Single(Function(b) b.Text = "Save")
        Dim Failures As New List(Of String)
        For Each Attempt In Enumerable.Range(1, 20)
            MainWindowHost.Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Save, {EventArgs.Empty}), Sub(f) Failures.Add(MainWindowHost.AllControls(f).OfType(Of DevExpress.XtraEditors.LabelControl).FirstOrDefault()?.Text), m_Messages)
            Assert.Contains("Bakery", File.ReadAllText(Tables))
        Next
        Assert.Empty(Failures)

        ' Manage: the design manager lists it; Copy makes a second design file, the source's Keyboard Designs row left as it was.
        Dim Designs As MXTable = m_DB.GetKeyboardDesignTable()
        Dim SourceFile = Function() Designs.Select(String.Format("[{0}] = {1}", Designs.GetColumnLongName("KID"), m_Project.KeyboardDesigns(0).ID)).Single()(Designs.GetColumnLongName("CLOB"))
        Assert.Equal("Deli.kbd", SourceFile())
        Click(Main.BarButtonItem_ManageKDE)
        Dim Manager = Document(Of MXTool.FormDesignManagement)()
        ClickThumbnail(MainWindowHost.AllControls(Manager).OfType(Of GalleNix.Thumbnail).Single())
        ' Copy with the ID emptied: OK is refused with a message, the dialog staying open until cancelled.
        Dim Copy As Form = Nothing
        Dim Later As New Timer With {.Interval = 500}
        AddHandler Later.Tick, Sub()
                                   If Not Copy.Visible Then
                                       Later.Stop()
                                   ElseIf Copy.DialogResult <> DialogResult.Cancel Then
                                       Copy.DialogResult = DialogResult.Cancel
                                   Else
                                       Copy.Dispose() ' left open by a close that failed
                                   End If
                               End Sub
        MainWindowHost.Run(AddressOf Manager.BarButtonItem_Copy.PerformClick,
                           Sub(f)
                               If TypeOf f IsNot MXTool.DialogNewDesign Then Return
                               Copy = f
                               CType(f, MXTool.DialogNewDesign).TextEdit_ID.Text = ""
                               f.BeginInvoke(New MethodInvoker(AddressOf CType(f, MXTool.DialogNewDesign).SimpleButton_Ok.PerformClick))
                               Later.Start()
                           End Sub, m_Messages, GetType(MXTool.DialogNewDesign))
        Assert.Equal({"An ID must be specified"}, m_Messages)
        m_Messages.Clear()
        Click(Manager.BarButtonItem_Copy, NameDesign("Deli 2"))
        Assert.True(File.Exists(Path.Combine(m_Project.Location.Replace("\", "/"), "Data/Keyboards/Deli 2.kbd")))
        Assert.Equal("Deli.kbd", SourceFile())
        Assert.Equal(2, MainWindowHost.AllControls(Manager).OfType(Of GalleNix.Thumbnail).Count())
        ' The list rebuilt, nothing is selected: Edit is off.
        Assert.False(Manager.BarButtonItem_Edit.Enabled)

        ' Delete asks for confirmation (a panel in the manager, the main window being unseen here), then marks every selected design deleted; Undelete takes it back.
        Click(Manager.BarButtonItem_SelectAll)
        Click(Manager.BarButtonItem_Delete)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Manager.SimpleButton_Confirm, {EventArgs.Empty})
        Assert.All(m_Project.KeyboardDesigns, Sub(d) Assert.Equal(MXTool.DesignFileBase.DesignStateEnum.Deleted, d.State))
        Click(Manager.BarButtonItem_Undelete)
        Assert.All(m_Project.KeyboardDesigns, Sub(d) Assert.Equal(MXTool.DesignFileBase.DesignStateEnum.AddedOrEdited, d.State))
        Click(Manager.BarButtonItem_None)
        Assert.DoesNotContain(MainWindowHost.AllControls(Manager).OfType(Of GalleNix.Thumbnail), Function(t) t.BorderStyle = BorderStyle.FixedSingle)

        ' Edit renames the selected design.
        ClickThumbnail(MainWindowHost.AllControls(Manager).OfType(Of GalleNix.Thumbnail).First(Function(t) t.Caption = "Deli 2"))
        Click(Manager.BarButtonItem_Edit, NameDesign("Butcher"))
        Assert.Contains("Butcher", m_Project.KeyboardDesigns.Select(Function(d) d.Name))
        NoMessages()
    End Sub

    ''' <summary>
    ''' A key of the designer (on screen, the main window being unseen here) clicked and double-clicked, as the user opens its
    ''' ASSIGN OPERATION dialog: the operation chosen, each reference typed over the box's 0, OK.
    ''' </summary>
    Private Sub AssignOperation(ByVal Designer As KeyboardDesigner.FormKeyboardDesigner, ByVal Key As Object, ByVal Operation As Integer, ParamArray References() As String)
        Dim Canvas As Control = MainWindowHost.AllControls(Designer).Single(Function(c) c.GetType().Name = "KeyboardDesignCanvas")
        Dim Bounds = CType(Canvas.GetType().GetMethod("GetScaledKeyPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Canvas, {Key}), Drawing.Drawing2D.GraphicsPath).GetBounds()
        Dim At As New MouseEventArgs(MouseButtons.Left, 1, CInt(Bounds.X + Bounds.Width / 2), CInt(Bounds.Y + Bounds.Height / 2), 0)
        For Each Handler In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Canvas, {At})
        Next
        MainWindowHost.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Canvas, {EventArgs.Empty}),
                           Sub(f)
                               Dim Operations = MainWindowHost.AllControls(f).OfType(Of ComboBox).First()
                               Operations.SelectedItem = Operations.Items.Cast(Of Object).First(Function(o) o.ToString().StartsWith(Operation & ":"))
                               For Each Box In MainWindowHost.AllControls(f).OfType(Of NumericUpDown).Zip(References, Function(b, r) (b.Controls.OfType(Of TextBox).Single(), r))
                                   Box.Item1.SelectAll()
                                   MainWindowHost.PressKeys(Box.Item1, Box.Item2)
                               Next
                               Press(f, "OK")
                           End Sub, m_Messages)
    End Sub

    <Fact>
    Public Sub KeyboardKeysFindTheirProductsAndDepartments()
        Dim Main = m_Host.Main
        ' Product 7/101 of department 7, saved in the docked Product Editor (the save writes the designers' table data).
        m_DB.GetProductTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 7}, {"PLU", 101}, {"DESC", "Brie"}})
        Dim SaveProducts = MainWindowHost.AllControls(Document(Of Database_Editor.FormProductEditor)()).OfType(Of DevExpress.XtraEditors.SimpleButton).Single(Function(b) b.Text = "Save")
        MainWindowHost.Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(SaveProducts, {EventArgs.Empty}), Sub(f) Return, m_Messages)
        Click(Main.BarButtonItem_CreateKDE)
        ClickThumbnail(MainWindowHost.AllControls(Main.ThumbnailPreviewer).OfType(Of GalleNix.Thumbnail).Single(), NameDesign("Deli"))
        Dim Designer = Document(Of KeyboardDesigner.FormKeyboardDesigner)()
        Designer.Show(Main.DockPanel_Main, New Drawing.Rectangle(0, 0, 1200, 900))
        Dim Keyboard As Object = GetType(KeyboardDesigner.FormKeyboardDesigner).GetMethod("GetCurrentKeyboard", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Designer, Nothing)
        Dim SaveDesign As ToolStripItem = MainWindowHost.AllControls(Designer).OfType(Of ToolStrip).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)).First(Function(i) i.Name = "toolMainSave")

        ' Keys for the product (department, PLU number) and the department are valid, named after them: the design saves without warning.
        AssignOperation(Designer, Keyboard.LookUp("1"), 300, "7", "101")
        AssignOperation(Designer, Keyboard.LookUp("2"), 301, "7")
        Assert.Equal("Bakery (7)", Keyboard.LookUp("2").Operation.Reference1.ToString())
        ' DESCRIPTION left blank: the keys are named after the product and the department.
        Assert.Equal({"Brie", "Bakery"}, {Keyboard.LookUp("1").Text, Keyboard.LookUp("2").Text})
        MainWindowHost.Run(AddressOf SaveDesign.PerformClick, Sub(f) Return, m_Messages)
        NoMessages()

        ' A key for a product that doesn't exist is warned about.
        AssignOperation(Designer, Keyboard.LookUp("3"), 300, "7", "999")
        MainWindowHost.Run(AddressOf SaveDesign.PerformClick, Sub(f) Return, m_Messages)
        Assert.Contains("NO LONGER EXIST", Assert.Single(m_Messages))
    End Sub

    ''' <summary>A label design named Price created from the main window and docked (the installer's static table file in place first, as the start command puts it).</summary>
    Private Sub CreateLabelDesign(Optional ByVal Answer As Action(Of Form) = Nothing)
        Dim SharedData As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Gardevan Telbevio", "Shared Data")
        Directory.CreateDirectory(SharedData)
        If Not File.Exists(Path.Combine(SharedData, "static_tables.xml")) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Shared Data", "static_tables.xml"), Path.Combine(SharedData, "static_tables.xml"))
        Click(m_Host.Main.BarButtonItem_CreateLDE)
        ClickThumbnail(MainWindowHost.AllControls(m_Host.Main.ThumbnailPreviewer).OfType(Of GalleNix.Thumbnail).Single(), If(Answer, NameDesign("Price")))
    End Sub

    ''' <summary>
    ''' The label designer's Save. (Mono's PerformClick raises no ItemClicked, which the designer's toolbar handles: the click is the toolbar's.)
    ''' </summary>
    Private Sub SaveLabelDesign()
        Dim Bar = MainWindowHost.AllControls(Document(Of LabelDesigner.LabelDesignerForm)()).OfType(Of ToolStrip).Single(Function(s) s.Items.ContainsKey("saveToolStripButton"))
        MainWindowHost.Run(Sub() GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Bar, {New ToolStripItemClickedEventArgs(Bar.Items("saveToolStripButton"))}), Sub(f) Return, m_Messages)
    End Sub

    <Fact>
    Public Sub LabelDesignerAndManagerOpen()
        Dim Main = m_Host.Main
        CreateLabelDesign()
        Document(Of LabelDesigner.LabelDesignerForm)()
        Click(Main.BarButtonItem_ManageLDE)
        Assert.Equal("Label", Document(Of MXTool.FormDesignManagement)().Text.Split(" "c).Last())
        Assert.DoesNotContain(m_Messages, Function(m) m.Contains("static_tables.xml"))
    End Sub

    ''' <summary>
    ''' Kept apart from the manager test: a manager never shown (the main window being unseen here) is disposed
    ''' on close without its FormClosing, so it would go on listening to the closing project's label designs.
    ''' </summary>
    <Fact>
    Public Sub LabelDesignKeepsAFieldDraggedOntoIt()
        Dim Main = m_Host.Main
        CreateLabelDesign()
        Dim Dropped As LabelDesigner.LabelField = DropField(Document(Of LabelDesigner.LabelDesignerForm)(), "PRICE")

        ' Saved, then opened again from the existing designs: the field is on the label where it was dropped.
        SaveLabelDesign()
        Click(Main.BarButtonItem_OpenLDE)
        ClickThumbnail(MainWindowHost.AllControls(Main.ThumbnailPreviewer).OfType(Of GalleNix.Thumbnail).Single())
        Dim Field = MainWindowHost.AllControls(Document(Of LabelDesigner.LabelDesignerForm)()).OfType(Of LabelDesigner.UI.LabelArea).Single().LabelDesign.Fields.Cast(Of LabelDesigner.LabelField).Single()
        Assert.Equal(Dropped.FieldType, Field.FieldType)
        Assert.True(Math.Abs(Field.PositionX - Dropped.PositionX) < 0.1 AndAlso Math.Abs(Field.PositionY - Dropped.PositionY) < 0.1, $"{Field.PositionX}, {Field.PositionY}")
    End Sub

    ''' <summary>
    ''' The field named Name dragged from the field list and let go over the label, carried by Mono's drag and drop:
    ''' the designer on screen (floated, the main window being unseen here), the pointer over the label,
    ''' the list's ItemDrag, and the left button released there. The label's only field is returned.
    ''' </summary>
    Private Function DropField(ByVal Designer As LabelDesigner.LabelDesignerForm, ByVal Name As String) As LabelDesigner.LabelField
        Designer.Show(m_Host.Main.DockPanel_Main, New Drawing.Rectangle(0, 0, 1200, 900))
        Application.DoEvents()
        Dim Area = MainWindowHost.AllControls(Designer).OfType(Of LabelDesigner.UI.LabelArea).Single()
        Dim Tree = MainWindowHost.AllControls(Designer).OfType(Of LabelDesigner.UI.FieldList).Single().Controls.OfType(Of TreeView).Single()
        Cursor.Position = Area.PointToScreen(New Drawing.Point(LabelDesigner.UI.LabelArea.LabelMargin + 20, LabelDesigner.UI.LabelArea.LabelMargin + 20))
        Application.DoEvents()
        Dim Target As IntPtr = Area.Handle
        Dim Release As New Threading.Thread(Sub()
                                                Threading.Thread.Sleep(500)
                                                Dim Msg As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.Msg")
                                                GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("PostMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static, Nothing, {GetType(IntPtr), Msg, GetType(IntPtr), GetType(IntPtr)}, Nothing).Invoke(Nothing, {Target, [Enum].ToObject(Msg, &H202), IntPtr.Zero, IntPtr.Zero})
                                            End Sub)
        Release.Start()
        GetType(TreeView).GetMethod("OnItemDrag", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tree, {New ItemDragEventArgs(MouseButtons.Left, Tree.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = Name))})
        Return Area.LabelDesign.Fields.Cast(Of LabelDesigner.LabelField).Single()
    End Function

    ''' <summary>
    ''' The dropped field's X1 typed into its attribute grid as a user does: its VALUE cell clicked (the left button
    ''' pressed and let go there, through the grid's own message handling; the grid rebuilt its rows for the field
    ''' while shown), 12 typed and Return. The field takes it and the saved design keeps it (in tenths of a millimetre).
    ''' </summary>
    <Fact>
    Public Sub LabelFieldAttributeIsTypedIntoItsGrid()
        Dim Grid As LabelDesigner.UI.CustomDataGrid = Nothing
        Dim Field As LabelDesigner.LabelField = ClickAttributeOfDroppedField("PRICE", "X1", Grid)
        MainWindowHost.PressKeys(Grid, "12", Keys.Enter)
        Assert.Equal("12.00", Field.Attributes.GetAttributeByFileName("X1").Value)
        SaveLabelDesign()
        Assert.Contains("<X1 value=""120""", File.ReadAllText(Path.Combine(m_Project.Location.Replace("\", "/"), "Data/Labels/Price.awx")))
    End Sub

    ''' <summary>
    ''' Values typed into the grid and left with Tab (the key through the text box's own message handling, as Return
    ''' above): FONT HEIGHT 12 leaves the next row, X1, as it was, and X1 then typed 10 takes it (Y1, next, as it was).
    ''' </summary>
    <Fact>
    Public Sub LabelFieldAttributeLeftWithTabChangesOnlyItsRow()
        Dim Grid As LabelDesigner.UI.CustomDataGrid = Nothing
        Dim Field As LabelDesigner.LabelField = ClickAttributeOfDroppedField("PRICE", "FONT HEIGHT", Grid)
        Dim X1 As String = Field.Attributes.GetAttributeByFileName("X1").Value, Y1 As String = Field.Attributes.GetAttributeByFileName("Y1").Value
        MainWindowHost.PressKeys(Grid, "12", Keys.Tab)
        Assert.Equal({"4.2", X1}, {Field.Attributes.GetAttributeByFileName("FNH").Value, Field.Attributes.GetAttributeByFileName("X1").Value})
        MainWindowHost.PressKeys(Grid, "10", Keys.Tab)
        Assert.Equal({"10.00", Y1}, {Field.Attributes.GetAttributeByFileName("X1").Value, Field.Attributes.GetAttributeByFileName("Y1").Value})
    End Sub

    ''' <summary>
    ''' A label design made, the field Name dropped on it and the VALUE cell of its attribute Property (the first row
    ''' that starts so) clicked in its attribute Grid. The field is returned.
    ''' </summary>
    Private Function ClickAttributeOfDroppedField(ByVal Name As String, ByVal [Property] As String, ByRef Grid As LabelDesigner.UI.CustomDataGrid) As LabelDesigner.LabelField
        CreateLabelDesign()
        Dim Designer = Document(Of LabelDesigner.LabelDesignerForm)()
        Dim Field As LabelDesigner.LabelField = DropField(Designer, Name)
        Grid = MainWindowHost.AllControls(Designer).First(Function(c) c.Name = "fieldPropertyGrid").Controls.OfType(Of LabelDesigner.UI.CustomDataGrid).Single()
        Dim Shown As LabelDesigner.UI.CustomDataGrid = Grid
        Dim Cell As Drawing.Rectangle = Grid.GetCellBounds(Enumerable.Range(0, 5).First(Function(r) CStr(Shown(r, 0)).StartsWith([Property])), 1)
        LeftClick(Grid, New Drawing.Point(Cell.X + 5, Cell.Y + 3))
        Return Field
    End Function

    ''' <summary>The left button pressed and let go at At in Target, through Target's own message handling.</summary>
    Private Shared Sub LeftClick(ByVal Target As Control, ByVal At As Drawing.Point)
        For Each Button As Integer In {&H201, &H202}
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Message.Create(Target.Handle, Button, New IntPtr(If(Button = &H201, 1, 0)), New IntPtr(At.Y << 16 Or At.X))})
        Next
    End Sub

    ''' <summary>
    ''' A dropped DESCRIPTION's BOLD chosen from its list as a user does: its VALUE cell clicked, the list dropped and
    ''' TRUE clicked in it (Mono's list, clicked through its own message handling, sets the index before it commits the
    ''' choice). The field takes it at once and the saved design keeps it (the pane's save writes the last clicked
    ''' attribute back in its shown form, TRUE).
    ''' </summary>
    <Fact>
    Public Sub LabelFieldBoldIsChosenFromItsList()
        Dim Grid As LabelDesigner.UI.CustomDataGrid = Nothing
        Dim Field As LabelDesigner.LabelField = ClickAttributeOfDroppedField("DESCRIPTION", "BOLD", Grid)
        Dim Box = Grid.Controls.OfType(Of LabelDesigner.UI.NoTabComboBox)().Single(Function(b) b.Visible)
        Box.DroppedDown = True
        Dim List = CType(GetType(ComboBox).GetField("listbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box), Control)
        LeftClick(List, New Drawing.Point(5, Box.FindStringExact("TRUE") * Box.ItemHeight + Box.ItemHeight \ 2 + 1))
        Assert.Equal("true", Field.Attributes.GetAttributeByFileName("BOLD").Value)
        SaveLabelDesign()
        Assert.Matches("(?i)<BOLD value=""true""", File.ReadAllText(Path.Combine(m_Project.Location.Replace("\", "/"), "Data/Labels/Price.awx")))
    End Sub

    <Fact>
    Public Sub LabelDesignCopyShowsTheDesignsPrinter()
        ' A second printer beside the shipped one, and the design made on the one listed second.
        Dim Printers As String = Path.Combine(m_Project.Location.Replace("\", "/"), "Capabilities/Label Designer/Printers")
        File.Copy(Path.Combine(Printers, "XM Series_Printer.xml"), Path.Combine(Printers, "Other.xml"))
        Dim Printer As String = Nothing
        CreateLabelDesign(Sub(f)
                              Dim Dialog = TryCast(f, MXTool.DialogNewDesign)
                              If Dialog Is Nothing Then Return
                              Dialog.ComboBoxEdit_PrinterType.SelectedIndex = 1
                              Printer = Dialog.ComboBoxEdit_PrinterType.Text
                              NameDesign("Price")(f)
                          End Sub)
        SaveLabelDesign()
        Click(m_Host.Main.BarButtonItem_ManageLDE)
        Dim Manager = Document(Of MXTool.FormDesignManagement)()
        ClickThumbnail(MainWindowHost.AllControls(Manager).OfType(Of GalleNix.Thumbnail).Single())
        Dim Shown As String = Nothing
        Click(Manager.BarButtonItem_Copy, Sub(f) If TypeOf f Is MXTool.DialogNewDesign Then Shown = CType(f, MXTool.DialogNewDesign).ComboBoxEdit_PrinterType.Text)
        Assert.Equal(Printer, Shown)
    End Sub

    <Fact>
    Public Sub ProjectWithALabelDesignOpensAgainWithIt()
        ' A label design saved, the project closed (its database saved) and opened again as the start opens it:
        ' the design records are checked against the design folders once the database is loaded.
        CreateLabelDesign()
        SaveLabelDesign()
        MainWindowHost.Run(Sub() MXTool.ProjectFunctions.CloseCurrentProject(False), Sub(f) Press(f, "Yes"), m_Messages)
        m_Host.Open(m_Project)
        Assert.Equal({"Price"}, m_Project.LabelDesigns.Select(Function(d) d.Name))
    End Sub

    <Fact>
    Public Sub ExcelExportAndImportRoundTripATable()
        Dim Main = m_Host.Main
        Dim Workbook As String = Path.Combine(m_Folder, "Export.xml")
        Dim Name As String = m_DB.GetDepartmentTable().GetColumnLongName("DESC")
        Main.SaveFileDialog_Excel.FileName = Workbook
        Click(Main.BarButtonItem_ExcelExport, Sub(f) Press(f, "Save"))
        NoMessages()
        Assert.Contains("Departments:DEPT", File.ReadAllText(Workbook))

        ' In the workbook, the band sheet's default band is renamed and a band added below it.
        Dim Book As XDocument = XDocument.Load(Workbook)
        Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        Dim Bands As List(Of XElement) = Book.Descendants(ss + "Worksheet").Where(Function(w) w.Attribute(ss + "Name").Value = "BAND").
            Select(Function(w) w.Descendants(ss + "Row").ToList()).Single(Function(r) r.Count > 2)
        Dim Added As New XElement(Bands(2))
        Bands(2).Descendants(ss + "Data")(1).Value = "Main Band"
        Added.Descendants(ss + "Data")(0).Value = "1"
        Added.Descendants(ss + "Data")(1).Value = "Second Band"
        Bands(2).AddAfterSelf(Added)
        Book.Save(Workbook)

        m_DB.GetDepartmentTable().Rows(0)(Name) = "Changed"
        Main.OpenFileDialog_Excel.FileName = Workbook
        Click(Main.BarButtonItem_ExcelImport, Sub(f) Press(f, "OK", "Open"))
        Assert.Equal("Bakery", m_DB.GetDepartmentTable().Rows(0)(Name))
        Document(Of Database_Editor.FormProductEditor)()
        ' The bands as the program reads them: there after import, and after the project is saved and opened again.
        Dim BandNames As Func(Of Object()) = Function()
                                                  Dim Table As MXTable = m_Project.DatabaseDesigns(0).Database.GetBandTable()
                                                  Return Table.GetSortedRows().Select(Function(r) r(Table.GetColumnLongName("DESC"))).ToArray()
                                              End Function
        Assert.Equal({"Main Band", "Second Band"}, BandNames())
        MainWindowHost.Run(Sub() MXTool.ProjectFunctions.CloseCurrentProject(False), Sub(f) Press(f, "Yes"), m_Messages)
        m_Host.Open(m_Project)
        Assert.Equal({"Main Band", "Second Band"}, BandNames())

        ' The basic spreadsheet (the customer information pack) is written where the user names it.
        Dim Basic As String = Path.Combine(m_Folder, "Basic.xml")
        Click(Main.BarButtonItem_BasicExcel, Sub(f)
                                                 For Each Box In MainWindowHost.AllControls(f).OfType(Of ComboBox).Where(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                                     Box.Text = Basic
                                                 Next
                                                 Press(f, "Save")
                                             End Sub)
        Assert.Equal(File.ReadAllText(Path.Combine(MXTool.Globals.ApplicationLocation, "Resources/Spreadsheet/CustomerInformationPack.xml")), File.ReadAllText(Basic))
        Assert.Empty(Database_Editor.Excel.Import(m_DB, Basic))
    End Sub

End Class
