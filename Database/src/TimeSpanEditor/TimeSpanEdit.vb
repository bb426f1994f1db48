' Adapts a DevExpress time editor to edit TimeSpan durations, including hours past 24 and whole
' days. TimeSpanEdit coerces incoming values to TimeSpan and, when building its mask, uses
' CustomTimeEditMaskProperties to create a CustomDateTimeMaskManager. That manager's format info
' swaps the mask's first day or hour element for one that reads a DateTime's ticks as a duration,
' so total hours or days can be typed and shown. Durations pass through the mask as DateTime
' values built from TimeSpan ticks, with DateTime.MinValue standing for zero.
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data.Mask

Namespace TimeSpanEditor
Public Class TimeSpanEdit
  Inherits DevExpress.XtraEditors.TimeEdit

  ''' <summary>
  ''' Runs once before the first TimeSpanEdit is created, so the RepositoryItemTimeSpanEdit
  ''' registration is already in place for every instance.
  ''' </summary>
  Shared Sub New()
    RepositoryItemTimeSpanEdit.RegisterTimeSpanEdit()
  End Sub

  Public Sub New()
		' Current and previous values both begin as the same zero TimeSpan.
		Me.fEditValue = New TimeSpan(0)
		Me.fOldEditValue = Me.fEditValue
  End Sub

	Public Overrides ReadOnly Property EditorTypeName() As String
		Get
			Return "TimeSpanEdit"
		End Get
	End Property
	<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content)> _
	Public Shadows ReadOnly Property Properties() As RepositoryItemTimeSpanEdit
		Get
			' Returns Nothing when the base repository item is of another type.
			Return TryCast(MyBase.Properties, RepositoryItemTimeSpanEdit)
		End Get
	End Property
	Public Overrides Property EditValue() As Object
		Get
			' In DisplayText export mode callers receive the formatted text rather than the
			' TimeSpan.
			If Properties.ExportMode = ExportMode.DisplayText Then
				Return Properties.GetDisplayText(Nothing, MyBase.EditValue)
			Else
				Return MyBase.EditValue
			End If
		End Get
		Set(ByVal value As Object)
			' DateTime ticks become the duration, so 01/01/0001 02:30 gives 2 h 30 min; any other
			' type, Nothing included, becomes zero.
			If TypeOf value Is DateTime Then
        Dim val As DateTime = CDate(value)
        MyBase.EditValue = New TimeSpan(val.Ticks)
      ElseIf TypeOf value Is TimeSpan Then
        MyBase.EditValue = value
      ElseIf TypeOf value Is String Then
        MyBase.EditValue = TimeSpanHelper.Parse(CStr(value))
      Else
        MyBase.EditValue = New TimeSpan(0, 0, 0)
      End If
    End Set
  End Property

  Protected Overrides Function CreateMaskManager(ByVal mask As DevExpress.XtraEditors.Mask.MaskProperties) As DevExpress.Data.Mask.MaskManager
    ' Copies every mask setting, then replaces EditMask with the form GetFormatMaskAccessFunction
    ' gives for the mask's culture.
    Dim dateTimeMask = New CustomTimeEditMaskProperties()
    dateTimeMask.Assign(mask)
    dateTimeMask.EditMask = Properties.GetFormatMaskAccessFunction(mask.EditMask, mask.Culture)
    Return dateTimeMask.CreatePatchedMaskManager()
  End Function
End Class

Public Class CustomTimeEditMaskProperties
  Inherits TimeEditMaskProperties
  Public Overridable Function CreatePatchedMaskManager() As DevExpress.Data.Mask.MaskManager
    ' Falls back to the current culture and an empty mask so the manager is never built from
    ' Nothing.
    Dim culture As CultureInfo = Me.Culture
    If culture Is Nothing Then
      culture = CultureInfo.CurrentCulture
    End If
    Dim mask As String = Me.EditMask
    If mask Is Nothing Then
      mask = String.Empty
    End If
    ' Not an operator mask, and null values are allowed.
    Return New CustomDateTimeMaskManager(mask, False, culture, True)
  End Function
End Class

Public Class CustomDateTimeMaskManager
  Inherits DevExpress.Data.Mask.DateTimeMaskManagerCore
  Public Sub New(ByVal mask As String, ByVal isOperatorMask As Boolean, ByVal culture As CultureInfo, ByVal allowNull As Boolean)
    MyBase.New(mask, isOperatorMask, culture, allowNull)
    ' Replaces the base format info with one whose day or hour element edits durations.
    Me.fFormatInfo = New CustomDateTimeMaskFormatInfo(mask, MyBase.fInitialDateTimeFormatInfo)
  End Sub
  Public Overrides Sub SetInitialEditText(ByVal initialEditText As String)
    Me.KillCurrentElementEditor()
    ' Empty text, or text that fails to parse, leaves DateTime.MinValue, a zero duration; text
    ' parsing to 1 day 3 h gives 02/01/0001 03:00.
    Dim dt As DateTime? = DateTime.MinValue
    If Not String.IsNullOrEmpty(initialEditText) Then
      Try
        Dim timeSpan As TimeSpan = TimeSpanHelper.Parse(initialEditText)
        dt = New DateTime(timeSpan.Ticks)
      Catch
      End Try
    End If
    MyBase.SetInitialEditValue(dt)
  End Sub
