''' <summary>
''' Checks a numeric value against configured colour ranges, each row being one allowed colour or a
''' lower and upper bound, with every colour compared in its ColorTranslator.ToWin32 form, which
''' drops alpha. A missing or empty range list accepts anything; a non-numeric or unmatched value
''' writes the allowed ranges into the error buffer and fails.
''' </summary>
Friend Class ColourValidator
  Inherits RangeValidator

  Public Sub New(ranges As List(Of Decimal()))
    MyBase.New(ranges, False)
  End Sub

  Public Overrides Function IsValid(value As Object, ByRef ErrorBuffer As String) As Boolean

    If m_ranges Is Nothing OrElse
       m_ranges.Count <= 0 Then
      Return True
    End If

    If IsNumeric(value) Then
      Dim number As Integer = CType(value, Int32)
      Dim tempColor As Color = Color.FromArgb(number)
      Dim window32RGBA As Integer = ColorTranslator.ToWin32(tempColor)
      For Each Row As Decimal() In m_ranges
        If Row.Length = 1 Then
          If window32RGBA = ColorTranslator.ToWin32(Color.FromArgb(CInt(Row(0)))) Then
            Return True
          End If
        Else
          If window32RGBA >= ColorTranslator.ToWin32(Color.FromArgb(CInt(Row(0)))) And _
             window32RGBA <= ColorTranslator.ToWin32(Color.FromArgb(CInt(Row(1)))) Then
            Return True
          End If
        End If
      Next
    End If

    ErrorBuffer = String.Format("{0} {1}", Localisation.Translate.GetScreenText("Value is out of allowed range:"), RangeToString(m_ranges))
    Return False

  End Function


End Class
