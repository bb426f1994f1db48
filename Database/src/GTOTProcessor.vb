''' <summary>
''' Default import and merge processing for GTOT entities, without parent records.
''' </summary>
Public Class GTOTProcessor
    Inherits DefaultDataProcessor(Of GTOT)

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "GTOT"
        End Get
    End Property

End Class
