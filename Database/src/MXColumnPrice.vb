' Defines a decimal column whose decimal places and mask follow the current culture's currency
' settings. When the base class supplies no editor, this class masks a grid text item or a form
' button editor, placing the currency sign by CurrencyPositivePattern. In grid items, short name
' PRW instead gets a plain numeric mask. Every editor built here sends value changes through
' Editor_EditValueChangingHelper, which the percentage column also uses, so column validation can
' reject a change before it is stored.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports System.Globalization
Imports System.Runtime.Remoting
Imports System.ComponentModel
Imports Localisation
Imports log4net
Imports GalleNix

Public Class MXColumnPrice
    Inherits MXColumnDecimal

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXColumnPrice))

    Public Shared Function getCurrencyDigits() As Integer
        ' Read from m_CurrentCulture's currency format; for example, a culture with two currency
        ' decimals gives 2. getNumberOfDecimalPlaces returns this value, so the masks use the same
        ' digit count.
        Return m_CurrentCulture.NumberFormat.CurrencyDecimalDigits()
    End Function

    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As MXColumn.DrifaceTypeEnum, ByVal TranslateColumnName As Boolean)
        MyBase.New(fieldName, drifaceType, TranslateColumnName)
    End Sub

    Private Sub New(ByVal source As MXColumnPrice)
        MyBase.New(source)
    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnPrice(Me)
    End Function

    Public Overrides Function getNumberOfDecimalPlaces() As Integer
        Return getCurrencyDigits()
    End Function

    Protected Overrides Function getNumberStyle() As System.Globalization.NumberStyles
        ' The Currency style accepts a currency symbol, group separators, a decimal point,
        ' parentheses and leading or trailing signs wherever the base parses with this style.
        Return NumberStyles.Currency
    End Function


    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim repositoryItem As RepositoryItem = MyBase.createRepositoryItem()
        If repositoryItem IsNot Nothing Then
            Return repositoryItem
        End If

        Dim numericRepositoryItem As New RepositoryItemTextEdit
        ' Only the grid item makes this exception for PRW. The form editor from
        ' createEditingControl still gets the currency mask.
        If m_ShortName = "PRW" Then
            SetUiPropertiesNumber(numericRepositoryItem, m_maxLength, getNumberOfDecimalPlaces())
            With numericRepositoryItem
                .Mask.EditMask = createEditMask(m_maxLength, getNumberOfDecimalPlaces())
            End With
            numericRepositoryItem.Name = "Numeric"
        Else
            SetUiPropertiesPrice(numericRepositoryItem, m_maxLength, getNumberOfDecimalPlaces())
            numericRepositoryItem.Name = "Price"
        End If

        AddHandler numericRepositoryItem.EditValueChanging, AddressOf Editor_EditValueChanging
        Return numericRepositoryItem
    End Function

    Protected Overrides Function createEditingControl() As BaseEdit
        Dim editingControl As BaseEdit = MyBase.createEditingControl()
        If editingControl IsNot Nothing Then
            Return editingControl
        End If
        Dim editor As New ButtonEdit
        SetUiPropertiesPrice(editor.Properties, m_maxLength, getNumberOfDecimalPlaces())
        ' The default buttons are cleared, so only the short names listed below show the "Price
        ' Banding" glyph button; all others have none.
        editor.Properties.Buttons.Clear() 'Remove all buttons
        Select Case ShortName
            Case "P1", "PB1", "PB2", "PB3", "P2FS"
                editor.Properties.Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, Translate.GetScreenText("Price Banding"), -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None)))
            Case Else
        End Select
        AddHandler editor.Properties.EditValueChanging, AddressOf Editor_EditValueChanging
        Return editor
    End Function

    Private Shared Sub SetUiPropertiesPrice(ByVal repositoryItem As RepositoryItemTextEdit, ByVal maxLen As Integer, ByVal numDecimalPlaces As Integer)
        SetUiPropertiesNumber(repositoryItem, maxLen, numDecimalPlaces)
        With repositoryItem
            .Mask.EditMask = createCurrencyMask(maxLen, numDecimalPlaces)
        End With
    End Sub

    ''' <summary>
    ''' Wraps the numeric mask with a "$" placed by CurrencyPositivePattern: 0 gives "$n", 1 gives
    ''' "n$", 2 gives "$ n" and 3 gives "n $". Any other pattern returns the numeric mask unchanged.
    ''' </summary>
    Private Shared Function createCurrencyMask(ByVal maxLen As Integer, ByVal numDecimalPlaces As Integer) As String
        Dim numberPattern As Integer = m_CurrentCulture.NumberFormat.CurrencyPositivePattern()
        createCurrencyMask = createEditMask(maxLen, numDecimalPlaces)
        Select Case numberPattern
            Case 0
                createCurrencyMask = "$" & createCurrencyMask

            Case 1
                createCurrencyMask &= "$"

            Case 2
                createCurrencyMask = "$ " & createCurrencyMask

            Case 3
                createCurrencyMask &= " $"

        End Select
    End Function

    Private Sub Editor_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs)
        Editor_EditValueChangingHelper(sender, e, Me)
    End Sub

    ''' <summary>
    ''' Shared by the price and percentage columns. A value that fails ValidateValue is logged at
    ''' trace level. In grid in-place editors, NewValue is set back to OldValue; in any other
    ''' editor, the change is cancelled.
    ''' </summary>
    Friend Overloads Shared Sub Editor_EditValueChangingHelper(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs, ByVal column As MXColumn)
        ' This placeholder is what gets logged if ValidateValue fails without setting a message.
        Dim errorMessage As String = "[None]"
        If Not column.ValidateValue(e.NewValue, errorMessage) Then
            Dim baseEdit As BaseEdit = CType(sender, BaseEdit)
            m_Logger.TraceFormat("Column={0} new value rejected value={1} error={2}", column.ShortName, Convert.ToString(e.NewValue), errorMessage)
            If baseEdit.InplaceType = DevExpress.XtraEditors.Controls.InplaceType.Grid Then
                e.NewValue = e.OldValue
            Else
                e.Cancel = True
            End If
        End If
    End Sub

End Class
