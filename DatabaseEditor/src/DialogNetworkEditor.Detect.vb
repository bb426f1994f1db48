Partial Public Class DialogNetworkEditor

    Private Sub AddDetectButton()
        AddButton("Detect", AddressOf Detect_Click)
    End Sub

    Private Sub Detect_Click(sender As Object, e As EventArgs)
        Using Dialog As New DialogDetectScales
            Dialog.ShowDialog(Me)
            ' The detector is read inside Using, before the dialog is disposed, and found scales
            ' are written as scanned, with no store and with new networks.
            CreateDetectedScales(Dialog.Detector.getScannedScales.Select(Function(a) a.GetNetworkScale()).ToList(), True, 0L, True)
        End Using
        ' Reports the unsupported scales that CreateDetectedScales set aside.
        ShowInvalidDetectedScaleDetails(Me)
    End Sub

End Class
