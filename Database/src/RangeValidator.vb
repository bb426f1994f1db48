' Validates a value against a list of inclusive ranges, either as a single number or, in string
' mode, character by character using Unicode code points. IsValid, getRestrictionText and the
' error message all describe the ranges through RangeToString, which shows them as characters or
' as numbers according to the same mode flag. A missing or empty range list accepts everything and
' is described as an empty string.
Imports System.Globalization
Imports Localisation

Public Class RangeValidator
    Implements IValidator

    Private ReadOnly m_bTreatAsString As Boolean
    ''' <summary>
    ''' Each array is {low, high}, or a single value that string mode and RangeToString treat as one
    ''' exact code or number; it is protected so DurationValidator can read it.
    ''' </summary>
    Protected m_ranges As List(Of Decimal())

    ''' <summary>
    ''' Initialize the RangeValidator
    ''' </summary>
    Public Sub New(ranges As List(Of Decimal()), TreatAsString As Boolean)
        m_ranges = ranges
        m_bTreatAsString = TreatAsString
    End Sub

    Public Overridable Function IsValid(value As Object, ByRef ErrorBuffer As String) As Boolean Implements IValidator.IsValid
        ErrorBuffer = ""
        If (m_ranges Is Nothing) OrElse m_ranges.Count <= 0 Then Return True


        If Not m_bTreatAsString Then ' treat as number
            If IsNumeric(value) Then 'value could contain other things than display text     e.g. EmptyString

                Dim num As Decimal
                ' Parsed with the invariant culture, so '.' is the decimal separator whatever the
                ' current culture; with ranges {1,10},{20,30} the value 15 fails both and falls
                ' through to the error.
                If TypeOf value Is [Decimal] Then num = CType(value, [Decimal]) Else num = [Decimal].Parse(value.ToString, NumberStyles.Currency, CultureInfo.InvariantCulture)

                For Each Ascii() As Decimal In m_ranges
                    Dim low As Decimal = Ascii(0)
                    Dim high As Decimal = Ascii(1)
                    If num >= low And num <= high Then
                        Return True
                    End If
                Next
            End If
        Else
            Dim str As String
            str = value.ToString
            Dim bIsValid As Boolean
            ' Stays False for an empty string, so in string mode an empty value fails.
            bIsValid = False

            For Each c As Char In str
                Dim charCode As Integer
                charCode = AscW(c)
                bIsValid = False
                For Each Ascii() As Decimal In m_ranges
                    ' The last element is the upper bound, so with ranges {48,57} the text "12a"
                    ' fails at 'a' (code 97) and the outer loop stops there.
                    If charCode >= Ascii(0) And charCode <= Ascii(Ascii.Length - 1) Then
                        bIsValid = True
                        Exit For
                    End If
                Next
                If Not bIsValid Then
                    Exit For
                End If
            Next

            If bIsValid = True Then
                Return True
            End If



        End If


        'Build a more descriptive error message
        ErrorBuffer = String.Format("{0} {1}", Translate.GetScreenText("Value is out of allowed range:"), RangeToString(m_ranges))

        Return False

    End Function

    Public Function getRestrictionText() As String Implements IValidator.getRestrictionText
        Return RangeToString(m_ranges)
    End Function

    Public Function RangeToString(ByVal ranges As List(Of Decimal())) As String
        Dim strResult As String = ""

        If ranges Is Nothing OrElse ranges.Count < 1 Then
            Return strResult
        End If


        For Each range() As Decimal In ranges
            If range.Length < 2 Then
                If m_bTreatAsString Then
                    strResult &= ChrW(CInt(range(0)))
                Else
                    strResult &= range(0)
                End If
            Else
                If m_bTreatAsString Then
                    strResult &= String.Format("{0}-{1}", ChrW(CInt(range(0))), ChrW(CInt(range(1))))
                Else
                    strResult &= String.Format("{0}-{1}", range(0), range(1))
                End If
            End If
            strResult &= ","
        Next

        'Remove the last comma if there is at least one item in the list
        Return strResult.Substring(0, strResult.Length - 1)

    End Function

End Class
