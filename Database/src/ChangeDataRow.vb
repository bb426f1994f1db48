' Serializable snapshot of one changed row. It names its table by short name and holds only the
' columns a peer must apply, plus index columns so the receiver can locate the record.
Imports System.Data.SqlClient
Imports System.Runtime.Serialization

<Serializable>
Public Class ChangeDataRow
    Inherits IMDbDataRow

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByRef Table As MXTable, Row As DataRow)
        MyBase.New(Table, Row)
    End Sub

    ''' <summary>
    ''' Reads back exactly the two entries that GetObjectData writes.
    ''' </summary>
    Public Sub New(info As SerializationInfo, context As StreamingContext)
        TableName = info.GetValue("TableName", GetType(String))
        Columns = info.GetValue("Columns", GetType(List(Of IMDbColumn)))
    End Sub

    Public Overloads Sub GetObjectData(info As SerializationInfo, context As StreamingContext)
        info.AddValue("TableName", TableName, GetType(String))
        info.AddValue("Columns", Columns, GetType(List(Of IMDbColumn)))
    End Sub

    ''' <summary>
    ''' With CompareVersions and an Original version present, a column is kept only when its null
    ''' state or string value differs, e.g. PRICE going from "1.00" to "1.50". The _CF column, and
    ''' every column of a row with no Original version, is always kept. Returns Nothing only if no
    ''' column qualified.
    ''' </summary>
    Public Shared Function GetChangedDataRow(Table As MXTable, Row As DataRow, CompareVersions As Boolean) As ChangeDataRow
        Dim ChangeRow As ChangeDataRow = Nothing
        For Each Col As MXColumn In Table.Columns
            If CompareVersions Then
                If Row.HasVersion(DataRowVersion.Original) And Col.ShortName <> "_CF" Then
                    If IsDBNull(Row(Col, DataRowVersion.Original)) <> IsDBNull(Row(Col)) OrElse (Not IsDBNull(Row(Col)) AndAlso CStr(Row(Col, DataRowVersion.Original)) <> CStr(Row(Col))) Then
                        If ChangeRow Is Nothing Then
                            ChangeRow = New ChangeDataRow
                        End If
                        ChangeRow.Columns.Add(New ChangeDataColumn(Col.ColumnName, Row(Col), Col.ShortName))
                    End If
                Else
                    If ChangeRow Is Nothing Then
                        ChangeRow = New ChangeDataRow
                    End If
                    ChangeRow.Columns.Add(New ChangeDataColumn(Col.ColumnName, Row(Col), Col.ShortName))
                End If
            Else
                If ChangeRow Is Nothing Then
                    ChangeRow = New ChangeDataRow
                End If
                ChangeRow.Columns.Add(New ChangeDataColumn(Col.ColumnName, Row(Col), Col.ShortName))
            End If
        Next
        If ChangeRow IsNot Nothing Then
            ' Index columns are added when missing so the receiving table can match the existing
            ' record.
            For Each ShortName In Table.IndexShortNames
                If ChangeRow.GetColumn(ShortName) Is Nothing Then
                    Dim LongName = Table.GetColumnLongName(ShortName)
                    ChangeRow.Columns.Add(New ChangeDataColumn(LongName, Row(LongName), ShortName))
                End If
            Next
        End If
        If ChangeRow IsNot Nothing Then
            ' Uses the short name rather than the full table name because ImportChanges looks
            ' tables up by short name.
            ChangeRow.TableName = Table.ShortName
        End If
        Return ChangeRow
    End Function

End Class
