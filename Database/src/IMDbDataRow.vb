' Copies a DataRow into a serializable list of IMDbColumn values, and rebuilds a new row of an
' MXTable from such a list by matching columns on short name.
Imports System.Runtime.Serialization

<Serializable>
Public Class IMDbDataRow
    Implements ISerializable

    Public Sub New()
        'Nothing to do here.
    End Sub

    ''' <summary>
    ''' Takes the table's full TableName and copies every column's value and IsWritable flag; a
    ''' Nothing row gives a table name with no columns.
    ''' </summary>
    Public Sub New(ByRef Table As MXTable, Row As DataRow)
        TableName = Table.TableName
        If Row IsNot Nothing Then
            For Each Col As MXColumn In Table.Columns
                Columns.Add(New IMDbColumn(Col.ColumnName, Row(Col.ColumnName), Col.ShortName) With {.IsWritable = Col.IsWritable})
            Next
        End If
    End Sub

    Public Sub New(info As SerializationInfo, context As StreamingContext)
        TableName = info.GetValue("TableName", GetType(String))
        Columns = info.GetValue("Columns", GetType(List(Of IMDbColumn)))
    End Sub

    ''' <summary>
    ''' The returned row is new and detached, and columns absent from Columns get their
    ''' DefaultValue.
    ''' </summary>
    Public Function GetDataRow(Table As MXTable) As DataRow
        Dim Rtn As DataRow = Table.NewRow()
        If Table IsNot Nothing Then
            For Each Col As MXColumn In Table.Columns
                Dim ReadOnly_ = Col.ReadOnly
                ' Read-only is lifted so the value can be stored, then the column's own flag is
                ' restored.
                Col.ReadOnly = False
                Dim ShortName As String = Col.ShortName
                ' The first entry with a matching short name wins.
                Dim NameValue = (From C In Columns Where C.ShortName = ShortName).FirstOrDefault
                If NameValue IsNot Nothing Then
                    Rtn(Col.ColumnName) = NameValue.Value
                Else
                    Rtn(Col.ColumnName) = Col.DefaultValue
                End If
                Col.ReadOnly = ReadOnly_
            Next
        End If
        Return Rtn
    End Function

    ''' <summary>
    ''' Does nothing if no column has that short name; only the first match is updated.
    ''' </summary>
    Public Sub SetColumnValue(ShortName As String, Value As Object)
        Dim Col As IMDbColumn = (From C In Columns Where C.ShortName = ShortName).FirstOrDefault
        If Col IsNot Nothing Then
            Col.Value = Value
        End If
    End Sub

    ''' <summary>
    ''' Returns the first column with that short name, or Nothing.
    ''' </summary>
    Public Function GetColumn(ShortName As String) As IMDbColumn
        Dim Col As IMDbColumn = (From C In Columns Where C.ShortName = ShortName).FirstOrDefault
        If Col IsNot Nothing Then
            Return Col
        End If
        Return Nothing
    End Function

    Public Overloads Sub GetObjectData(info As SerializationInfo, context As StreamingContext) Implements ISerializable.GetObjectData
        info.AddValue("TableName", TableName, GetType(String))
        info.AddValue("Columns", Columns, GetType(List(Of IMDbColumn)))
    End Sub

    Public Property TableName As String
    Public Property Columns As New List(Of IMDbColumn)

End Class
