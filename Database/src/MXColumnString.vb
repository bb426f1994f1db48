' Defines a text column that limits length through its validators and editors, and cleans text
' read from Excel, XML files and the MxApi format. Building a validator also stores the length
' limit in MaxLength. Incoming values are stripped of ABML markup through EditorManager, and the
' ByRef bAbmlRemoved flag reports whether the returned text differs from the input. Outgoing
' values are written with ToString, except that XML output goes through FilterWriter.fixString.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports log4net

Public Class MXColumnString
    Inherits MXColumnWithLookup

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXColumnString))


    ''' <summary>
    ''' Does no setup of its own; the column keeps whatever defaults the base class gives it.
    ''' </summary>
    Public Sub New()
    End Sub

    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As MXColumn.DrifaceTypeEnum, ByVal TranslateColumnName As Boolean)
        MyBase.New(fieldName, GetType(String), drifaceType, TranslateColumnName)
    End Sub

    Private Sub New(ByVal source As MXColumnString)
        MyBase.New(source)
    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnString(Me)
    End Function

    Protected Overrides Function createValidator(ByVal ranges As System.Collections.Generic.List(Of Decimal()), ByVal bTreatAsString As Boolean) As IValidator
        ' Numeric ranges throw. The string RangeValidator is chained as the next validator of a
        ' LengthValidator, so both the length limit and the range apply.
        If Not bTreatAsString Then
            Throw New ApplicationException(Me.GetType().Name & " only supports strings in it's range validation. " & "column=" & ColumnName & "[" & ShortName & "]")
        End If

        Dim fieldValidator As IValidator = New RangeValidator(ranges, bTreatAsString)
        ' Keeps MaxLength in step with the limit the returned validator enforces.
        MaxLength = m_maxLength
        Return New LengthValidator(m_maxLength, fieldValidator)
    End Function

    Protected Overrides Function createValidator(ByVal maxLength As Integer, Optional ByVal nextValidator As IValidator = Nothing) As IValidator
        ' Records the limit in MaxLength before building the validator, so the length property
        ' matches what the validator checks.
        MaxLength = maxLength
        Return New LengthValidator(maxLength, nextValidator)
    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim repositoryItem As RepositoryItem = MyBase.createRepositoryItem()
        If repositoryItem IsNot Nothing Then
            Return repositoryItem
        End If
        Dim repositoryItemTextEdit As New RepositoryItemTextEdit
        ' Gives the text box the same character limit as the validator, so typing stops at the
        ' limit instead of failing validation later.
        repositoryItemTextEdit.MaxLength = m_maxLength
        Return repositoryItemTextEdit
    End Function

    Protected Overrides Function createEditingControl() As BaseEdit
        Dim editingControl As BaseEdit = MyBase.createEditingControl()
        If editingControl IsNot Nothing Then
            Return editingControl
        End If
        Dim editor As New TextEdit
        editor.Properties.MaxLength = m_maxLength
        Return editor
    End Function

    Protected Overrides Sub setGridColumnProperties(ByVal gridColumn As DevExpress.XtraGrid.Columns.GridColumn)
        With gridColumn
            .DisplayFormat.FormatType = FormatType.None
            .OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
            ' Cell buttons are shown at all times, not only when a cell is focused.
            .ShowButtonMode = ShowButtonModeEnum.ShowAlways
        End With
    End Sub

    Protected Overrides Function getValidationType() As MXColumn.ValidationTypeEnum
        Return MXColumn.ValidationTypeEnum.Text
    End Function

#Region "Import Export"
    Public Overrides Function getValueFromExcel(ByVal excelValue As Object, ByRef bAbmlRemoved As Boolean) As Object
        Dim result As Object = Nothing
        bAbmlRemoved = False
        ' Line breaks are replaced with spaces. When nothing changes, the original text is
        ' returned and the flag stays False; otherwise the stripped text is returned and the flag
        ' is set.
        Dim excelAbml As String = excelValue.ToString
        Dim noAbml As String = EditorManager.RemoveXMLABML(excelAbml, EditorManager.LineFeedReplacementEnum.Space)
        If noAbml = excelAbml Then
            result = excelAbml
        Else
            result = noAbml
            bAbmlRemoved = True
        End If
        Return result
    End Function

    Public Overrides Function getValueFromXmlFile(ByVal fileValue As String) As Object
        ' Runs fixString first, then removes markup while keeping line breaks as CRLF, unlike the
        ' Excel and API paths, which turn them into spaces. No removal flag is reported on this
        ' path.
        Return EditorManager.RemoveXMLABML(MXDatabase.FilterReader.fixString(fileValue), EditorManager.LineFeedReplacementEnum.CRLF)
    End Function

    Public Overrides Function setValueToXmlFile(ByVal databaseValue As Object) As String
        Return MXDatabase.FilterWriter.fixString(databaseValue.ToString)
    End Function

    Public Overrides Function getValueFromMxApi(ByVal apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional ByVal RowValues As Dictionary(Of String, String) = Nothing) As Object
        Dim result As Object = Nothing
        bAbmlRemoved = False
        ' The text is converted from ABML and then stripped, but it is compared with the raw
        ' apiValue. Any change from either step therefore sets bAbmlRemoved, even when
        ' ConvertFromABML alone changed the text.
        Dim noAbml As String = EditorManager.RemoveXMLABML(EditorManager.ConvertFromABML(apiValue), EditorManager.LineFeedReplacementEnum.Space)
        If noAbml = apiValue Then
            result = apiValue
        Else
            result = noAbml
            bAbmlRemoved = True
        End If
        Return result
    End Function

    Public Overrides Function setValueToMxApi(ByVal databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String
        bIsBlob = False
        ' Strings are always sent, empty ones included, and never as blobs.
        bAddField = True
        Return databaseValue.ToString
    End Function

    Public Overrides Function getExcelDataType() As String
        Return "String"
    End Function
#End Region

End Class
