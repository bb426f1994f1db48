''' <summary>
''' Parses one data type token such as "n2" or "an..20". A leading "n" means Numeric and is checked
''' before "an", which means AlphaNumeric, and the rest of the token is the length. Any dot marks a
''' variable length and is removed, so "an..20" gives AlphaNumeric, length 20 and FixedLength False.
''' With neither prefix, the empty length text fails the Integer conversion and the constructor
''' throws.
''' </summary>
Public Class AIDataType
    Private m_Type As DataTypeEnum
    Private m_Length As Integer
    Private m_FixedLength As Boolean = True

    Sub New(DataTypeString As String)
        Dim lengthText As String = ""
        If DataTypeString.StartsWith("n") Then
            m_Type = DataTypeEnum.Numeric
            lengthText = DataTypeString.Substring(1)
        ElseIf DataTypeString.StartsWith("an") Then
            m_Type = DataTypeEnum.AlphaNumeric
            lengthText = DataTypeString.Substring(2)
        End If
        If lengthText.Contains(".") Then
            lengthText = lengthText.Replace(".", "")
            m_FixedLength = False
        End If
        m_Length = lengthText
    End Sub


    Public Enum DataTypeEnum
        AlphaNumeric
        Numeric
    End Enum

    Public ReadOnly Property Type As DataTypeEnum
        Get
            Return m_Type
        End Get
    End Property

    Public ReadOnly Property Length As Integer
        Get
            Return m_Length
        End Get
    End Property

    Public ReadOnly Property FixedLength As Boolean
        Get
            Return m_FixedLength
        End Get
    End Property
End Class