End Class
Public Class CustomDateTimeMaskFormatInfo
  Inherits DevExpress.Data.Mask.DateTimeMaskFormatInfo
  Public Sub New(ByVal mask As String, ByVal dateTimeFormatInfo As DateTimeFormatInfo)
    MyBase.New(mask, dateTimeFormatInfo)
    ' Stops after the first swap, so only one day or hour element changes and minute and second
    ' elements stay standard.
    For i As Integer = 0 To Me.Count - 1
      If TypeOf innerList(i) Is DevExpress.Data.Mask.DateTimeMaskFormatElement_d OrElse TypeOf innerList(i) Is DevExpress.Data.Mask.DateTimeMaskFormatElement_d Then
        innerList(i) = New DateTimeMaskFormatElement_Dxxx("H", dateTimeFormatInfo)
        Exit For
      ElseIf TypeOf innerList(i) Is DevExpress.Data.Mask.DateTimeMaskFormatElement_H24 OrElse TypeOf innerList(i) Is DevExpress.Data.Mask.DateTimeMaskFormatElement_h12 Then
        ' Both 24- and 12-hour elements become a total-hours editor, so 12-hour display is never
        ' kept.
        innerList(i) = New DateTimeMaskFormatElement_Hxxx("H", dateTimeFormatInfo)
        Exit For
      End If
    Next
  End Sub
End Class
Public Class DateTimeMaskFormatElement_Hxxx
  Inherits DevExpress.Data.Mask.DateTimeNumericRangeFormatElementEditable
  Public Sub New(ByVal mask As String, ByVal dateTimeFormatInfo As DateTimeFormatInfo)
    MyBase.New(mask, dateTimeFormatInfo, DevExpress.Data.Mask.DateTimePart.Time)
  End Sub
  Public Overrides Function CreateElementEditor(ByVal editedDateTime As DateTime) As DevExpress.Data.Mask.DateTimeElementEditor
    ' Starts from the total hours, allowed from 0 to 24000000.
    Return New DevExpress.Data.Mask.DateTimeNumericRangeElementEditor(GetHours(editedDateTime), 0, 24000000, 1, 9)
  End Function
  Public Overrides Function ApplyElement(ByVal result As Integer, ByVal editedDateTime As DateTime) As DateTime
    ' TimeSpan carries hours past 23 into days, so typing 27 with 15 min gives 1 day 3 h 15 min;
    ' milliseconds are dropped.
    Dim timeSpan As New TimeSpan(result, editedDateTime.Minute, editedDateTime.Second)
    Dim dt As New DateTime(timeSpan.Ticks)
    Return dt
  End Function
  Public Overrides Function Format(ByVal formattedDateTime As DateTime) As String
    Return GetHours(formattedDateTime).ToString()
  End Function
  Protected Overridable Function GetHours(ByVal dt As DateTime) As Integer
    Dim timeSpan As New TimeSpan(dt.Ticks)
    ' Floors TotalHours, so 1 day 3 h 45 min gives 27.
    Return Convert.ToInt32(Math.Floor(timeSpan.TotalHours))
  End Function

End Class
Public Class DateTimeMaskFormatElement_Dxxx
  Inherits DevExpress.Data.Mask.DateTimeNumericRangeFormatElementEditable
  Public Sub New(ByVal mask As String, ByVal dateTimeFormatInfo As DateTimeFormatInfo)
    MyBase.New(mask, dateTimeFormatInfo, DevExpress.Data.Mask.DateTimePart.Time)
  End Sub

  Public Overrides Function CreateElementEditor(ByVal editedDateTime As DateTime) As DevExpress.Data.Mask.DateTimeElementEditor
    Dim t As New TimeSpan(editedDateTime.Ticks)
    ' The day count is allowed from 0 to 1000000.
    Return New DevExpress.Data.Mask.DateTimeNumericRangeElementEditor(t.Days, 0, 1000000, 1, 7)
  End Function
  Public Overrides Function ApplyElement(ByVal result As Integer, ByVal editedDateTime As DateTime) As DateTime
    ' Hour, Minute and Second of the DateTime equal the duration's time within its day, so only
    ' the day count is replaced.
    Dim timeSpan As New TimeSpan(result, editedDateTime.Hour, editedDateTime.Minute, editedDateTime.Second)
    Dim dt As New DateTime(timeSpan.Ticks)
    Return dt
  End Function

  Public Overrides Function Format(ByVal formattedDateTime As DateTime) As String
    Dim timeSpan As New TimeSpan(formattedDateTime.Ticks)
    ' Shows whole days only; hours, minutes and seconds come from other elements.
    Return timeSpan.Days.ToString()
  End Function

End Class
End Namespace
