' Imports PRTOT totals through the default processor with no parent record, since
' AddOrUpdateParent returns Nothing.
Imports log4net

Public Class PRTOTProcessor
    Inherits DefaultDataProcessor(Of PRTOT)

    Public Overrides Function AddOrUpdateParent(ID As List(Of String), DESC As String) As Object
        Return Nothing
    End Function

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "PRTOT"
        End Get
    End Property

End Class
