Option Strict On
Option Explicit On

Partial Public Class MXDatabase : Inherits DataSet

    ''' <summary>
    ''' Short names of the message tables start with this.
    ''' </summary>
    Private Const STR_MESS As String = MXTable.STR_MESSAGE_SHORTNAME

    ''' <summary>
    ''' Values compare as text; Nothing and DBNull count as "".
    ''' </summary>
    Private Shared Function AreEqual(Value1 As Object, Value2 As Object) As Boolean
        Return String.Equals(If(Value1 Is Nothing OrElse IsDBNull(Value1), "", Value1.ToString),
                             If(Value2 Is Nothing OrElse IsDBNull(Value2), "", Value2.ToString))
    End Function

    ''' <summary>
    ''' The rows of a table that are not deleted, neither from the table nor by their change flag.
    ''' </summary>
    Private Shared Function GetLiveRecords(Table As MXTable) As List(Of DataRow)
        Dim HasCF As Boolean = Table.Columns.Contains(GalrorenCol.STR_CF_LONGNAME)
        Return (From Row As DataRow In Table.Rows.Cast(Of DataRow)()
                Where ShouldRecordBeSavedToDatabase(Row) AndAlso
                      (Not HasCF OrElse Not AreEqual(Row(GalrorenCol.STR_CF_LONGNAME), ChangeFlags.Deleted.ToString("D")))
                Select Row).ToList
    End Function

    ''' <summary>
    ''' Rows removed from their table (Deleted or Detached) hold no values to save.
    ''' </summary>
    Private Shared Function ShouldRecordBeSavedToDatabase(Row As DataRow) As Boolean
        Return Row.RowState <> DataRowState.Deleted AndAlso Row.RowState <> DataRowState.Detached
    End Function

    Private Shared Function ShortnameStartWith(Table As MXTable, Prefix As String) As Boolean
        Return Table.ShortName IsNot Nothing AndAlso Table.ShortName.StartsWith(Prefix, StringComparison.Ordinal)
    End Function

    ''' <summary>
    ''' One section of the substitution code list: the table, with one code for each of its
    ''' substitution (dewey code) columns.
    ''' </summary>
    Private Shared Function CreateScheme(SectionIDName As XName, SectionValueName As XName, SectionDescName As XName, IDName As XName, Table As MXTable) As XElement
        Return New XElement(SectionIDName,
                            New XAttribute(SectionValueName, Table.ShortName),
                            New XAttribute(SectionDescName, Table.TableNameTranslated),
                            From Col As MXColumn In Table.Columns.Cast(Of MXColumn)()
                            Where Col.DeweyCode
                            Select New XElement(IDName,
                                                New XAttribute(SectionValueName, Col.ShortName),
                                                New XAttribute(SectionDescName, Col.ColumnNameTranslated)))
    End Function

End Class
