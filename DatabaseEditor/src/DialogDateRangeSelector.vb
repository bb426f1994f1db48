Imports DevExpress.XtraEditors

''' <summary>Lets the user confirm or change a date range.</summary>
Public Class DialogDateRangeSelector
    Inherits DialogBase

    Private ReadOnly m_Start As New DateEdit With {.Width = 160}
    Private ReadOnly m_End As New DateEdit With {.Width = 160}

    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date)
        Text = "Select Date Range"
        Size = New Size(380, 180)
        m_Start.DateTime = StartDate
        m_End.DateTime = EndDate
        Dim Panel As New FlowLayoutPanel With {.Padding = New Padding(8)}
        Panel.Controls.AddRange({New LabelControl With {.Text = "From", .AutoSize = True}, m_Start, New LabelControl With {.Text = "To", .AutoSize = True}, m_End})
        AddContent(Panel)
        AddButton("Cancel", Nothing, DialogResult.Cancel)
        AddButton("OK", AddressOf OK_Click)
    End Sub

    ''' <summary>
    ''' The time of day is dropped, so the range check and the callers deal only in whole days.
    ''' </summary>
    Public Function StartDate() As Date
        Return m_Start.DateTime.Date
    End Function

    Public Function EndDate() As Date
        Return m_End.DateTime.Date
    End Function

    Private Sub OK_Click(sender As Object, e As EventArgs)
        ' Equal dates pass: a start and an end on the same day give a one-day range. If the end is
        ' earlier, a warning is shown and the dialog stays open, because the OK button has no
        ' DialogResult.
        If EndDate() < StartDate() Then
            GalleNix.ABMessageBox.Show(Me, "The end date is before the start date.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            DialogResult = DialogResult.OK
        End If
    End Sub

End Class
