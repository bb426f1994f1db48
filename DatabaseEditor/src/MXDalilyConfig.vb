''' <summary>The configuration records sent to scales with their data (security tables SS and LPC).</summary>
Public Class MXDalilyConfig

    ''' <summary>A row of a configuration table.</summary>
    Public Class MXRow
        Inherits DataRow

        Protected Friend Sub New(ByVal Builder As DataRowBuilder)
            MyBase.New(Builder)
        End Sub

        ''' <summary>True when the row waits to be sent to these scales (added or changed).</summary>
        Public Function IsInConfig(ByVal NetworkScales As List(Of NetworkScale)) As Boolean
            Return RowState <> DataRowState.Unchanged
        End Function
    End Class

End Class
