' Defines a decimal column fixed at two decimal places that builds a masked numeric text editor
' for grid cells and forms. Both factories defer to the base class first and only build their own
' text editor when the base returns Nothing.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Public Class MXColumnNumeric2DP
    Inherits MXColumnDecimal

    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As MXColumn.DrifaceTypeEnum, ByVal TranslateColumnName As Boolean)
        MyBase.New(fieldName, drifaceType, TranslateColumnName)
    End Sub

    Private Sub New(ByVal source As MXColumnNumeric2DP)
        MyBase.New(source)
    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnNumeric2DP(Me)
    End Function

    Public Overrides Function getNumberOfDecimalPlaces() As Integer
        ' Fixed at 2 whatever the culture, unlike the price column, which follows the culture's
        ' currency digits.
        Return 2
    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim repositoryItem As RepositoryItem = MyBase.createRepositoryItem()
        If repositoryItem IsNot Nothing Then
            Return repositoryItem
        End If
        Dim numericRepositoryItem As New RepositoryItemTextEdit
        SetUiProperties(numericRepositoryItem, m_maxLength, getNumberOfDecimalPlaces())
        numericRepositoryItem.Name = "Numeric"
        Return numericRepositoryItem
    End Function

    Protected Overrides Function createEditingControl() As BaseEdit
        Dim editingControl As BaseEdit = MyBase.createEditingControl()
        If editingControl IsNot Nothing Then
            Return editingControl
        End If
        Dim editor As New TextEdit
        SetUiProperties(editor.Properties, m_maxLength, getNumberOfDecimalPlaces())
        Return editor
    End Function

    ''' <summary>
    ''' The mask is built from getNumberOfDecimalPlaces rather than numDecimalPlaces. Both callers
    ''' pass that same value, so the number setup and the mask agree.
    ''' </summary>
    Private Sub SetUiProperties(ByVal repositoryItem As RepositoryItemTextEdit, ByVal maxLen As Integer, ByVal numDecimalPlaces As Integer)
        SetUiPropertiesNumber(repositoryItem, maxLen, numDecimalPlaces)
        With repositoryItem
            .Mask.EditMask = createEditMask(maxLen, getNumberOfDecimalPlaces())
        End With
    End Sub

End Class
