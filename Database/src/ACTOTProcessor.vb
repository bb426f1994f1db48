''' <summary>
''' Binds the default data processing to the ACTOT table, treating only the column named exactly
''' ABAL as copied.
''' </summary>
Public Class ACTOTProcessor
    Inherits DefaultDataProcessor(Of ACTOT)

    Public Overrides ReadOnly Property TableName() As String
        Get
            Return "ACTOT"
        End Get
    End Property

    Protected Overrides Function isCopiedColumn(ByVal name As String) As Boolean
        Return (name = "ABAL")
    End Function
End Class
