''' <summary>
''' Carries a wait dialog and a download flag together; the constructor sets both, and both stay
''' writable.
''' </summary>
Public Class ImportStateObject
    Property WaitDialog As GalleNix.DialogPleaseWait
    Property Download As Boolean

    Sub New(ByVal WaitDialog As GalleNix.DialogPleaseWait,
            ByVal Download As Boolean)

        ' Me is required here because the parameters have the same names as the properties and
        ' hide them.
        Me.WaitDialog = WaitDialog
        Me.Download = Download

    End Sub
End Class
