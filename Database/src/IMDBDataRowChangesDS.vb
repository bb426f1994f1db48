''' <summary>
''' Records one column change: the table and column names with the value before and after, all set
''' through the constructor.
''' </summary>
Public Class IMDBDataRowChangesDS

    Public Property TableName As String

    Public Property ColumnName As String

    Public Property OldValue As Object

    Public Property NewValue As Object

    Public Sub New(TableName As String, ColumnName As String, OldValue As Object, NewValue As Object)

        Me.TableName = TableName
        Me.ColumnName = ColumnName
        Me.OldValue = OldValue
        Me.NewValue = NewValue

    End Sub

End Class
