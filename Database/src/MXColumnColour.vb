' Maps an integer colour column between three forms: the stored ARGB value, the Win32 colour value
' used by the MX API, and integer text in XML files. It also supplies DevExpress colour editors
' for the column. For a repository item or editing control, the base class is asked first, and a
' colour editor is built only when it returns Nothing.
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns

Public Class MXColumnColour
    Inherits MXColumn

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXColumnColour))

    ''' <summary>
    ''' The column's data type is fixed as Int32 so the ARGB value can be stored directly;
    ''' StoreColorAsInteger on both editors keeps edited values in that same integer form.
    ''' </summary>
    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As MXColumn.DrifaceTypeEnum, TranslateColumnName As Boolean)
        MyBase.New(fieldName, GetType(Int32), drifaceType, TranslateColumnName)
    End Sub

    Private Sub New(ByVal source As MXColumnColour)
        MyBase.New(source)
    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnColour(Me)
    End Function

    ''' <summary>
    ''' Range validation is numeric only; asking for string-based ranges raises an
    ''' ApplicationException that names the column and its short name.
    ''' </summary>
    Protected Overrides Function createValidator(ByVal ranges As System.Collections.Generic.List(Of Decimal()), ByVal bTreatAsString As Boolean) As IValidator
        If bTreatAsString Then
            Throw New ApplicationException(Me.GetType().Name & " does not support strings in it's range validation. column=" & ColumnName & "[" & ShortName & "]")
        End If
        Return New ColourValidator(ranges)
    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim repItem As RepositoryItem = MyBase.createRepositoryItem()
        If repItem Is Nothing Then
            Dim colorEdit As New RepositoryItemColorEdit
            colorEdit.StoreColorAsInteger = True
            colorEdit.MaxLength = m_maxLength
            repItem = colorEdit
        End If
        Return repItem
    End Function

    Protected Overrides Function createEditingControl() As BaseEdit
        Dim editControl As BaseEdit = MyBase.createEditingControl()

        If editControl Is Nothing Then
            Dim dateEdit As New ColorEdit
            dateEdit.Properties.StoreColorAsInteger = True
            dateEdit.Properties.MaxLength = m_maxLength
            editControl = dateEdit
        End If

        Return editControl
    End Function

    Protected Overrides Sub setGridColumnProperties(ByVal gridColumn As GridColumn)
        With gridColumn
            .OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        End With
    End Sub

    ''' <summary>
    ''' XML files hold the stored ARGB integer unchanged, so no colour conversion happens here or in
    ''' setValueToXmlFile; non-numeric text makes CInt throw.
    ''' </summary>
    Public Overrides Function getValueFromXmlFile(ByVal fileValue As String) As Object
        Return CInt(fileValue)
    End Function

    Public Overrides Function setValueToXmlFile(ByVal databaseValue As Object) As String
        Return CInt(databaseValue).ToString()
    End Function


    ''' <summary>
    ''' The API sends a Win32 colour value with red in the low byte; it is turned into a Color and
    ''' then into an ARGB integer. An empty value is read as 0, which is black.
    ''' </summary>
    Public Overrides Function getValueFromMxApi(ByVal apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional ByVal RowValues As Dictionary(Of String, String) = Nothing) As Object
        bAbmlRemoved = False
        If apiValue = "" Then
            apiValue = "0"
        End If
        Dim color As Color = ColorTranslator.FromWin32(CInt(apiValue))
        Return color.ToArgb
    End Function

    ''' <summary>
    ''' Reverses getValueFromMxApi: the stored ARGB integer becomes a Color and then a Win32 value,
    ''' which drops the alpha channel.
    ''' </summary>
    Public Overrides Function setValueToMxApi(ByVal databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String
        bIsBlob = False
        bAddField = True
        Dim color As Color = Color.FromArgb(CInt(databaseValue))
        Dim colorAsMxApiValue = ColorTranslator.ToWin32(color)
        Return colorAsMxApiValue.ToString()
    End Function

    Public Overrides Function getExcelDataType() As String
        Return "Number"
    End Function

End Class
