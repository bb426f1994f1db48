''' <summary>
''' Records one problem found in an import file row, including the table, the column, the invalid
''' value, its proposed correction and the source row. The constructor fills the descriptive fields
''' only, so Corrected, Correctable and CorrectionError start as False, True and Nothing for later
''' correction code to update.
''' </summary>
Public Class DatabaseError
    '
    ' used to hold einformation about error rows in the import files
    '

    Public Sub New(ID As List(Of String), Description As String, TableNameTranslated As String, ColumnInError As String, [Error] As String, _
                    SourceRow As DataRow, InvalidValue As Object, CorrectedValue As Object)

        ' The caller's list reference is kept, not copied.
        Me.ID = ID
        Me.Description = Description
        Me.ColumnInError = ColumnInError
        Me.TableNameTranslated = TableNameTranslated
        Me.Error = [Error]
        Me.SourceRow = SourceRow
        Me.InvalidValue = InvalidValue
        Me.CorrectedValue = CorrectedValue
    End Sub

    Public Property ID As List(Of String)
    Public Property Description As String
    Public Property TableNameTranslated As String
    Public Property ColumnInError As String
    Public Property [Error] As String
    Public Property SourceRow As DataRow
    Public Property InvalidValue As Object
    Public Property CorrectedValue As Object
    Public Property Corrected As Boolean
    Public Property Correctable As Boolean = True
    Public Property CorrectionError As String

End Class
