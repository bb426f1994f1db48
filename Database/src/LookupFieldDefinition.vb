''' <summary>
''' Names the key column, its table and the description column that together define one lookup.
''' </summary>
Public Class LookupFieldDefinition

    Public Property ColumnName As String
    Public Property TableName As String
    Public Property DescriptionColumn As String

    Public Sub New(ColumnName As String, TableName As String, DescriptionColumn As String)

        Me.ColumnName = ColumnName
        Me.TableName = TableName
        Me.DescriptionColumn = DescriptionColumn

    End Sub

    ''' <summary>
    ''' Leaves every name Nothing until set.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
