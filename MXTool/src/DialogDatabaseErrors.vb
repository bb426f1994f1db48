Imports System.ComponentModel

''' <summary>
''' Lists the errors of the current project's database. OK checks again; Cancel leaves them to
''' be mended in the editors.
''' </summary>
Public Class DialogDatabaseErrors
    Inherits Form

    ''' <summary>
    ''' Read-only with no blank new-row line, so the grid only displays errors, and its columns are
    ''' stretched to share the dialog's width.
    ''' </summary>
    Private ReadOnly m_Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Text = Localisation.Translate.GetScreenText("Database Errors")
        Size = New Size(700, 400)
        StartPosition = FormStartPosition.CenterParent
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 35}
        Dim Button_Cancel As New Button With {.Text = Localisation.Translate.GetScreenText("Cancel"), .DialogResult = DialogResult.Cancel}
        Dim Button_OK As New Button With {.Text = Localisation.Translate.GetScreenText("OK")}
        ' OK does not close the dialog on its own; it reloads the error list, and only when no
        ' errors remain does it set DialogResult to OK. Otherwise the grid shows the remaining
        ' errors and the dialog stays open.
        AddHandler Button_OK.Click, Sub() If LoadErrors() = 0 Then DialogResult = DialogResult.OK
        Buttons.Controls.AddRange(New Control() {Button_Cancel, Button_OK})
        Controls.Add(m_Grid)
        Controls.Add(Buttons)
        CancelButton = Button_Cancel
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' When the database has no errors at load, the dialog ends with OK straight away and the
        ' user never sees an empty list.
        If LoadErrors() = 0 Then DialogResult = DialogResult.OK
    End Sub

    Private Function LoadErrors() As Integer
        Dim Errors As BindingList(Of DatabaseError) = CurrentProject.Database.GetDatabaseErrors()
        ' Each error is projected to four columns for display, and ToList gives the grid a
        ' bindable list. The count returned is taken from the full error list, not from the grid.
        m_Grid.DataSource = Errors.Select(Function(d) New With {d.TableNameTranslated, d.ColumnInError, d.Description, d.Error}).ToList()
        Return Errors.Count
    End Function

End Class
