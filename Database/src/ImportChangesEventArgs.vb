''' <summary>
''' Carries whether an import started or finished; the parameterless constructor leaves ImportState
''' at zero, which matches neither enum member.
''' </summary>
Public Class ImportChangesEventArgs
    Inherits EventArgs

    Public Enum ImportStateEnum
        Started = 1
        Finished = 2
    End Enum

    Public Sub New()
    End Sub

    Public Sub New(ByVal ImportState As ImportStateEnum)
        Me.ImportState = ImportState
    End Sub

    Public Property ImportState() As ImportStateEnum

End Class
