''' <summary>
''' Holds one name and data type pair from CUSTOM_REPORT_COLUMNS.
''' </summary>
Public Class ReportCustomColumnRecord

    Public Const SQL As String = "SELECT COLUMN_NAME, DATA_TYPE FROM CUSTOM_REPORT_COLUMNS ORDER BY COLUMN_NAME"
    ''' <summary>
    ''' Same columns as SQL, limited to rows where INTERNAL is not 1.
    ''' </summary>
    Public Const SQL_USER_DEFINED As String = "SELECT COLUMN_NAME, DATA_TYPE FROM CUSTOM_REPORT_COLUMNS WHERE INTERNAL <> 1 ORDER BY COLUMN_NAME"

    Public Property ColumnName() As String

    Public Property ColumnType() As String

    Public Sub New(ByVal ColumnName As String, ByVal ColumnType As String)
        Me.ColumnName = ColumnName
        Me.ColumnType = ColumnType
    End Sub

End Class
