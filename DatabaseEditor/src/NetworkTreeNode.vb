''' <summary>A tree node standing for one networked scale.</summary>
Public Class NetworkTreeNode
    Inherits TreeNode

    Public ReadOnly Property Scale As NetworkScale

    Public Sub New(ByVal Scale As NetworkScale)
        ' The node text is the scale's description followed by its address with port in
        ' parentheses.
        MyBase.New(String.Format("{0} ({1})", Scale.ScaleDescription, Scale.ScaleAddressWithPort))
        Me.Scale = Scale
        ' Tag holds the same NetworkScale, so code that reads Tag gets this scale.
        Tag = Scale
    End Sub

    Public ReadOnly Property NetworkScaleRecord As NetworkScale
        Get
            Return Scale
        End Get
    End Property

    Public ReadOnly Property NetworkID As Integer
        Get
            Return Scale.NetworkID
        End Get
    End Property

End Class
