' Defines a two-decimal column shown as a percentage: its editors get a numeric mask with " %%"
' appended. Each edit is checked through the price column's shared helper before it is accepted.
' Base-class editors take precedence, and the change handler is attached only to editors built
' here.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports log4net

Public Class MXColumnPercentage
    Inherits MXColumnDecimal

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXColumnPercentage))

    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As MXColumn.DrifaceTypeEnum, ByVal TranslateColumnName As Boolean)
        MyBase.New(fieldName, drifaceType, TranslateColumnName)
    End Sub

    Private Sub New(ByVal source As MXColumnPercentage)
        MyBase.New(source)
    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnPercentage(Me)
    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim repositoryItem As RepositoryItem = MyBase.createRepositoryItem()
        If repositoryItem IsNot Nothing Then
            Return repositoryItem
        End If
        Dim numericRepositoryItem As New RepositoryItemTextEdit
        SetUiPropertiesPercentage(numericRepositoryItem, m_maxLength, getNumberOfDecimalPlaces())
        numericRepositoryItem.Name = "Percentage"
        ' Attaching the handler here lets the column's own validators reject a keystroke in grid
        ' cells. An item supplied by the base class gets no such handler from this class.
        AddHandler numericRepositoryItem.EditValueChanging, AddressOf Editor_EditValueChanging
        Return numericRepositoryItem
    End Function

    Protected Overrides Function createEditingControl() As BaseEdit
        Dim editingControl As BaseEdit = MyBase.createEditingControl()
        If editingControl IsNot Nothing Then
            Return editingControl
        End If
        Dim editor As New TextEdit
        SetUiPropertiesPercentage(editor.Properties, m_maxLength, getNumberOfDecimalPlaces())
        AddHandler editor.Properties.EditValueChanging, AddressOf Editor_EditValueChanging
        Return editor
    End Function

    Private Shared Sub SetUiPropertiesPercentage(ByVal repositoryItem As RepositoryItemTextEdit, ByVal maxLen As Integer, ByVal numDecimalPlaces As Integer)
        SetUiPropertiesNumber(repositoryItem, maxLen, numDecimalPlaces)
        With repositoryItem
            ' The suffix follows the mask from createEditMask, so the same digit and decimal
            ' limits apply as in plain numeric columns.
            .Mask.EditMask = createEditMask(maxLen, numDecimalPlaces) & " %%"
        End With
    End Sub

    Public Overrides Function getNumberOfDecimalPlaces() As Integer
        Return 2
    End Function

    Private Sub Editor_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs)
        ' Passes this column to the shared helper, so its own ValidateValue decides. A rejected
        ' grid value is reverted and a rejected standalone edit is cancelled.
        MXColumnPrice.Editor_EditValueChangingHelper(sender, e, Me)
    End Sub

End Class
