' Handles date/time columns, converting between the stored DateTime or DBNull and the text used by
' Excel, XML files and the MX API, and configures DevExpress date editors. In every reader, empty
' text becomes DBNull, and every writer turns DBNull into an empty string, so a missing date
' survives a round trip. The column's short name picks special handling: time-only names get a
' time mask and a fixed 1900-01-01 date when exported to Excel.
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns

Public Class MXColumnDateTime
    Inherits MXColumn

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXColumnDateTime))

    ''' <summary>
    ''' OLE Automation date zero, the value Excel holds for an empty date cell; getValueFromExcel
    ''' turns a value equal to it into DBNull.
    ''' </summary>
    Shared nullExcelDate As DateTime = New DateTime(1899, 12, 30)
    ''' <summary>
    ''' Candidate formats passed to ParseExact in getValueFromMxApi.
    ''' </summary>
    Private Shared dateTimeFormats() As String

    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As MXColumn.DrifaceTypeEnum, TranslateColumnName As Boolean)
        MyBase.New(fieldName, GetType(DateTime), drifaceType, TranslateColumnName)

        ' New rows start with no date rather than a DateTime default.
        Me.DefaultValue = DBNull.Value
    End Sub

    Private Sub New(ByVal source As MXColumnDateTime)
        MyBase.New(source)
    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnDateTime(Me)
    End Function

    ''' <summary>
    ''' Date columns ignore the length and chained validator arguments; building the validator also
    ''' marks the column as accepting DBNull, which the readers produce for empty input.
    ''' </summary>
    Protected Overrides Function createValidator(ByVal maxLength As Integer, Optional ByVal nextValidator As IValidator = Nothing) As IValidator
        Me.AllowDBNull = True
        Return New DateValidator()
    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim repItem As RepositoryItem = MyBase.createRepositoryItem()
        If repItem Is Nothing Then
            Dim dateEdit As New RepositoryItemDateEdit
            SetUiPropertiesDateTime(dateEdit, m_maxLength, ShortName)
            dateEdit.Name = "DateTime"
            repItem = dateEdit
        End If
        Return repItem
    End Function

    Protected Overrides Function createEditingControl() As BaseEdit
        Dim editControl As BaseEdit = MyBase.createEditingControl()

        If editControl Is Nothing Then
            Dim dateEdit As New DateEdit
            SetUiPropertiesDateTime(dateEdit.Properties, m_maxLength, ShortName)
            editControl = dateEdit
        End If

        Return editControl
    End Function

    Protected Overrides Sub setGridColumnProperties(ByVal gridColumn As GridColumn)
        With gridColumn
            .OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
            .ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        End With
    End Sub

    ''' <summary>
    ''' Shared by the grid repository item and the standalone editor so both get the same
    ''' culture-aware advancing-caret mask. DTSD/DTED take the long date pattern, DTST/DTET the long
    ''' time pattern, and any other name the RFC1123 pattern. MaxLength is left as it is when maxLen
    ''' is zero or negative.
    ''' </summary>
    Private Shared Sub SetUiPropertiesDateTime(ByVal repositoryItem As RepositoryItemDateEdit, ByVal maxLen As Integer, shortName As String)
        With repositoryItem
            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            .Mask.BeepOnError = True
            .Mask.Culture = CultureInfo.CurrentCulture
            .Mask.UseMaskAsDisplayFormat = True
            .Mask.MaskType = MaskType.DateTimeAdvancingCaret
            .Mask.PlaceHolder = "_"c
            .Mask.SaveLiteral = True
            .Mask.ShowPlaceHolders = True
            Select Case shortName
                Case "DTSD", "DTED"
                    .Mask.EditMask = DateTimeFormatInfo.CurrentInfo.LongDatePattern

                Case "DTST", "DTET"
                    .Mask.EditMask = DateTimeFormatInfo.CurrentInfo.LongTimePattern

                Case Else
                    .Mask.EditMask = DateTimeFormatInfo.CurrentInfo.RFC1123Pattern
            End Select
            If maxLen > 0 Then
                .MaxLength = maxLen
            End If
        End With
    End Sub


    Public Overrides Function setValueToExcel(ByVal databaseValue As Object, ByRef record As DataRow) As String
        If databaseValue Is DBNull.Value Then
            Return ""
        Else
            If ShortName = "DTST" Or ShortName = "DTET" Then ' I want to treat these differently
                Dim date1 = CDate(databaseValue)
                ' Only the time of day is kept, on a fixed 1900-01-01 date, so a value at 14:30:05
                ' is written as 1900-01-01T14:30:05 in the sortable "s" format.
                Dim date2 = New Date(1900, 1, 1, date1.Hour, date1.Minute, date1.Second)
                Return date2.ToString("s")
            Else
                Return CDate(databaseValue).ToString("s")
            End If
        End If

    End Function


    ''' <summary>
    ''' DateTime cells pass through; anything else is parsed as text with the current culture, so
    ''' unparsable text throws FormatException. Both routes then map the Excel empty-date value to
    ''' DBNull.
    ''' </summary>
    Public Overrides Function getValueFromExcel(ByVal excelValue As Object, ByRef bAbmlRemoved As Boolean) As Object
        Dim dbValue As Object = Nothing
        bAbmlRemoved = False
        If TypeOf excelValue Is DateTime Then
            dbValue = excelValue
        Else
            Dim str As String = excelValue.ToString
            If str = "" Then
                dbValue = DBNull.Value
            Else
                dbValue = DateTime.Parse(str)
            End If
        End If
        If nullExcelDate.Equals(dbValue) Then
            dbValue = DBNull.Value
        End If
        Return dbValue

    End Function


    Public Overrides Function getValueFromXmlFile(ByVal fileValue As String) As Object

        Dim dbValue As Object = Nothing

        If fileValue = "" Then
            dbValue = DBNull.Value
        Else
            dbValue = DateTime.Parse(fileValue)
        End If

        Return dbValue
    End Function

    ''' <summary>
    ''' Writes the sortable "s" form, which DateTime.Parse in getValueFromXmlFile reads back; that
    ''' form carries no time zone offset.
    ''' </summary>
    Public Overrides Function setValueToXmlFile(ByVal databaseValue As Object) As String
        If IsDBNull(databaseValue) Then
            Return ""
        Else
            Return CDate(databaseValue).ToString("s")
        End If
    End Function

    ''' <summary>
    ''' Parsing uses the exact formats and the base class database culture, with surrounding
    ''' whitespace allowed; text matching none of the formats throws FormatException.
    ''' </summary>
    Public Overrides Function getValueFromMxApi(ByVal apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional RowValues As Dictionary(Of String, String) = Nothing) As Object
        Dim dbValue As Object = Nothing
        bAbmlRemoved = False
        If apiValue = "" Then
            dbValue = DBNull.Value
        Else
            dbValue = DateTime.ParseExact(apiValue, dateTimeFormats,
                                          m_DBCulture, DateTimeStyles.AllowWhiteSpaces)
        End If
        Return dbValue

    End Function


    Public Overrides Function setValueToMxApi(ByVal databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String
        bIsBlob = False
        bAddField = True
        Dim retVal As String = ""

        If databaseValue Is DBNull.Value Then
            retVal = ""
        Else
            ' The zzz part appends the local time zone's offset, such as "+01:00", after the time.
            ' DirectCast needs an actual Date, so any other type throws InvalidCastException.
            retVal = DirectCast(databaseValue, Date).ToString("yyyy-MM-dd HH:mm:ss zzz")
        End If

        Return retVal
    End Function

    Public Overrides Function getExcelDataType() As String
        Return "DateTime"
    End Function

End Class
