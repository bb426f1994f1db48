''' <summary>
''' Sets up the default processor for the TRCTOT table. RP, RW, TTM and TWL are extra key columns.
''' Those four plus TWU and TC are copied columns. AddOrUpdateParent returns Nothing, so no parent
''' record is ever created.
''' </summary>
Public Class TRCTOTProcessor
    Inherits DefaultDataProcessor(Of TRCTOT)

    Protected Overrides Function additionalKeyColumns() As System.Collections.Generic.List(Of String)
        Return (New String() {"RP", "RW", "TTM", "TWL"}).ToList
    End Function

    Protected Overrides Function isCopiedColumn(ByVal name As String) As Boolean
        Select Case name
            Case "RP", "RW", "TTM", "TWL", "TWU", "TC"
                Return True
        End Select

        Return False
    End Function

    Public Overrides Function AddOrUpdateParent(ID As List(Of String), DESC As String) As Object
        Return Nothing
    End Function

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "TRCTOT"
        End Get
    End Property

End Class
