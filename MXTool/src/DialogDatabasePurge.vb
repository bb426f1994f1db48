''' <summary>
''' Lists the tables holding rows marked for deletion; OK removes those rows from the checked
''' tables and saves.
''' </summary>
Public Class DialogDatabasePurge
    Inherits Form

    ''' <summary>
    ''' CheckOnClick makes a single click toggle a table's check box.
    ''' </summary>
    Private ReadOnly m_Tables As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}

    Public Sub New()
        Text = Localisation.Translate.GetScreenText("Purge Deletions")
        Size = New Size(400, 400)
        StartPosition = FormStartPosition.CenterParent
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 35}
        Dim Button_Cancel As New Button With {.Text = Localisation.Translate.GetScreenText("Cancel"), .DialogResult = DialogResult.Cancel}
        ' Because OK carries DialogResult.OK, the form closes once Purge has run, whatever Purge
        ' does.
        Dim Button_OK As New Button With {.Text = Localisation.Translate.GetScreenText("Purge"), .DialogResult = DialogResult.OK}
        AddHandler Button_OK.Click, AddressOf Purge
        Buttons.Controls.AddRange(New Control() {Button_Cancel, Button_OK})
        Controls.Add(m_Tables)
        Controls.Add(Buttons)
        CancelButton = Button_Cancel

        For Each Table As MXTable In CurrentProject.Database.Tables
            ' Only tables with pending deletions are listed, and each starts checked. If no table
            ' has deletions, the list is empty.
            If Table.DeletionsCount() > 0 Then m_Tables.Items.Add(Table.TableName, True)
        Next
    End Sub

    Private Sub Purge(sender As Object, e As EventArgs)
        ' Items were added as table names, so each checked item is used directly as the key into
        ' Tables.
        For Each TableName As String In m_Tables.CheckedItems
            CType(CurrentProject.Database.Tables(TableName), MXTable).PurgeDeletions()
        Next
        ' The database is saved once, after every checked table has been purged.
        CurrentProject.Database.Save(False)
    End Sub

End Class
