Imports DevExpress.XtraEditors

''' <summary>Detects scales on the local network, in an address range or at one address, and lists them.</summary>
Public Class DialogDetectScales
    Inherits DialogBase

    ''' <summary>
    ''' Detect_Click picks the kind from the boxes that are filled: none, both with different
    ''' addresses, or a single address.
    ''' </summary>
    Public Enum DetectionTypeEnum
        Local
        Network
        Scale
    End Enum

    Private ReadOnly m_Start As New TextEdit With {.Width = 130}
    Private ReadOnly m_End As New TextEdit With {.Width = 130}
    Private ReadOnly m_View As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>The scales found by the last detection.</summary>
    Public ReadOnly Property Detector As New ScaleDetector

    Public Sub New()
        Text = "Detect Scales"
        m_View = AddGrid()
        Dim Range As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        Range.Controls.AddRange({New LabelControl With {.Text = "From", .AutoSize = True}, m_Start, New LabelControl With {.Text = "To", .AutoSize = True}, m_End})
        Controls.Add(Range)
        ' Closing returns OK, and Detector keeps its results after the dialog closes, so the
        ' caller can read what was found.
        AddButton("Close", Nothing, DialogResult.OK)
        AddButton("Detect", AddressOf Detect_Click)
    End Sub

    Private Sub Detect_Click(sender As Object, e As EventArgs)
        Cursor = Cursors.WaitCursor
        Try
            Dim Type As DetectionTypeEnum = If(m_Start.Text = "", DetectionTypeEnum.Local, If(m_End.Text = "" OrElse m_End.Text = m_Start.Text, DetectionTypeEnum.Scale, DetectionTypeEnum.Network))
            ' When To is empty, the From address is passed as both ends, so a single-address scan
            ' gets the same value twice.
            Detector.Scan(Type, m_Start.Text, If(m_End.Text = "", m_Start.Text, m_End.Text), False, False, True)
            ' Each scan binds a new list to the grid, which replaces the results shown from the
            ' previous scan.
            m_View.GridControl.DataSource = Detector.getScannedScales.ToList()
        Finally
            ' The cursor is restored even if Scan throws.
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
