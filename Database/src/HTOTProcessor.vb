''' <summary>
''' Default import and merge processing for HTOT entities, without parent records.
''' </summary>
Public Class HTOTProcessor
    Inherits DefaultDataProcessor(Of HTOT)

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "HTOT"
        End Get
    End Property

End Class
