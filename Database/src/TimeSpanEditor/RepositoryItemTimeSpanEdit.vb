Imports System.Globalization
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo

Namespace TimeSpanEditor

''' <summary>
''' Properties of the TimeSpanEdit editor: a time editor whose value is a duration (TimeSpan).
''' </summary>
<UserRepositoryItem("RegisterTimeSpanEdit")>
Public Class RepositoryItemTimeSpanEdit
    Inherits RepositoryItemTimeEdit

    Public Const TimeSpanEditName As String = "TimeSpanEdit"

    Shared Sub New()
        RegisterTimeSpanEdit()
    End Sub

    ''' <summary>
    ''' Registers the editor once, so that grid cells using this item get a TimeSpanEdit.
    ''' </summary>
    Public Shared Sub RegisterTimeSpanEdit()
        If Not EditorRegistrationInfo.Default.Editors.Contains(TimeSpanEditName) Then
            EditorRegistrationInfo.Default.Editors.Add(New EditorClassInfo(TimeSpanEditName, GetType(TimeSpanEdit), GetType(RepositoryItemTimeSpanEdit), GetType(ButtonEditViewInfo), New ButtonEditPainter(), True))
        End If
    End Sub

    Public Overrides ReadOnly Property EditorTypeName As String
        Get
            Return TimeSpanEditName
        End Get
    End Property

    ''' <summary>
    ''' The edit mask as a date/time pattern: a one-letter standard format ("t", "T") becomes the
    ''' culture's short or long time pattern, any other mask is already a pattern.
    ''' </summary>
    Public Function GetFormatMaskAccessFunction(EditMask As String, Culture As CultureInfo) As String
        Dim Info As DateTimeFormatInfo = If(Culture, CultureInfo.CurrentCulture).DateTimeFormat
        Select Case EditMask
            Case "t" : Return Info.ShortTimePattern
            Case "T", "", Nothing : Return Info.LongTimePattern
            Case Else : Return EditMask
        End Select
    End Function

End Class

''' <summary>
''' Reads a duration written as [d.]hh:mm[:ss], where the hours may go past 23.
''' </summary>
Public NotInheritable Class TimeSpanHelper

    Public Shared Function Parse(Text As String) As TimeSpan
        Dim Result As TimeSpan
        If TimeSpan.TryParse(Text, CultureInfo.InvariantCulture, Result) Then Return Result
        Dim Parts As String() = Text.Trim.Split(":"c)
        Dim Hours As Integer = Integer.Parse(Parts(0), CultureInfo.InvariantCulture)
        Dim Minutes As Integer = If(Parts.Length > 1, Integer.Parse(Parts(1), CultureInfo.InvariantCulture), 0)
        Dim Seconds As Integer = If(Parts.Length > 2, Integer.Parse(Parts(2), CultureInfo.InvariantCulture), 0)
        Return New TimeSpan(Hours, Minutes, Seconds)
    End Function

End Class

End Namespace
