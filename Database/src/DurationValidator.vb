' Checks TimeSpan values against the numeric ranges held by the RangeValidator base, measuring
' each value in total seconds and reusing the base class's RangeToString for the error text. Any
' value that is not a TimeSpan fails whenever ranges are set. A one-element range matches exactly,
' so 90 seconds passes both {60,120} and {90}.
Imports Localisation

Friend Class DurationValidator
    Inherits RangeValidator

    Public Sub New(ranges As List(Of Decimal()))
        MyBase.New(ranges, False)
    End Sub

    Public Overrides Function IsValid(value As Object, ByRef ErrorBuffer As String) As Boolean

        If (m_ranges Is Nothing) OrElse m_ranges.Count <= 0 Then Return True
        If TypeOf value Is TimeSpan Then
            Dim d As Double = CType(value, TimeSpan).TotalSeconds
            For Each range() As Decimal In m_ranges
                If (range.Length = 1) Then
                    If (d = CDbl(range(0))) Then Return True
                ElseIf d >= CDbl(range(0)) And d <= CDbl(range(1)) Then
                    Return True
                End If
            Next
        End If
        'Build a more descriptive error message
        ErrorBuffer = String.Format("{0} {1}", Translate.GetScreenText("Value is out of allowed range:"), RangeToString(m_ranges))

        Return False

    End Function


    'RangeToString is defined in the RangeValidator


End Class
