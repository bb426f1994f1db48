' Rejects values whose text form is longer than a maximum, then hands passing values to an
' optional chained validator, whose result and error text become this one's. The restriction text
' nests the same way: maxLength 5 chained to a validator reporting "Enum" gives "5 (Enum)".
Imports Localisation

Friend Class LengthValidator
    Implements IValidator

    Private maxLength As Integer
    Private m_nextValidator As IValidator

    Public Sub New(maxLength As Integer, Optional nextValidator As IValidator = Nothing)
        Me.maxLength = maxLength
        m_nextValidator = nextValidator
    End Sub

    Public Function IsValid(value As Object, ByRef ErrorBuffer As String) As Boolean Implements IValidator.IsValid
        If value.ToString.Length > maxLength Then
            ErrorBuffer = Translate.GetScreenText("Value is too long")
            Return False
        End If

        If m_nextValidator Is Nothing Then
            Return True
        Else
            Return m_nextValidator.IsValid(value, ErrorBuffer)
        End If

    End Function

    Public Function getRestrictionText() As String Implements IValidator.getRestrictionText
        Dim Restriction As String = CStr(maxLength)
        If m_nextValidator IsNot Nothing Then
            Restriction &= " (" & m_nextValidator.getRestrictionText & ")"
        End If


        Return Restriction
    End Function
End Class
