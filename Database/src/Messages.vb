''' <summary>
''' Roles of the columns of the message tables.
''' </summary>
Public Class Messages
    Public Enum FieldTypes As Integer
        None = 0
        ''' <summary>The message category id (STTID).</summary>
        ICATID = 1
    End Enum
End Class
