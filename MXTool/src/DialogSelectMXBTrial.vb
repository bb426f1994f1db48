Public Class DialogSelectMXBTrial

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        GetScreenTexts()

    End Sub

    ''' <summary>
    ''' Must run after InitializeComponent, because it translates the designer-set texts.
    ''' </summary>
    Private Sub GetScreenTexts()

        Me.Text = Localisation.Translate.GetScreenText(Me.Text)

        Me.SimpleButton_OK.Text = Localisation.Translate.GetScreenText(Me.SimpleButton_OK.Text)

        Globals.GetScreenTextsRecurse(Me.LayoutControl_Trial)

    End Sub

    Public ReadOnly Property AllowMXBProTrial() As Boolean
        Get
            ' False means single-store: both editions share radio group 0, which starts with
            ' single-store checked.
            Return CheckEdit_MXBPRO.Checked
        End Get
    End Property

End Class
