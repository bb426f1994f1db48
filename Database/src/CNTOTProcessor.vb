''' <summary>
''' Binds the default data processing to the CNTOT table, with no other overrides.
''' </summary>
Public Class CNTOTProcessor
    Inherits DefaultDataProcessor(Of CNTOT)

    Public Overrides ReadOnly Property TableName() As String
        Get
            Return "CNTOT"
        End Get
    End Property
End Class
