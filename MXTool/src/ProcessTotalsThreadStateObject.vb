' Shares a wait dialog with background totals processing and collects the failures it reports.
Imports JobManager.Objects
Imports GalleNix

Public Class ProcessTotalsThreadStateObject

    Public Sub New(WaitDialog As DialogPleaseWait)
        Me.WaitDialog = WaitDialog
    End Sub

    Public Property WaitDialog As DialogPleaseWait
    Public Property Failures As New List(Of FailedTotalsProcessingInfo)
End Class
