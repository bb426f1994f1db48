' Adds an optional multi-line editor to the string column, chosen once at construction. When the
' flag is set, grid cells and standalone editors become button edits whose text is not typed
' directly. A button click, Enter or a double-click opens EditorManager.LaunchTextEditor, and the
' result is written back into the editor. Displayed text passes through
' EditorManager.RemoveXMLABML. Whichever editor is used, API values are converted with
' ConvertFromABML and ConvertToABML.
Imports DevExpress.XtraEditors.Repository
Imports log4net
Imports GalleNix
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Public Class MXColumnText
    Inherits MXColumnStringBase
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXColumnText))
    ''' <summary>
    ''' Fixed at construction and copied by the private copy constructor, so a Clone builds the same
    ''' kind of editor.
    ''' </summary>
    Private ReadOnly m_bUsesAbmlTextEditor As Boolean

    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As DrifaceTypeEnum, ByVal bUsesAbmlTextEditor As Boolean, ByVal TranslateColumnName As Boolean)
        MyBase.New(fieldName, drifaceType, TranslateColumnName)
        m_bUsesAbmlTextEditor = bUsesAbmlTextEditor
    End Sub


    Private Sub New(ByVal source As MXColumnText)
        MyBase.New(source)
        m_bUsesAbmlTextEditor = source.m_bUsesAbmlTextEditor
    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnText(Me)
    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        ' With the flag off, the plain text box from the base class is used instead.
        If m_bUsesAbmlTextEditor Then
            Dim item As RepositoryItem = New RepositoryItemButtonEdit
            SetUiPropertiesText(item)
            CType(item, RepositoryItemButtonEdit).MaxLength = m_maxLength
            item.Name = "TextEditor"
            Return item
        Else
            Return MyBase.createRepositoryItem()
        End If

    End Function

    Protected Overrides Function createEditingControl() As BaseEdit
        If m_bUsesAbmlTextEditor Then
            Dim editor As New MultiLineButtonEdit
            SetUiPropertiesText(editor.Properties)
            editor.Properties.MaxLength = m_maxLength
            Return editor
        Else
            Return MyBase.createEditingControl()
        End If

    End Function


    Private Sub SetUiPropertiesText(ByVal repositoryItem As RepositoryItemButtonEdit)
        With repositoryItem
            ' HideTextEditor stops keystrokes from editing the box, so changes come through the
            ' handlers attached below.
            .TextEditStyle = TextEditStyles.HideTextEditor

            ' Handlers are attached to each newly created item, so every grid column or editor
            ' instance gets its own set.
            AddHandler .CustomDisplayText, AddressOf Editor_CustomDisplayText_RemoveABML
            AddHandler .ButtonClick, (AddressOf EditText_TextEditor)
            AddHandler .KeyDown, AddressOf EnterPressed_TextEditor
            AddHandler .DoubleClick, (AddressOf DoubleClicked_TextEditor)

        End With
    End Sub

    Public Overrides Function getValueFromMxApi(ByVal apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional ByVal RowValues As Dictionary(Of String, String) = Nothing) As Object
        'don't want to break binary compatibly by deleting this override right now, but need to keep this function
        'in sync with the one in the base class
        bAbmlRemoved = False
        ' Unlike the base version, the API value is passed through ConvertFromABML, while
        ' bAbmlRemoved is still reported False.
        Return EditorManager.ConvertFromABML(apiValue)
    End Function

    Public Overrides Function setValueToMxApi(ByVal databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String
        bIsBlob = False
        bAddField = True
        Return EditorManager.ConvertToABML(databaseValue.ToString())
    End Function

    Public Sub EnterPressed_TextEditor(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        ' Other keys are ignored. MaxLength bounds the edited text, and the returned value
        ' replaces EditValue.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Dim obj As BaseEdit = DirectCast(sender, BaseEdit)
            obj.EditValue = EditorManager.LaunchTextEditor(obj.Name, Convert.ToString(obj.EditValue), False, MaxLength, 0, 0, False)
        End If
    End Sub

    Public Sub EditText_TextEditor(sender As Object, e As ButtonPressedEventArgs)
        Dim obj As BaseEdit = DirectCast(sender, BaseEdit)
        obj.EditValue = EditorManager.LaunchTextEditor(obj.Name, Convert.ToString(obj.EditValue), False, MaxLength, 0, 0, False)
    End Sub

    Public Sub DoubleClicked_TextEditor(sender As Object, e As System.EventArgs)
        Dim obj As BaseEdit = DirectCast(sender, BaseEdit)
        obj.EditValue = EditorManager.LaunchTextEditor(obj.Name, Convert.ToString(obj.EditValue), False, MaxLength, 0, 0, False)
    End Sub
    ''' <summary>
    ''' Shared, so it holds no per-column state. An empty display text is left as it is; any other
    ''' text is passed through RemoveXMLABML with CRLF line feed replacement.
    ''' </summary>
    Public Shared Sub Editor_CustomDisplayText_RemoveABML(ByVal sender As Object, ByVal e As CustomDisplayTextEventArgs)
        If e.DisplayText <> "" Then
            e.DisplayText = EditorManager.RemoveXMLABML(e.DisplayText, EditorManager.LineFeedReplacementEnum.CRLF)
        End If
    End Sub


End Class
