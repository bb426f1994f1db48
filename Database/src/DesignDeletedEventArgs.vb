''' <summary>
''' Event data for a deleted design, giving its kind and ID; the parameterless constructor leaves
''' DesignType at 0, which matches no enum member.
''' </summary>
Public Class DesignDeletedEventArgs
    Inherits EventArgs

    Public Enum DesignTypeEnum
        LabelDesign = 1
        KeyboardDesign = 2
    End Enum

    Public Sub New()

    End Sub

    Public Sub New(DesignType As DesignTypeEnum, ID As Integer)
        Me.DesignType = DesignType
        Me.ID = ID
    End Sub

    Public Property DesignType As DesignTypeEnum
    Public Property ID As Integer

End Class
