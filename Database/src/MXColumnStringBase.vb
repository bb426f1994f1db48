' Supplies the shared behaviour for string-valued columns. The constructor fixes the value type to
' String, and the length validator records the maximum length. Grid editors and standalone editors
' are plain text boxes limited to that length, unless the base column already supplies one. Values
' pass through the filter fixString helpers on their way to and from XML files, and go to and from
' the API unchanged.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports log4net

Public MustInherit Class MXColumnStringBase
    Inherits MXColumn


    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXColumnStringBase))
    Protected Sub New()

    End Sub
    ''' <summary>
    ''' Passes GetType(String) as the column type, so every subclass stores text whatever its
    ''' drifaceType.
    ''' </summary>
    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As DrifaceTypeEnum, ByVal TranslateColumnName As Boolean)
        MyBase.New(fieldName, GetType(String), drifaceType, TranslateColumnName)

    End Sub

    Protected Sub New(ByVal source As MXColumnStringBase)
        MyBase.New(source)


    End Sub

    ''' <summary>
    ''' Stores the limit in MaxLength before building the validator, so editors built afterwards can
    ''' use it; nextValidator may be Nothing.
    ''' </summary>
    Protected Overrides Function createValidator(ByVal maxLength As Integer, Optional ByVal nextValidator As IValidator = Nothing) As IValidator
        Me.MaxLength = maxLength
        Return New LengthValidator(maxLength, nextValidator)

    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim textItem As RepositoryItemTextEdit
        ' The base column gets first choice, and a plain text box is built only when it returns
        ' Nothing.
        Dim item As RepositoryItem = MyBase.createRepositoryItem()
        If item IsNot Nothing Then
            Return item
        End If
        textItem = New RepositoryItemTextEdit
        With textItem
            .MaxLength = m_maxLength
        End With
        Return textItem
    End Function


    Protected Overrides Function createEditingControl() As BaseEdit
        ' Uses the same order as createRepositoryItem, so an editor supplied by the base class
        ' wins.
        Dim editor As BaseEdit = MyBase.createEditingControl()
        If editor IsNot Nothing Then
            Return editor
        End If

        Dim textBox As TextEdit = New TextEdit
        With textBox
            .Properties.MaxLength = m_maxLength
        End With
        Return textBox
    End Function

    ''' <summary>
    ''' Strings get no display formatting, the auto filter row matches any cell that contains the
    ''' typed text, and editor buttons stay visible even in unfocused cells.
    ''' </summary>
    Protected Overrides Sub setGridColumnProperties(ByVal gridColumn As GridColumn)
        With gridColumn
            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.None
            .OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
            .ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        End With
    End Sub

    Protected Overrides Function getValidationType() As ValidationTypeEnum
        Return ValidationTypeEnum.Text
    End Function

    Public Overrides Function getValueFromXmlFile(ByVal fileValue As String) As Object
        Return MXDatabase.FilterReader.fixString(fileValue)
    End Function

    Public Overrides Function setValueToXmlFile(ByVal databaseValue As Object) As String
        ' databaseValue must not be Nothing, since ToString is called on it.
        Return MXDatabase.FilterWriter.fixString(databaseValue.ToString())
    End Function

    Public Overrides Function getValueFromMxApi(ByVal apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional ByVal RowValues As Dictionary(Of String, String) = Nothing) As Object
        bAbmlRemoved = False
        Return apiValue
    End Function

    Public Overrides Function setValueToMxApi(ByVal databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String
        ' String values are never sent as blobs, and the field is always included.
        bIsBlob = False
        bAddField = True
        Return databaseValue.ToString()
    End Function

    Public Overrides Function getExcelDataType() As String
        Return "String"
    End Function

End Class
