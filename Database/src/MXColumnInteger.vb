' Defines an Int64 column that builds its grid and form editors, validators and text conversions
' for XML files, the MxApi format and Excel. Both editor factories defer to the base class first
' and only build their own editor when it returns Nothing: a trackbar for the two slider short
' names, otherwise a masked text editor with no decimal places. Range validation accepts numeric
' ranges only. All conversions go through CLng, so API text and file text share one parsing path,
' and an empty API value becomes 0.
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports log4net

Public Class MXColumnInteger
    Inherits MXColumnWithLookup

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXColumnInteger))

    Public Sub New(ByVal fieldName As String, ByVal drifaceType As MXColumn.DrifaceTypeEnum, ByVal TranslateColumnName As Boolean)
        ' Passes Int64 to the base as the column's data type, so the values read back from files
        ' and the API are Long.
        MyBase.New(fieldName, GetType(Int64), drifaceType, TranslateColumnName)
    End Sub

    ''' <summary>
    ''' Copy constructor used only by Clone, which returns a new column built from this one.
    ''' </summary>
    Protected Sub New(ByVal source As MXColumnInteger)
        MyBase.New(source)
    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnInteger(Me)
    End Function

    Protected Overrides Function createValidator(ByVal maxLength As Integer, Optional ByVal nextValidator As IValidator = Nothing) As IValidator
        Return New LengthValidator(maxLength, nextValidator)
    End Function

    Protected Overrides Function createValidator(ByVal ranges As System.Collections.Generic.List(Of Decimal()), ByVal bTreatAsString As Boolean) As IValidator
        ' String ranges throw, with the type name, column name and short name in the message.
        ' Numeric ranges become a RangeValidator with its string flag off.
        If bTreatAsString Then
            Throw New ApplicationException(Me.GetType().Name & " does not support strings in it's range validation. " & "column=" & ColumnName & "[" & ShortName & "]")
        End If
        Return New RangeValidator(ranges, False)
    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        ' The base class's item takes precedence. Only when it returns Nothing does this column
        ' build a trackbar or a masked text item.
        Dim repositoryItem As RepositoryItem = MyBase.createRepositoryItem()
        If repositoryItem IsNot Nothing Then
            Return repositoryItem
        End If

        If isSliderControl() Then
            Dim repositoryTrackbarItem As New RepositoryItemTrackBar
            setupTackbarProperties(repositoryTrackbarItem)
            Return repositoryTrackbarItem
        Else
            Dim repositoryItemTextEdit As New RepositoryItemTextEdit
            SetUiPropertiesInteger(repositoryItemTextEdit, m_maxLength, 0)
            Return repositoryItemTextEdit
        End If
    End Function

    Protected Overrides Function createEditingControl() As BaseEdit
        ' Same precedence as createRepositoryItem. A standalone trackbar also gets Name and Tag on
        ' the control itself, not only on its properties.
        Dim editingControl As BaseEdit = MyBase.createEditingControl()
        If editingControl IsNot Nothing Then
            Return editingControl
        End If

        If isSliderControl() Then
            Dim trackBar As New TrackBarControl
            trackBar.Name = ShortName
            trackBar.Tag = ColumnName
            setupTackbarProperties(trackBar.Properties)
            Return trackBar
        Else
            Dim editor As New TextEdit
            SetUiPropertiesInteger(editor.Properties, m_maxLength, 0)
            Return editor
        End If
    End Function


    ''' <summary>
    ''' Reuses the decimal column's number setup, then overwrites the mask. The mask is always built
    ''' with 0 decimals, and numDecimalPlaces only reaches SetUiPropertiesNumber; both callers pass
    ''' 0.
    ''' </summary>
    Private Shared Sub SetUiPropertiesInteger(ByVal repositoryItem As RepositoryItemTextEdit, ByVal maxLen As Integer, ByVal numDecimalPlaces As Integer)
        MXColumnDecimal.SetUiPropertiesNumber(repositoryItem, maxLen, numDecimalPlaces)
        With repositoryItem
            .Mask.EditMask = MXColumnDecimal.createEditMask(maxLen, 0)
        End With
    End Sub

    Protected Overrides Sub setGridColumnProperties(ByVal gridColumn As DevExpress.XtraGrid.Columns.GridColumn)
        With gridColumn
            ' The grid's auto-filter row matches by substring rather than equality, and cells
            ' format as numbers.
            .OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
            .DisplayFormat.FormatType = FormatType.Numeric
        End With
    End Sub

    Private Sub setupTackbarProperties(ByVal trackBarProperties As RepositoryItemTrackBar)
        With trackBarProperties
            ' FirstRange needs at least two elements. For example, range {0, 100} gives labels 0,
            ' 50 and 100, and the slider is limited to 0–100.
            Dim range() As Decimal = FirstRange
            ' The midpoint is converted to Integer with VB's round-half-to-even. For example, {0,
            ' 5} gives 2.5, which becomes 2, while {0, 7} gives 3.5, which becomes 4.
            Dim middle As Integer = (range(0) + range(1)) / 2
            .Name = ShortName
            .Tag = ColumnName
            .Labels.Add(New TrackBarLabel(range(0), range(0)))
            .Labels.Add(New TrackBarLabel(middle, middle))
            .Labels.Add(New TrackBarLabel(range(1), range(1)))
            .Minimum = range(0)
            .Maximum = range(1)
            .ShowLabels = True
            .ShowValueToolTip = True
        End With
    End Sub

    ''' <summary>
    ''' Only these two short names get a slider. Every other integer column gets a text editor.
    ''' </summary>
    Private Function isSliderControl() As Boolean
        Select Case ShortName
            Case "MQS" ' TV volume
                Return True
            Case "XM.GENERAL.SPEAKER_VOLUME"
                Return True
            Case Else
                Return False
        End Select
    End Function

    Public Overrides Function getValueFromXmlFile(ByVal fileValue As String) As Object
        ' CLng parses with the current culture and rounds any fraction half-to-even, so "2.5"
        ' gives 2. Non-numeric text throws.
        Return CLng(fileValue)
    End Function

    Public Overrides Function setValueToXmlFile(ByVal databaseValue As Object) As String
        ' A fractional value is rounded by CLng before it is written, so 3.5 is written as "4".
        Return CLng(databaseValue).ToString
    End Function

    Public Overrides Function getValueFromMxApi(ByVal apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional ByVal RowValues As Dictionary(Of String, String) = Nothing) As Object
        ' Integers carry no markup, so the removal flag is always reset to False.
        bAbmlRemoved = False
        ' Blank API text is read as 0 instead of reaching CLng and failing, so a blank field
        ' arrives as zero rather than as an error.
        If apiValue = "" Then apiValue = "0"
        Return getValueFromXmlFile(apiValue)
    End Function

    Public Overrides Function setValueToMxApi(ByVal databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String
        bIsBlob = False
        ' Integer fields are always sent and never as blobs, even when the value is zero.
        bAddField = True
        Return setValueToXmlFile(databaseValue)
    End Function

    Public Overrides Function getExcelDataType() As String
        Return "Number"
    End Function

End Class
