Imports Localisation

''' <summary>
''' Accepts a DateTime, DBNull, or any value whose text parses as a date in the current culture;
''' ErrorBuffer is set only when parsing fails.
''' </summary>
Friend Class DateValidator
    Implements IValidator

    Public Function IsValid(value As Object, ByRef ErrorBuffer As String) As Boolean Implements IValidator.IsValid

        If TypeOf value Is DateTime Then
            Return True
        End If

        If IsDBNull(value) Then
            Return True
        End If

        Dim dateBuf As Date

        If DateTime.TryParse(value.ToString, dateBuf) Then
            Return True
        End If

        ErrorBuffer = Translate.GetScreenText("The date format is incorrect")
        Return False

    End Function

    Public Function getRestrictionText() As String Implements IValidator.getRestrictionText
        'This is a special case that will be used by the programmer if he wants to call GetValue
        'with the type DateTime. No Validator has to be assigned for that case.
        Return "DateTime"
    End Function
End Class
