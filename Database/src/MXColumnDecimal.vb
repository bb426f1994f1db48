' Base for fixed-point decimal columns whose number of decimal places comes from each subclass
' through getNumberOfDecimalPlaces. Excel and XML values travel as ordinary decimal numbers. The
' MX API carries them as scaled integers: ParseDecimal divides by ten to the power of the places
' on input, and setDecimalValueToMxApi multiplies by it on output. Shared helpers build numeric
' edit masks and editor settings for DevExpress controls.
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns

Public MustInherit Class MXColumnDecimal
    Inherits MXColumn

    Public MustOverride Function getNumberOfDecimalPlaces() As Integer

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXColumnDecimal))



    Protected Sub New(ByVal fieldName As String, drifaceType As DrifaceTypeEnum, TranslateColumnName As Boolean)
        MyBase.New(fieldName, GetType(Decimal), drifaceType, TranslateColumnName)
    End Sub

    Protected Sub New(ByVal source As MXColumnDecimal)
        MyBase.New(source)
    End Sub


    Protected Overrides Function createValidator(ByVal ranges As System.Collections.Generic.List(Of Decimal()), ByVal bTreatAsString As Boolean) As IValidator
        If bTreatAsString Then
            Throw New ApplicationException(Me.GetType().Name & " does not support strings in it's range validation. column=" & ColumnName & "[" & ShortName & "]")
        End If
        Return New RangeValidator(ranges,
                                  False)
    End Function

    Protected Overrides Sub setGridColumnProperties(ByVal gridColumn As GridColumn)
        With gridColumn
            .OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        End With
    End Sub

    ''' <summary>
    ''' Subclasses can override this to change which text getValueFromExcel accepts; the default
    ''' allows surrounding whitespace, a sign, thousands separators and a decimal point.
    ''' </summary>
    Protected Overridable Function getNumberStyle() As System.Globalization.NumberStyles
        Return System.Globalization.NumberStyles.Number
    End Function


    ''' <summary>
    ''' Decimal and Double cells are converted directly, and other values are parsed as text, with
    ''' an empty string taken as 0. The result is rounded to the column's places with
    ''' Decimal.Round's default banker's rounding, so with two places 2.345 becomes 2.34 and 2.355
    ''' becomes 2.36.
    ''' </summary>
    Public Overrides Function getValueFromExcel(ByVal excelValue As Object, ByRef bAbmlRemoved As Boolean) As Object
        Dim dbValue As Object = Nothing
        bAbmlRemoved = False
        Dim doubleValue As Decimal = 0D
        If TypeOf excelValue Is Decimal Then
            doubleValue = CDec(excelValue)
        ElseIf TypeOf excelValue Is Double Then
            doubleValue = CDec(CDbl(excelValue))
        Else
            Dim strValue As String = excelValue.ToString
            If strValue = "" Then
                strValue = "0"
            End If
            doubleValue = Decimal.Parse(strValue, getNumberStyle)
        End If
        dbValue = Decimal.Round(doubleValue, getNumberOfDecimalPlaces)
        Return dbValue

    End Function


    Public Overrides Function setValueToExcel(ByVal databaseValue As Object, ByRef record As DataRow) As String
        If databaseValue Is DBNull.Value Then
            Return ""
        Else
            Dim num As Integer = getNumberOfDecimalPlaces()

            ' Places above six are formatted with no decimals; otherwise, for example, three
            ' places turn 1.5 into "1.500" in the database culture.
            If num > 6 Then
                num = 0
            End If
            Dim dbValue As Decimal
            Dim fmt As String = "f" & num
            dbValue = CDec(databaseValue)
            Return dbValue.ToString(fmt, m_DBCulture)
        End If
    End Function

    ''' <summary>
    ''' Badly formatted text yields Nothing instead of throwing; other exceptions, such as overflow,
    ''' still propagate.
    ''' </summary>
    Public Overrides Function getValueFromXmlFile(ByVal fileValue As String) As Object
        Try
            Return Decimal.Parse(fileValue, m_DBNumberInfo)
        Catch ex As FormatException
            Return Nothing
        End Try
    End Function

    Public Overrides Function setValueToXmlFile(ByVal databaseValue As Object) As String
        Dim num As Decimal = CDec(databaseValue)
        Return num.ToString(m_DBNumberInfo)
    End Function


    ''' <summary>
    ''' An empty API value is read as 0 before scaling.
    ''' </summary>
    Public Overrides Function getValueFromMxApi(ByVal apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional ByVal RowValues As Dictionary(Of String, String) = Nothing) As Object
        bAbmlRemoved = False
        If apiValue = "" Then
            apiValue = "0"
        End If
        Return ParseDecimal(apiValue, getNumberOfDecimalPlaces())
    End Function

    ''' <summary>
    ''' The API sends an integer with the decimal point removed; dividing by 10^DP restores it, so
    ''' "12345" with two places gives 123.45.
    ''' </summary>
    Public Function ParseDecimal(ByVal apiValue As String, DP As Integer) As Decimal
        Dim num As Decimal = Decimal.Parse(apiValue, m_DBNumberInfo)
        num /= CDec(10 ^ DP)
        Return num
    End Function

    Public Overrides Function setValueToMxApi(ByVal databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String
        bIsBlob = False
        bAddField = True
        Dim setOfDigits As String
        setOfDigits = setDecimalValueToMxApi(databaseValue, getNumberOfDecimalPlaces)
        Return setOfDigits
    End Function

    ''' <summary>
    ''' Decimals are scaled to whole numbers, so 123.45 with two places becomes "12345". Other
    ''' values are split as text on the current culture's separator, the fraction is zero-padded or
    ''' cut to the places, and the pieces are joined: "12.3" gives "1230" and "12.345" gives "1234".
    ''' An empty string becomes "0".
    ''' </summary>
    Private Function setDecimalValueToMxApi(ByVal databaseValue As Object, numberOfDecimalPlaces As Integer) As String
        Dim d As Decimal
        If TypeOf databaseValue Is Decimal Then
            d = CDec(databaseValue) * CDec(10 ^ numberOfDecimalPlaces) ' Remove the decimal place
            Return d.ToString("F0", CultureInfo.InvariantCulture)
        Else
            Dim str As String = databaseValue.ToString()
            Dim sp() As String = str.Split(CChar(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator))
            If sp.Length = 1 AndAlso sp(0).Length = 0 Then
                sp(0) = "0"
            ElseIf sp.Length > 1 Then
                While sp(1).Length < numberOfDecimalPlaces
                    sp(1) = sp(1) & "0"
                End While
                If sp(1).Length > numberOfDecimalPlaces Then
                    sp(1) = sp(1).Substring(0, numberOfDecimalPlaces)
                End If
            End If
            Dim s As String = ""
            For Each part In sp
                s &= part
            Next
            Return s

        End If

    End Function

    ''' <summary>
    ''' Left-pads with zeros to numberOfDigits characters, then puts a point before the last
    ''' numberOfDigits characters, so (3, "5") gives ".005" and (3, "12345") gives "12.345".
    ''' </summary>
    Protected Function PadToLengthAndInsertDecimalPoint(ByVal numberOfDigits As Integer, ByVal apiValue As String) As String

        ' Pad it with zeros so that the total length is "numberOfDigits"
        If apiValue.Length < numberOfDigits Then
            Dim zeros = New String("0"c, numberOfDigits - apiValue.Length)
            apiValue = zeros & apiValue
        End If

        ' move the decimal place the correct number of digits
        apiValue = apiValue.Insert(apiValue.Length - numberOfDigits, ".")
        Return apiValue
    End Function

    ''' <summary>
    ''' Sets culture-aware numeric display format, edit format and mask type on a text editor item;
    ''' the mask text itself is not set here.
    ''' </summary>
    Public Shared Sub SetUiPropertiesNumber(ByVal repositoryItem As RepositoryItemTextEdit, ByVal maxLen As Integer, ByVal numDecimalPlaces As Integer)
        With repositoryItem
            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Mask.BeepOnError = True
            .Mask.Culture = CultureInfo.CurrentCulture
            .Mask.MaskType = MaskType.Numeric
            .Mask.UseMaskAsDisplayFormat = True
            ' The decimal separator needs one extra character, so MaxLength is maxLen + 1 when
            ' there are decimal places.
            .MaxLength = CInt(IIf((numDecimalPlaces > 0), maxLen + 1, maxLen))

        End With
    End Sub

    ''' <summary>
    ''' Builds a numeric mask of maxLen digits that always shows the units digit. Five digits with
    ''' two places give "##0.00", three digits that are all decimals give "\0.000" with a literal
    ''' zero before the point, and four digits with no places give "###0".
    ''' </summary>
    Public Shared Function createEditMask(maxLen As Integer, numDecimalPlaces As Integer) As String
        If numDecimalPlaces > 0 Then
            If maxLen = numDecimalPlaces Then
                Dim numZeros As String = New String("0"c, numDecimalPlaces)
                Return "\0." & numZeros
            Else
                Dim dec As String = New String("0"c, numDecimalPlaces)
                Dim int As String = New String("#"c, maxLen - 1 - numDecimalPlaces)
                Return int & "0." & dec
            End If
        Else
            Dim int As String = New String("#"c, maxLen - 1)
            Return int & "0"
        End If
    End Function

    Public Overrides Function getExcelDataType() As String
        Return "Number"
    End Function

End Class
