' Shows a wait panel laid out by its designer-generated code; Caption reads and writes the caption
' label's text directly and keeps no separate copy.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Public Class SpinningWaitPanel
    
#Region "Constructor"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Properties"


    Public Property Caption As String
        Get
            Return Me.LabelControl_Caption.Text
        End Get
        Set(value As String)
            Me.LabelControl_Caption.Text = value
        End Set
    End Property


#End Region
End Class
