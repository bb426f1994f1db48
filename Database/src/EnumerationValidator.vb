Imports System.ComponentModel
Imports Localisation

Friend Class EnumerationValidator
    Implements IValidator

    Private m_range As BindingList(Of MXFlag)
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(EnumerationValidator))

    Public Sub New(range As BindingList(Of MXFlag))
        m_range = range
    End Sub

    Public Function getRange() As BindingList(Of MXFlag)
        Return m_range
    End Function


    Public Function IsValid(value As Object, ByRef ErrorBuffer As String) As Boolean Implements IValidator.IsValid
        'we must do a type insensitive compare.
        'because when translating into a idad, we call GetValue("CDPRICE_LEVEL") and compare it to an integer 0
        'If typing values in a record set directly, then the validation must be off

        If m_range Is Nothing Then Return True

        ' Unlike DateValidator, Nothing and DBNull fail here. A list of Nothing is checked first
        ' and accepts everything, DBNull included.
        If value Is Nothing OrElse value Is System.DBNull.Value Then
            ErrorBuffer = Translate.GetScreenText("A value for this field must be specified")
            Return False
        End If


        Dim valstring As String
        valstring = value.ToString
        ' Leading zeros are stripped so "007" matches ID 7 and "00" becomes "0". Single characters
        ' are left untouched.
        If valstring.Length > 1 Then
            valstring = valstring.TrimStart("0"c)
            If valstring = "" Then
                valstring = "0"
            End If
        End If


        For Each val As MXFlag In m_range
            'try next value if there is an exception
            Try
                ' IDs are compared as strings, so the value's type does not matter. A failing
                ' comparison is logged and the next flag is tried.
                If CStr(val.ID) = valstring Then
                    Return True
                End If
            Catch ex As Exception
                m_Logger.Debug("exception while comparing values", ex)
            End Try
        Next


        ErrorBuffer = Translate.GetScreenText("Enumeration value not allowed")
        Return False

    End Function


    Public Function getRestrictionText() As String Implements IValidator.getRestrictionText
        Return "Enum"
    End Function


End Class
