Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports Database.TimeSpanEditor

''' <summary>
''' Duration stored as a TimeSpan. XML and the device API carry it as a number of seconds.
''' </summary>
Public Class MXColumnDuration
    Inherits MXColumn

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXColumnDuration))

    ''' <summary>
    ''' The base column is typed as TimeSpan, so all values held for this column are TimeSpan
    ''' instances, and each converter below maps other forms into that type.
    ''' </summary>
    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As MXColumn.DrifaceTypeEnum, TranslateColumnName As Boolean)
        MyBase.New(fieldName, GetType(TimeSpan), drifaceType, TranslateColumnName)
        ' New rows start at zero length rather than DBNull.
        Me.DefaultValue = New TimeSpan(0)
    End Sub

    Private Sub New(ByVal source As MXColumnDuration)
        MyBase.New(source)
    End Sub

    ''' <summary>
    ''' The private copy constructor hands the source to the base copy constructor, so a clone stays
    ''' an MXColumnDuration rather than a plain MXColumn.
    ''' </summary>
    Public Overrides Function Clone() As Object
        Return New MXColumnDuration(Me)
    End Function

    ''' <summary>
    ''' Duration ranges are numeric limits checked by DurationValidator, so asking for string
    ''' treatment fails at setup rather than when a value is validated.
    ''' </summary>
    Protected Overrides Function createValidator(ByVal ranges As System.Collections.Generic.List(Of Decimal()), ByVal bTreatAsString As Boolean) As IValidator
        If bTreatAsString Then
            Throw New ApplicationException(Me.GetType().Name & " does not support strings in it's range validation. column=" & ColumnName & "[" & ShortName & "]")
        End If
        Return New DurationValidator(ranges)
    End Function

    ''' <summary>
    ''' The base class gets first choice, and only when it returns Nothing is a TimeSpan editor
    ''' built with the shared time mask.
    ''' </summary>
    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim repItem As RepositoryItem = MyBase.createRepositoryItem()
        If repItem Is Nothing Then
            Dim dateEdit As New RepositoryItemTimeSpanEdit

            SetUiPropertiesTime(dateEdit, m_maxLength)
            dateEdit.Name = "Duration"
            repItem = dateEdit
        End If
        Return repItem
    End Function

    ''' <summary>
    ''' The standalone editor gets the same mask setup through its Properties, so grid cells and
    ''' form fields accept the same input.
    ''' </summary>
    Protected Overrides Function createEditingControl() As BaseEdit
        Dim editControl As BaseEdit = MyBase.createEditingControl()

        If editControl Is Nothing Then
            Dim dateEdit As New TimeSpanEdit
            SetUiPropertiesTime(dateEdit.Properties, m_maxLength)
            editControl = dateEdit
        End If

        Return editControl
    End Function

    Protected Overrides Sub setGridColumnProperties(ByVal gridColumn As GridColumn)
        With gridColumn
            .OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
            .DisplayFormat.FormatType = FormatType.DateTime
        End With
    End Sub

    ''' <summary>
    ''' SaveLiteral keeps the colons in the edited text, and the "_" placeholders show the unfilled
    ''' hour, minute and second positions while typing.
    ''' </summary>
    Private Shared Sub SetUiPropertiesTime(ByVal repositoryItem As RepositoryItemTimeEdit, ByVal maxLen As Integer)
        With repositoryItem
            .Mask.BeepOnError = True
            .Mask.Culture = CultureInfo.CurrentCulture
            .Mask.EditMask = "HH:mm:ss"
            .Mask.UseMaskAsDisplayFormat = True
            .Mask.MaskType = MaskType.DateTimeAdvancingCaret
            .Mask.PlaceHolder = "_"c
            .Mask.SaveLiteral = True
            .Mask.ShowPlaceHolders = True

            .MaxLength = maxLen

        End With
    End Sub

    Public Overrides Function getValueFromXmlFile(ByVal fileValue As String) As Object

        Dim value As Object = Nothing

        ' Numbers are checked first because TimeSpan.Parse would read "90" as 90 days. Here
        ' "90" means 90 seconds.
        Dim seconds As Double
        If Double.TryParse(fileValue, NumberStyles.Float, CultureInfo.InvariantCulture, seconds) Then
            value = TimeSpan.FromSeconds(seconds)
        ElseIf IsNumeric(fileValue) Then
            value = TimeSpan.FromSeconds(CDbl(fileValue))
        ElseIf fileValue.Contains("T") Then
            value = DateTime.Parse(fileValue).TimeOfDay
        Else
            ' Plain time text such as "01:30:00" gives 90 minutes, and text that fits none of the
            ' forms makes TimeSpan.Parse throw.
            value = TimeSpan.Parse(fileValue)
        End If

        Return value
    End Function

    ''' <summary>
    ''' The output is always in seconds, so getValueFromXmlFile reads it back through its first
    ''' numeric branch.
    ''' </summary>
    Public Overrides Function setValueToXmlFile(ByVal databaseValue As Object) As String
        Dim value As TimeSpan = CType(databaseValue, TimeSpan)
        ' TotalSeconds is written with the invariant culture and keeps fractions, such as
        ' "90.5".
        Return value.TotalSeconds.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' An empty value becomes zero length. Otherwise the text is read as seconds, so "90" gives 1
    ''' minute 30 seconds.
    ''' </summary>
    Public Overrides Function getValueFromMxApi(ByVal apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional ByVal RowValues As Dictionary(Of String, String) = Nothing) As Object
        Dim dbValue As Object = Nothing
        bAbmlRemoved = False
        If apiValue = "" Then
            apiValue = "0"
        End If
        Try
            ' Only InvalidCastException from text that is not numeric falls back to zero. An
            ' OverflowException from FromSeconds still throws.
            dbValue = TimeSpan.FromSeconds(CDbl(apiValue))
        Catch ex As InvalidCastException
            dbValue = TimeSpan.FromSeconds(0)
            m_Logger.Error("exception while converting value from mxapi value='" & apiValue & "' column=" & ShortName, ex)
        End Try
        Return dbValue

    End Function

    Public Overrides Function setValueToMxApi(ByVal databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String
        bIsBlob = False
        bAddField = True
        Dim retVal As String = ""

        If databaseValue Is DBNull.Value Then
            ' DBNull goes out as "0", so the API cannot tell empty from zero.
            retVal = "0"
        Else
            ' DirectCast needs a boxed TimeSpan here, so any other non-null type throws
            ' InvalidCastException.
            Dim value As Double = DirectCast(databaseValue, TimeSpan).TotalSeconds
            ' Fractional seconds are rounded away. For example, 90.6 gives "91".
            retVal = value.ToString("F0", CultureInfo.InvariantCulture)
        End If

        Return retVal
    End Function
    ''' <summary>
    ''' Only a DateTime source is handled here, and every other source type is left to the base
    ''' conversion.
    ''' </summary>
    Public Overrides Function convertValue(sourceValue As Object) As Object
        If TypeOf sourceValue Is DateTime Then
            ' A DateTime source keeps only its time of day, the same as the XML "T" form.
            Return CDate(sourceValue).TimeOfDay
        End If
        Return MyBase.convertValue(sourceValue)
    End Function

    ''' <summary>
    ''' Excel treats the column as a number, matching the seconds count used for XML and the API.
    ''' </summary>
    Public Overrides Function getExcelDataType() As String
        Return "Number"
    End Function


End Class
