' A dialog for adding, editing and deleting the printer items in one Printer's PrinterItems list,
' built from the location path passed in. A DevExpress grid and a set of detail text boxes are
' bound to the same list, so the grid's current row decides which item the fields show. New, Edit
' or a double click calls Edit, which opens an edit on CurrentItem and locks the grid; Update or
' Cancel then closes that edit and unlocks it. CurrentItem and EditMode carry state between these
' handlers, and Update writes the item to an XML file named after its Filename.
Imports Localisation

Public Class DialogPrinterEditor

#Region "Member Variables"
    Private m_Location As String
    Private m_Printer As Printer
    Private m_ProjectName As String
#End Region

#Region "Private Members"
    Private ExceptionDialog As DialogException
    ''' <summary>
    ''' The item every handler works on; it is set by a grid click, a double click or New, and
    ''' Cancel, Update and Delete act on whatever it holds.
    ''' </summary>
    Private CurrentItem As PrinterItem
    ''' <summary>
    ''' True when an existing item is being edited and False for an item just created by New; Cancel
    ''' and Update branch on it.
    ''' </summary>
    Private EditMode As Boolean
#End Region

    Public Sub New(ByVal Location As String, ByVal ProjectsLocation As String, ByVal ProjectName As String)
        InitializeComponent()

        ExceptionDialog = New DialogException

        'Setup variables
        m_Location = Location
        m_ProjectName = ProjectName

        'Create new printer
        m_Printer = New Printer(m_Location)

        'Setup data bindings
        SetupDataBindings()

        'Set texts
        GetScreenTexts()
    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click
        Dim ghi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo

        ' The mouse position is in screen coordinates, so it is converted to grid client
        ' coordinates before the hit test; a negative row handle means no data row was hit.
        ghi = GridView_Printer.CalcHitInfo(TryCast(sender, System.Windows.Forms.Control).PointToClient(MousePosition))

        If ghi.RowHandle >= 0 Then
            ' CurrentItem comes from the binding context's current position, not from the hit row,
            ' so this relies on the grid having moved that position on the click.
            CurrentItem = GridControl1.BindingContext.Item(m_Printer.PrinterItems).Current
            SimpleButton_Delete.Enabled = True
            SimpleButton_Edit.Enabled = True
        Else
            SimpleButton_Delete.Enabled = False
            SimpleButton_Edit.Enabled = False
        End If
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Dim ghi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo

        ghi = GridView_Printer.CalcHitInfo(TryCast(sender, System.Windows.Forms.Control).PointToClient(MousePosition))

        If ghi.RowHandle >= 0 Then
            CurrentItem = GridControl1.BindingContext.Item(m_Printer.PrinterItems).Current
            ' Passing True sets EditMode, marking an existing item being edited rather than a new
            ' one.
            Call Edit(True)
        End If
    End Sub

    Private Sub SimpleButton_New_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton_New.Click
        Try
            ' AddNew adds the blank item to the list; moving the binding position to its index
            ' makes the bound detail fields show it.
            CurrentItem = m_Printer.PrinterItems.AddNew()
            GridControl1.RefreshDataSource()
            GridControl1.BindingContext(m_Printer.PrinterItems).Position = m_Printer.PrinterItems.IndexOf(CurrentItem)
            ' False marks the item as new, so Cancel removes it and Update commits it with EndNew.
            Call Edit(False)
        Catch ex As Exception
            ExceptionDialog.ShowDialog(ex, False, False)
        End Try
    End Sub

    Private Sub SimpleButton_Edit_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton_Edit.Click
        Call Edit(True)
    End Sub

    Private Sub SimpleButton_Delete_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton_Delete.Click
        Dim dr As System.Windows.Forms.DialogResult

        dr = MessageBox.Show(Translate.GetScreenText("Are you sure you want to delete the selected printer item?"), Translate.GetScreenText("Delete?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If dr = System.Windows.Forms.DialogResult.Yes Then
            Try
                'Remove item from printer
                m_Printer.PrinterItems.RemoveAt(m_Printer.PrinterItems.IndexOf(CurrentItem))
                SimpleButton_Delete.Enabled = False
                SimpleButton_Edit.Enabled = False
                'Refresh Grid
                GridControl1.RefreshDataSource()
            Catch ex As Exception
                ExceptionDialog.ShowDialog(ex, False, False)
            End Try
        End If
    End Sub

    Private Sub SimpleButton_Cancel_Click(sender As Object, e As EventArgs) Handles SimpleButton_Cancel.Click
        Dim intCount As Integer
        Dim drResult As System.Windows.Forms.DialogResult
        Dim item As PrinterItem

        'End edit
        drResult = Windows.Forms.DialogResult.Yes

        ' The user is asked to confirm only when the item reports changes; answering No returns
        ' with the edit still open.
        If CurrentItem.IsEdited() Then
            drResult = MessageBox.Show(Translate.GetScreenText("Are you sure you want to cancel your changes?"), Translate.GetScreenText("Cancel?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If drResult = System.Windows.Forms.DialogResult.Yes Then
                CurrentItem.CancelEdit()

                'Need to reset current item as data changes have been made which haven't been cancelled
                For Each item In m_Printer.PrinterItems
                    If item.Pseudonym = CurrentItem.Pseudonym Then
                        m_Printer.PrinterItems.ResetItem(intCount)
                        Exit For
                    Else
                        intCount += 1
                    End If
                Next
            Else
                Exit Sub
            End If
        End If

        ' An existing item only has its edit cancelled, while a new item is taken out of the list
        ' again.
        If EditMode Then
            CurrentItem.CancelEdit()
        Else
            m_Printer.PrinterItems.RemoveAt(m_Printer.PrinterItems.IndexOf(CurrentItem))
            SimpleButton_Delete.Enabled = False
            SimpleButton_Edit.Enabled = False
            GridControl1.RefreshDataSource()
        End If

        'Set button states 
        Call SetControlActiveState(False)
    End Sub

    Private Sub SimpleButton_Update_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton_Update.Click
        Dim printercount As Integer

        'Check name is unique
        printercount = (From item As PrinterItem In m_Printer.PrinterItems Where item.Filename = CurrentItem.Filename Select item).Count
        If printercount > 1 Then
            MessageBox.Show(Translate.GetScreenText("A printer item already exists with the name provided."), Translate.GetScreenText("Duplicate Name"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            TextEdit_Name.Focus()
            TextEdit_Name.SelectAll()
            Exit Sub
        End If

        'End edit
        If EditMode Then
            CurrentItem.EndEdit()
        Else
            ' EndNew is given the last index because AddNew put the new item at the end of the
            ' list.
            m_Printer.PrinterItems.EndNew(m_Printer.PrinterItems.Count - 1)
        End If

        'Save printer item to file
        CurrentItem.Save(String.Format("{0}\{1}.xml", m_Location, CurrentItem.Filename))

        'Set buttons states
        SetControlActiveState(False)

        'Set data
        GridControl1.RefreshDataSource()
    End Sub

    Private Sub SimpleButton_Done_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton_Done.Click
        ' Setting DialogResult closes the dialog when it is shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The grid and every detail field share the same list as data source, so they share one
    ''' binding position and the fields follow the grid's current row; the last argument turns on
    ''' formatting of the bound values.
    ''' </summary>
    Private Sub SetupDataBindings()
        'Grid
        GridControl1.DataSource = m_Printer.PrinterItems

        'Detail fields
        TextEdit_CarriageWidth.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "CW", True))
        TextEdit_DeadspacePNPA.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "Deadspace1", True))
        TextEdit_DeadSpacePSNPA.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "Deadspace2", True))
        TextEdit_HD90.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "HD90", True))
        TextEdit_MLFH.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "MLFH", True))
        TextEdit_Name.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "Filename", True))
        TextEdit_PDCDL.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "PDCDL", True))
        TextEdit_PDCDR.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "PDCDR", True))
        TextEdit_PrinterWidth.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "PW", True))
        TextEdit_Pseudonym.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "Pseudonym", True))
        TextEdit_Scale.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "Scale", True))
        TextEdit_Type.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "Type", True))
        TextEdit_XX.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "XX", True))
        TextEdit_ZZ.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", m_Printer.PrinterItems, "ZZ", True))

        'Refresh grid to initialise
        GridControl1.RefreshDataSource()
        GridView_Printer.SelectRow(-1)
    End Sub

    ''' <summary>
    ''' BeginEdit comes before the controls unlock, so Cancel can roll back every change typed into
    ''' the fields.
    ''' </summary>
    Private Sub Edit(ByVal Add As Boolean)
        CurrentItem.BeginEdit()
        EditMode = Add

        'Set active state required for editing
        SetControlActiveState(True)
    End Sub

    ''' <summary>
    ''' The grid and Done button are the opposite of the fields, so the user can't change rows or
    ''' close the dialog while an item is half edited.
    ''' </summary>
    Private Sub SetControlActiveState(ByVal Editing As Boolean)
        'Set Active states
        GroupControl_Fields.Enabled = Editing
        GroupControl_Grid.Enabled = Not Editing
        SimpleButton_Done.Enabled = Not Editing

        'Focus field
        If Editing Then
            TextEdit_Name.Focus()
            TextEdit_Name.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Each text is replaced by its translation in place, using the text set in the designer as the
    ''' lookup key.
    ''' </summary>
    Private Sub GetScreenTexts()
        Dim col As DevExpress.XtraGrid.Columns.GridColumn

        'Set dialog
        Me.Text = Translate.GetScreenText(Me.Text)

        'Groups
        Me.GroupControl_Fields.Text = Translate.GetScreenText(GroupControl_Fields.Text)
        Me.GroupControl_Grid.Text = Translate.GetScreenText(GroupControl_Grid.Text)

        For Each col In Me.GridView_Printer.Columns
            col.Caption = Translate.GetScreenText(col.Caption)
        Next

        'Get layout texts
        Globals.GetScreenTextsRecurse(Me.LayoutControl_Grid)
        Globals.GetScreenTextsRecurse(Me.LayoutControl_Details)

        'Done
        Me.SimpleButton_Done.Text = Translate.GetScreenText(Me.SimpleButton_Done.Text)
    End Sub
End Class
