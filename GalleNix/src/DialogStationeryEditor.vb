' Loads a stationery list from the given file and binds its items both to a grid and to a set of
' detail editors, so the editors always show the grid's current row. Adding and editing run in a
' fixed order: New or Edit takes the current item, calls BeginEdit and switches the form into
' editing state, then Update validates and commits with EndEdit or EndNew and saves, while Cancel
' rolls back with CancelEdit or CancelNew. CurrentItem and EditMode carry the item and the kind of
' edit between these handlers. Deleting saves the file at once.
Imports Localisation

Public Class DialogStationeryEditor
    Private ReadOnly m_Stationery As Stationery
    Private ReadOnly m_ProjectsLocation As String
    Private ReadOnly m_CurrentProjectName As String
    ''' <summary>
    ''' Row index to preselect in the grid; it stays 0, the first row, when no item name is passed
    ''' in.
    ''' </summary>
    Private ReadOnly m_SelectedItem As Integer
    Private ReadOnly ExceptionDialog As DialogException

    ''' <summary>
    ''' Item being added or edited; set by New and Edit, then read by Update and Cancel to commit or
    ''' roll back.
    ''' </summary>
    Private CurrentItem As StationeryItem
    ''' <summary>
    ''' True while an existing item is being edited and False for a new one; it picks
    ''' EndEdit/CancelEdit versus EndNew/CancelNew and decides whether the Name editor is locked.
    ''' </summary>
    Private EditMode As Boolean

    ''' <summary>
    ''' Only builds the designer controls; the data fields stay unset here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal Filename As String, ByVal ProjectsLocation As String, ByVal CurrentProjectName As String, ByVal SelectedItem As String)
        InitializeComponent()

        ExceptionDialog = New DialogException
        m_Stationery = New Stationery(Filename)
        m_CurrentProjectName = CurrentProjectName
        m_ProjectsLocation = ProjectsLocation
        If SelectedItem <> "" Then
            ' Finds the first item whose Name matches and takes its position in the list; with no
            ' match FirstOrDefault yields Nothing, so no matching row is found.
            m_SelectedItem = m_Stationery.StationeryItems.IndexOf((From itms In m_Stationery.StationeryItems Where itms.Name = SelectedItem Select itms).FirstOrDefault)
        End If

        ' Runs after m_SelectedItem is known, because SetupDataBindings selects that row in the
        ' grid.
        SetupDataBindings()
        GetScreenTexts()
    End Sub

    Private Sub GridControl_Stationery_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridControl_Stationery.Click
        ' Converts the screen mouse position into grid coordinates; a non-negative row handle
        ' means a data row was hit, otherwise Edit and Delete are disabled.
        Dim Info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = GridView_Stationery.CalcHitInfo(TryCast(sender, Control).PointToClient(Control.MousePosition))
        If Info.RowHandle >= 0 Then
            SimpleButton_Delete.Enabled = True
            SimpleButton_Edit.Enabled = True
        Else
            SimpleButton_Delete.Enabled = False
            SimpleButton_Edit.Enabled = False
        End If
    End Sub

    Private Sub GridControl_Stationery_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GridControl_Stationery.DoubleClick
        Dim Info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = GridView_Stationery.CalcHitInfo(TryCast(sender, Control).PointToClient(Control.MousePosition))
        ' A double-click on a data row edits that existing item, the same as the Edit button.
        If Info.RowHandle >= 0 Then
            Edit(True)
        End If
    End Sub

    Private Sub SimpleButton_New_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton_New.Click
        ' Create a new item and allow the user to edit it
        Try
            CurrentItem = m_Stationery.StationeryItems.AddNew()
            GridControl_Stationery.RefreshDataSource()
            ' Moves the shared binding position onto the new item so the detail editors show it
            ' and Edit picks it up as Current.
            GridControl_Stationery.BindingContext(m_Stationery.StationeryItems).Position = m_Stationery.StationeryItems.IndexOf(CurrentItem)
            Edit(False)
        Catch ex As Exception
            ExceptionDialog.ShowDialog(ex, False, False)
        End Try
    End Sub

    Private Sub SimpleButton_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton_Edit.Click
        Edit(True)
    End Sub

    Private Sub SimpleButton_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton_Delete.Click
        Dim Result As DialogResult
        Result = ABMessageBox.Show("Are you sure you want to delete the selected stationery item?", "Delete?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = DialogResult.Yes Then
            Try
                ' Removes the selected rows from the bound list and then writes the file straight
                ' away, outside the edit and update flow.
                GridView_Stationery.DeleteSelectedRows()
                m_Stationery.Save()
            Catch ex As Exception
                ExceptionDialog.ShowDialog(ex, False, False)
            End Try
        End If
    End Sub

    Private Sub SimpleButton_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton_Cancel.Click
        ' Cancel editing
        Dim Result As DialogResult = Windows.Forms.DialogResult.Yes
        ' Result starts as Yes, so an unchanged item is cancelled without asking the user.
        If CurrentItem.IsEdited() Then
            Result = ABMessageBox.Show("Are you sure you want to cancel your changes?", "Cancel?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result <> Windows.Forms.DialogResult.Yes Then Exit Sub
        End If

        If EditMode Then
            CurrentItem.CancelEdit()

            ' For Each gives no index, so i counts positions until the item with the same name is
            ' found; ResetItem at that index makes the grid and editors redraw the restored
            ' values.
            Dim i As Integer
            For Each itm As StationeryItem In m_Stationery.StationeryItems
                If itm.Name = CurrentItem.Name Then
                    m_Stationery.StationeryItems.ResetItem(i)
                    Exit For
                End If
                i += 1
            Next
        Else
            ' Discards the pending item created by AddNew and removes its row from the grid.
            m_Stationery.StationeryItems.CancelNew(m_Stationery.StationeryItems.IndexOf(CurrentItem))
            GridControl_Stationery.RefreshDataSource()
        End If
        SetControlActiveState(False)
    End Sub

    Private Sub SimpleButton_Update_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton_Update.Click
        ' The checks run in order and stop at the first failure, leaving focus and selection on
        ' the offending field.
        If CDbl(TextEdit_RollWidth.Text) = 0 Then
            ABMessageBox.Show("Roll Width must be greater than 0", "Invalid Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextEdit_RollWidth.Focus()
            TextEdit_RollWidth.SelectAll()
            Exit Sub
        End If

        If CDbl(TextEdit_LabelHeight.Text) = 0 Then
            ABMessageBox.Show("Label Height must be greater than 0", "Invalid Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextEdit_LabelHeight.Focus()
            TextEdit_LabelHeight.SelectAll()
            Exit Sub
        End If

        If TextEdit_Name.Text.Trim.Length = 0 Then
            ABMessageBox.Show("A valid name must be supplied", "Invalid Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextEdit_Name.Focus()
            TextEdit_Name.SelectAll()
            Exit Sub
        End If

        ' CurrentItem sits in the list and matches its own name once, so a count above one means
        ' another item shares the name, e.g. a new item named like an existing one counts 2.
        Dim NumItems As Integer = (From item In m_Stationery.StationeryItems Where item.Name = CurrentItem.Name Select item).Count
        If NumItems > 1 Then
            ABMessageBox.Show("A stationery item already exists with the name provided.", "Duplicate Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextEdit_Name.Focus()
            TextEdit_Name.SelectAll()
            Exit Sub
        End If

        ' Forces the form's controls to validate before anything is committed.
        If Not Me.Validate() Then Exit Sub

        If EditMode Then
            CurrentItem.EndEdit()
        Else
            ' AddNew appended the new item at the end, so the last index is the pending one.
            m_Stationery.StationeryItems.EndNew(m_Stationery.StationeryItems.Count - 1)
        End If
        m_Stationery.Save()
        SetControlActiveState(False)
        GridControl_Stationery.RefreshDataSource()
    End Sub

    Private Sub ButtonEdit_Image_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit_Image.ButtonClick
        If OpenFileDialog_Import.ShowDialog = DialogResult.OK Then
            ButtonEdit_Image.Text = OpenFileDialog_Import.FileName
        End If
    End Sub

    Private Sub SimpleButton_Done_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton_Done.Click
        ' Setting DialogResult closes the modal dialog with OK.
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub SetupDataBindings()
        GridControl_Stationery.DataSource = m_Stationery.StationeryItems

        ' Every editor binds to the same list as the grid, so all of them follow one binding
        ' position; formatting is enabled so values convert between the editor and the property
        ' type.
        TextEdit_RollWidth.DataBindings.Add(New Binding("EditValue", m_Stationery.StationeryItems, "RollWidth", True))
        TextEdit_Name.DataBindings.Add(New Binding("EditValue", m_Stationery.StationeryItems, "Name", True))
        TextEdit_MarginRight.DataBindings.Add(New Binding("EditValue", m_Stationery.StationeryItems, "MarginRight", True))
        TextEdit_MarginLeft.DataBindings.Add(New Binding("EditValue", m_Stationery.StationeryItems, "MarginLeft", True))
        TextEdit_LabelHeight.DataBindings.Add(New Binding("EditValue", m_Stationery.StationeryItems, "LabelHeight", True))
        ButtonEdit_Image.DataBindings.Add(New Binding("EditValue", m_Stationery.StationeryItems, "Image", True))
        TextEdit_Gap.DataBindings.Add(New Binding("EditValue", m_Stationery.StationeryItems, "Gap", True))
        CheckEdit_Continous.DataBindings.Add(New Binding("EditValue", m_Stationery.StationeryItems, "Continous", True))

        GridControl_Stationery.RefreshDataSource()
        GridView_Stationery.SelectRow(m_SelectedItem)
    End Sub

    Private Sub Edit(ByVal Add As Boolean)
        ' Current comes from the binding manager shared with the grid, i.e. the focused row.
        CurrentItem = DirectCast(GridControl_Stationery.BindingContext(m_Stationery.StationeryItems).Current, StationeryItem)
        CurrentItem.BeginEdit()
        ' The Edit button and double-click pass True, New passes False.
        EditMode = Add
        SetControlActiveState(True)
    End Sub

    Private Sub SetControlActiveState(ByVal Editing As Boolean)
        ' Details and grid are enabled opposite each other, so the user can't change rows while an
        ' item is being edited.
        GroupControl_Details.Enabled = Editing
        GroupControl_Grid.Enabled = Not Editing
        SimpleButton_Done.Enabled = Not Editing

        ' Uses EditMode from the last edit even when leaving editing state; the Name editor is
        ' locked for existing items and open for new ones.
        If EditMode Then
            TextEdit_Name.Enabled = False
            TextEdit_RollWidth.Focus()
            TextEdit_RollWidth.SelectAll()
        Else
            TextEdit_Name.Enabled = True
            TextEdit_Name.Focus()
            TextEdit_Name.SelectAll()
        End If
    End Sub

    Private Sub GetScreenTexts()
        ' me
        Me.Text = Translate.GetScreenText(Me.Text)

        ' Dialogs
        OpenFileDialog_Import.Filter = Translate.GetScreenText(OpenFileDialog_Import.Filter)
        OpenFileDialog_Import.Title = Translate.GetScreenText(OpenFileDialog_Import.Title)

        ' GroupControls
        GroupControl_Details.Text = Translate.GetScreenText(GroupControl_Details.Text)
        GroupControl_Grid.Text = Translate.GetScreenText(GroupControl_Grid.Text)

        ' GridView columns
        Dim Column As DevExpress.XtraGrid.Columns.GridColumn
        ' Each caption is passed through the translator using its current text as the key.
        For Each Column In GridView_Stationery.Columns
            Column.Caption = Translate.GetScreenText(Column.Caption)
        Next

        ' LayoutControls
        Globals.GetScreenTextsRecurse(LayoutControl_Grid)
        Globals.GetScreenTextsRecurse(LayoutControl_Details)

        ' Checkboxes
        CheckEdit_Continous.Text = Translate.GetScreenText(CheckEdit_Continous.Text)

        ' SimpleButtons
        SimpleButton_Done.Text = Translate.GetScreenText(SimpleButton_Done.Text)
    End Sub

End Class
