''' <summary>
''' Pairs a lookup key with its description, read from a reader row through a LookupFieldDefinition
''' or given directly.
''' </summary>
Public Class LookupRecord

    Public Property ID As Object
    Public Property Description As String

    Public Sub New(RDR As System.Data.Common.DbDataReader, LookupDefinition As LookupFieldDefinition)

        ID = RDR(LookupDefinition.ColumnName)
        ' Brackets are stripped before naming the column, so "[Name]" reads field Name; a DBNull
        ' description becomes an empty string.
        Dim DescriptionValue As Object = RDR(LookupDefinition.DescriptionColumn.Replace("[", "").Replace("]", ""))
        Description = If(IsDBNull(DescriptionValue), String.Empty, CStr(DescriptionValue))

    End Sub

    Public Sub New(ID As Object, Description As String)

        Me.ID = ID
        Me.Description = Description

    End Sub

    Public Sub New()

    End Sub

End Class
