''' <summary>
''' Read-only text viewer: ping results, conversion reports and licence texts.
''' </summary>
Public Class DialogLogViewer
    Inherits Form

    ''' <summary>
    ''' WordWrap starts off. The WordWrap property below reads and sets it directly.
    ''' </summary>
    Private ReadOnly m_TextBox As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill}

    Public Sub New()
        Text = Localisation.Translate.GetScreenText("Log Viewer")
        Size = New Size(661, 518)
        StartPosition = FormStartPosition.CenterParent
        Dim Button_Close As New Button With {.Text = Localisation.Translate.GetScreenText("Close"), .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
        ' The text box is added before the button, so the button docks to the bottom first and the
        ' box fills the rest.
        Controls.Add(m_TextBox)
        Controls.Add(Button_Close)
        AcceptButton = Button_Close
        ' Enter and Escape both click Close, so either key closes the dialog with OK.
        CancelButton = Button_Close
    End Sub

    Public Property WordWrap As Boolean
        Get
            Return m_TextBox.WordWrap
        End Get
        Set(value As Boolean)
            m_TextBox.WordWrap = value
        End Set
    End Property

    ''' <summary>
    ''' Appends to the text already shown. The ShowDialog overload instead replaces it.
    ''' </summary>
    Public Sub AddText(ByVal Text As String)
        m_TextBox.AppendText(Text)
    End Sub

    ''' <summary>
    ''' Replaces any earlier text. The title changes only when a caption is given; otherwise it
    ''' keeps its current title.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal Owner As IWin32Window, ByVal LogText As String, Optional ByVal Caption As String = Nothing) As DialogResult
        m_TextBox.Text = LogText
        If Caption IsNot Nothing Then Text = Caption
        Return ShowDialog(Owner)
    End Function

End Class
