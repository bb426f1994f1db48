''' <summary>
''' Collects an ID, a name and type-specific options for a keyboard or label design that is being
''' created, copied, imported or renumbered, and hands them back through read-only properties after
''' the modal dialog closes. Callers use the ShowDialog overload, which stores the project, type,
''' action and source ID in fields, shapes the layout for the capability type, pre-fills the ID and
''' name, and then shows the form. Edit handlers keep the Ok button's enabled state in step with the
''' fields. The FormClosing handler checks the chosen ID against the project's existing designs and
''' cancels the close on any rejection. Stationery and printer lists come from files under the
''' project location and are rebuilt after their editors are launched.
''' </summary>
Public Class DialogNewDesign
    ''' <summary>
    ''' Named after the declaring type; only the two combo-button handlers write to it, from their
    ''' catch blocks.
    ''' </summary>
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(System.Convert.
                                                                                       ToString(Reflection.MethodBase.GetCurrentMethod().DeclaringType))

    Public Enum ActionEnum
        CreateNew
        Copying
        Importing
        ChangeID
    End Enum

    Private m_Type As Database.ICapabilityFile.CapabilityType
    Private m_Action As ActionEnum
    Private m_project As Project

    ''' <summary>
    ''' ID of the design being copied, imported or renumbered; FormClosing compares the typed ID
    ''' against it.
    ''' </summary>
    Private m_SourceID As Integer

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        GetScreenTexts()
    End Sub

    ''' <summary>
    ''' ID, Name and the type-specific arguments are all optional. StationeryName and PrinterCapFile
    ''' only matter for labels, and DynamicKeyboardType and KeyboardType only matter for keyboards.
    ''' The return value is the form's DialogResult, and callers read the properties below
    ''' afterwards.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal project As Project,
                                         ByVal owner As System.Windows.Forms.IWin32Window,
                                         ByVal Type As Database.ICapabilityFile.CapabilityType,
                                         ByVal Action As ActionEnum,
                                         Optional ByVal ID As Integer = 0,
                                         Optional ByVal Name As String = "",
                                         Optional ByVal StationeryName As String = "",
                                         Optional ByVal PrinterCapFile As String = "",
                                         Optional ByVal DynamicKeyboardType As String = Nothing,
                                         Optional ByVal KeyboardType As String = Nothing) As DialogResult
        ' These fields are assigned before any control text is set, because GetStationery,
        ' GetPrinters and the EditValueChanged handler read m_project, m_Type and m_Action as soon
        ' as texts change.
        m_Type = Type
        m_Action = Action
        m_SourceID = ID
        m_project = project

        'Based on type, reasonable to assume that only design file has a name
        Select Case m_Type
            Case Database.ICapabilityFile.CapabilityType.Keyboard
                ' The mask and the length together allow up to three digits, so keyboard IDs run
                ' from 0 to 999.
                TextEdit_ID.Properties.Mask.EditMask = "##0"
                TextEdit_ID.Properties.MaxLength = 3

                'Design-specific stuff
                LayoutControlItem_Stationery.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutControlItem_Printer.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

                'Show combobox of all dynamic kb types
                If (Action = ActionEnum.CreateNew Or Action = ActionEnum.ChangeID) And (KeyboardType = "60" Or KeyboardType = "62") Then
                    Size = New Size(308, 149)
                    'Add combobox of enabled dynamic types
                    'To add new types, you must open dll file in IL disassembler, and correct the .enum to BYTE from INT32
                    'Then, add to list.
                    For Each item In [Enum].GetValues(GetType(DynamicKeyboardType))
                        ComboBoxEdit_DynamicKeyboardType.Properties.Items.Add(item)

                        ' If item is the input then select it. (CopyingMultiple)
                        If DynamicKeyboardType IsNot Nothing Then

                            If item.ToString().ToLowerInvariant() = DynamicKeyboardType.ToLowerInvariant() Then
                                ComboBoxEdit_DynamicKeyboardType.SelectedItem = item

                            End If
                        End If
                    Next
                    ' This runs when there is no match or no caller value. It picks index 1, which
                    ' is the second value in the order [Enum].GetValues returns.
                    If ComboBoxEdit_DynamicKeyboardType.SelectedItem Is Nothing Then 'else default to group
                        ComboBoxEdit_DynamicKeyboardType.SelectedIndex = 1
                    End If
                Else
                    LayoutControlItem_DynamicKeyboardType.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    Size = New Size(308, 125)
                End If


            Case Database.ICapabilityFile.CapabilityType.Label
                ' Label IDs are limited to two digits, so they run from 0 to 99.
                TextEdit_ID.Properties.Mask.EditMask = "#0"
                TextEdit_ID.Properties.MaxLength = 2
                Size = New Size(308, 170)
                LayoutControlItem_Stationery.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutControlItem_Printer.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutControlItem_DynamicKeyboardType.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

                ' Passing an empty string asks for the first entry. A caller-supplied stationery
                ' name then replaces it through Text.
                GetStationery("")
                If StationeryName <> "" Then ComboBoxEdit_Stationery.Text = StationeryName

                ' Combo entries hold printer file names without extension, so a caller path such
                ' as "...\Printers\Printer1.xml" is cut down to "Printer1" to match. PrinterType
                ' rebuilds the full path later.
                GetPrinters("")
                If PrinterCapFile <> "" Then ComboBoxEdit_PrinterType.Text = IO.Path.GetFileNameWithoutExtension(PrinterCapFile)

            Case Else
                TextEdit_ID.Properties.Mask.EditMask = "##0"
                TextEdit_ID.Properties.MaxLength = 3
                Size = New Size(308, 130)
        End Select

        'Div dialog into copy and non-copy
        If Action <> ActionEnum.ChangeID Then GetNextAvailableID() Else TextEdit_ID.Text = ID

        'Enable the Ok button if we are either copying, importing or changing id
        If m_Action <> ActionEnum.CreateNew Then SimpleButton_Ok.Enabled = True

        'Preset the ID textbox if we are importing
        If m_Action = ActionEnum.Importing Then TextEdit_ID.Text = ID

        ' Setting the name raises EditValueChanged when the text changes, which re-evaluates the
        ' Ok button for every action except copying.
        TextEdit_Name.Text = Name

        ' The ID box gets the initial focus so the suggested or preset ID can be typed over
        ' straight away.
        TextEdit_ID.Focus()

        ' The form is not disposed here, so its controls are still readable through the properties
        ' once this returns.
        Return MyBase.ShowDialog(owner)

    End Function

    ''' <summary>
    ''' Validation only runs when the dialog is closing with OK. Each failed check shows a message
    ''' and sets e.Cancel, which keeps the dialog open with the user's entries intact.
    ''' </summary>
    Private Sub FormNewDesign_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim NumResults As Integer

        If DialogResult.OK = Me.DialogResult Then
            'Assume that a name is a given, since is a must for all designs
            If String.IsNullOrWhiteSpace(TextEdit_Name.Text) Then
                GalleNix.ABMessageBox.Show("A name must be specified", "Invalid name",
                                  MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
                Exit Sub
            End If

            'If copying, then the current design cannot be copied onto itself
            If m_Action = ActionEnum.Copying Then
                If String.IsNullOrWhiteSpace(TextEdit_ID.Text) Then
                    GalleNix.ABMessageBox.Show("An ID must be specified", "Invalid ID",
                                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                    Exit Sub
                End If
                ' For example, copying design 5 and leaving the ID as 5 is rejected here. The ID
                ' mask limits the text to digits, which is what CDbl converts.
                If CDbl(TextEdit_ID.Text) = m_SourceID Then
                    GalleNix.ABMessageBox.Show("The ID entered is the same as the source design. Please provide another", "Invalid ID",
                                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            'Design-specific stuff
            If m_Type = Database.ICapabilityFile.CapabilityType.Label Then
                ' Counts the project's label designs whose ID equals the typed one. The cast to
                ' DesignFileBase gives access to ID. Focusing and selecting the box means a
                ' rejected ID can be retyped at once. For any other type NumResults stays 0, so no
                ' duplicate check runs.
                NumResults = m_project.LabelDesigns.[Select](Function(designs) DirectCast(designs, DesignFileBase)).
                            Where(Function(designs) designs.ID = CDbl(TextEdit_ID.Text)).Count()
                TextEdit_ID.Focus()
                TextEdit_ID.SelectAll()
            ElseIf m_Type = Database.ICapabilityFile.CapabilityType.Keyboard Then
                NumResults = m_project.KeyboardDesigns.[Select](Function(designs) DirectCast(designs, DesignFileBase)).
                            Where(Function(designs) designs.ID = CDbl(TextEdit_ID.Text)).Count()
                TextEdit_ID.Focus()
                TextEdit_ID.SelectAll()
            End If

            'If something exists already with that ID then cannot add
            'With one exception - copying onto an existing file (we check for overwrite later)
            If NumResults > 0 Then
                If m_Action <> ActionEnum.Copying Then
                    ' When renumbering, a match on the design's own ID passes: renumbering 7 to 7
                    ' finds one design but is accepted, while 7 to an existing 8 is refused.
                    ' Importing onto an existing ID falls through this test without a message.
                    If (m_Action = ActionEnum.ChangeID And m_SourceID <> CDbl(TextEdit_ID.Text)) Or
                       (m_Action = ActionEnum.CreateNew) Then
                        GalleNix.ABMessageBox.Show("A design already exists with this ID. Please provide another", "Duplicate ID",
                                          MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        e.Cancel = True
                        Exit Sub
                    End If
                Else
                    ' When copying onto an existing ID, the user is asked to confirm the
                    ' overwrite. The default button is No, and any answer other than Yes cancels
                    ' the close.
                    Dim [Continue] = GalleNix.ABMessageBox.Show("A design already exists with this ID. Do you want to overwrite it?", "Duplicate ID",
                                                     MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    If [Continue] <> DialogResult.Yes Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all four inputs. For copying, the button keeps the enabled state
    ''' ShowDialog gave it. For labels all four fields must be non-empty, and for keyboards only the
    ''' ID and name must be.
    ''' </summary>
    Private Sub LabelFields_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextEdit_Name.EditValueChanged, TextEdit_ID.EditValueChanged, ComboBoxEdit_PrinterType.EditValueChanged,
        ComboBoxEdit_Stationery.EditValueChanged
        If m_Action <> ActionEnum.Copying Then
            Select Case m_Type
                Case Database.ICapabilityFile.CapabilityType.Label
                    If TextEdit_ID.Text <> "" And TextEdit_Name.Text <> "" And ComboBoxEdit_PrinterType.Text <> "" And
                       ComboBoxEdit_Stationery.Text <> "" Then
                        SimpleButton_Ok.Enabled = True
                    Else
                        SimpleButton_Ok.Enabled = False
                    End If
                Case Database.ICapabilityFile.CapabilityType.Keyboard
                    If TextEdit_ID.Text <> "" And TextEdit_Name.Text <> "" Then
                        SimpleButton_Ok.Enabled = True
                    Else
                        SimpleButton_Ok.Enabled = False
                    End If
            End Select
        End If

        'Zero is reserved and represents no print, so this shouldn't be valid.
        If TextEdit_ID.Text <> "" AndAlso m_project.Scale.ToUpperInvariant() = "XM SERIES" Then
            ' This check runs after the type-specific one, so for the XM series its result
            ' replaces that decision whenever an ID is present. CInt turns "00" into 0 here, so
            ' that entry disables the button as well.
            If CInt(TextEdit_ID.Text) = 0 Then
                SimpleButton_Ok.Enabled = False
            Else
                SimpleButton_Ok.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blocks typed characters that Windows does not allow in file names, because DesignFileName
    ''' builds a file path from this name.
    ''' </summary>
    Private Sub TextEdit_Name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit_Name.KeyPress
        'disallowing the following characters in file names
        Select Case e.KeyChar.ToString
            Case """"
                e.Handled = True
            Case "\"
                e.Handled = True
            Case "/"
                e.Handled = True
            Case ":"
                e.Handled = True
            Case "*"
                e.Handled = True
            Case "?"
                e.Handled = True
            Case "<"
                e.Handled = True
            Case ">"
                e.Handled = True
            Case "|"
                e.Handled = True
            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub ComboBoxEdit_Stationery_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
   Handles ComboBoxEdit_Stationery.Properties.ButtonClick
        ' Button index 1 is the combo's extra button. The current choice is saved first so that,
        ' once the editor returns, the rebuilt list can reselect it if it still exists, or fall
        ' back to the first entry. Any error is logged and shown, and the dialog stays open.
        If e.Button.Index = 1 Then
            Try
                Dim stationeryName As String = ComboBoxEdit_Stationery.Text

                'Launch stationery editor
                EditorManager.LaunchStationeryEditor(ComboBoxEdit_Stationery.Text)

                'Update combobox
                GetStationery(stationeryName)

            Catch ex As Exception
                m_Logger.Error(ex)
                Globals.Dialog_Exception.ShowDialog(ex, False, False)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit_PrinterType_Properties_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
        Handles ComboBoxEdit_PrinterType.Properties.ButtonClick
        ' Follows the same pattern as the stationery button, except that the printer editor is
        ' launched without passing the current selection.
        If e.Button.Index = 1 Then
            Try
                Dim printerType As String = ComboBoxEdit_PrinterType.Text

                'Launch printer editor
                EditorManager.LaunchPrinterEditor()

                'Update combobox
                GetPrinters(printerType)

            Catch ex As Exception
                m_Logger.Error(ex)
                Globals.Dialog_Exception.ShowDialog(ex, False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' If Stationery.xml is missing, the list is left as it was. The enabled state is still set
    ''' from the project's scale series either way. SelectedItem picks the entry to restore, and the
    ''' first entry is used when it is absent.
    ''' </summary>
    Public Sub GetStationery(ByVal SelectedItem As String)
        Dim Stationery As GalleNix.Stationery

        'Get a list of stationery
        If System.IO.File.Exists(String.Format("{0}\{1}\Stationery.xml", m_project.Location, "\Data\Labels\Stationery")) Then
            Stationery = New GalleNix.Stationery(String.Format("{0}\{1}\Stationery.xml", m_project.Location, "\Data\Labels\Stationery"))
            ComboBoxEdit_Stationery.Properties.Items.Clear()
            For Each labelItem As GalleNix.StationeryItem In Stationery.StationeryItems
                ComboBoxEdit_Stationery.Properties.Items.Add(labelItem.Name)
            Next
            If ComboBoxEdit_Stationery.Properties.Items.Count > 0 Then
                If ComboBoxEdit_Stationery.Properties.Items.Contains(SelectedItem) Then ComboBoxEdit_Stationery.SelectedItem = SelectedItem Else ComboBoxEdit_Stationery.SelectedIndex = 0
            End If
        End If

        'Stationery choice should be deactivated for these scale series
        Select Case m_project.Scale.ToUpperInvariant()
            ' The comparison runs on the upper-cased series name, so "im series" also matches.
            ' Four series jump to the deactivating label and every other series jumps to the
            ' activating one, and each label exits the method.
            Case "IM SERIES"
                GoTo deactivateStationery
            Case "M SERIES"
                GoTo deactivateStationery
            Case "XS SERIES"
                GoTo deactivateStationery
            Case "XSM SERIES"
                GoTo deactivateStationery
            Case Else
                GoTo activateStationery
        End Select

deactivateStationery:
        ComboBoxEdit_Stationery.Enabled = False
        Exit Sub
activateStationery:
        ComboBoxEdit_Stationery.Enabled = True
        Exit Sub
    End Sub

    ''' <summary>
    ''' Unlike GetStationery, the printer folder is read without an existence check, and the combo's
    ''' enabled state is never changed. Entries are the printer items' Filename values.
    ''' </summary>
    Public Sub GetPrinters(ByVal SelectedItem As String)
        Dim Printers As New GalleNix.Printer(String.Concat(m_project.Location, "\Capabilities\Label Designer\Printers"))

        'Get a list of printers
        ComboBoxEdit_PrinterType.Properties.Items.Clear()
        For Each printItem As GalleNix.PrinterItem In Printers.PrinterItems
            ComboBoxEdit_PrinterType.Properties.Items.Add(printItem.Filename)
        Next
        If ComboBoxEdit_PrinterType.Properties.Items.Count > 0 Then
            If ComboBoxEdit_PrinterType.Properties.Items.Contains(SelectedItem) Then ComboBoxEdit_PrinterType.SelectedItem = SelectedItem Else ComboBoxEdit_PrinterType.SelectedIndex = 0
        End If
    End Sub

    Private Sub GetScreenTexts()
        ' Called from the constructor after InitializeComponent, so the caption and layout
        ' controls already exist when they are translated.
        Me.Text = Localisation.Translate.GetScreenText(Me.Text)

        'Use the util to do this for all controls in any layout
        Globals.GetScreenTextsRecurse(Me.LayoutControl_Design)
    End Sub

    ''' <summary>
    ''' Writes the highest existing ID plus one into the ID box. For example, designs 1, 4 and 9
    ''' give 10. With no designs, or a type other than label or keyboard, LatestID stays 0, so 1 is
    ''' suggested.
    ''' </summary>
    Private Function GetNextAvailableID() As Integer
        Dim NextID As Integer
        Dim LatestID As Integer

        If m_Type = Database.ICapabilityFile.CapabilityType.Label Then
            LatestID = m_project.LabelDesigns.OrderBy(Function(lbls) lbls.ID).
                                           Select(Function(lbls) lbls.ID).
                                           LastOrDefault()
        ElseIf m_Type = Database.ICapabilityFile.CapabilityType.Keyboard Then
            LatestID = m_project.KeyboardDesigns.OrderBy(Function(keybs) keybs.ID).
                                                Select(Function(keybs) keybs.ID).
                                                LastOrDefault()
        End If

        TextEdit_ID.Text = CStr(LatestID + 1)
        Return NextID
    End Function

    ''' <summary>
    ''' CInt converts the masked digits, so "007" is returned as 7.
    ''' </summary>
    Public ReadOnly Property ID As Integer
        Get
            Return CInt(TextEdit_ID.Text)
        End Get
    End Property

    ''' <summary>
    ''' The file name comes from the trimmed name under the project's data folder. For example,
    ''' Location "C:\Proj" and name " Till A " give "C:\Proj\Data\Keyboards\Till A.kbd". Other types
    ''' return an empty string.
    ''' </summary>
    Public ReadOnly Property DesignFileName As String
        Get
            Select Case m_Type
                Case Database.ICapabilityFile.CapabilityType.Keyboard
                    Return String.Format("{0}{1}\{2}.kbd", m_project.Location, "\Data\Keyboards", TextEdit_Name.Text.Trim())
                Case Database.ICapabilityFile.CapabilityType.Label
                    Return String.Format("{0}{1}\{2}.awx", m_project.Location, "\Data\Labels", TextEdit_Name.Text.Trim())
                Case Else
                    Return ""
            End Select
        End Get
    End Property

    Public ReadOnly Property DesignName As String
        Get
            Return TextEdit_Name.Text.Trim()
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the full printer file path from the chosen entry, which reverses the extension
    ''' stripping done in ShowDialog.
    ''' </summary>
    Public ReadOnly Property PrinterType As String
        Get
            Select Case m_Type
                Case Database.ICapabilityFile.CapabilityType.Label
                    Return String.Format("{0}{1}\{2}.xml", m_project.Location, "\Capabilities\Label Designer\Printers", ComboBoxEdit_PrinterType.Text)
                Case Else
                    Return ""
            End Select
        End Get
    End Property

    Public ReadOnly Property StationeryItem As String
        Get
            Select Case m_Type
                Case Database.ICapabilityFile.CapabilityType.Label
                    Return ComboBoxEdit_Stationery.Text
                Case Else
                    Return ""
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Enum.Parse is called without ignoring case, so the edit value's text has to match an enum
    ''' name exactly. When nothing is selected, for example when the combo stayed hidden and empty,
    ''' Group is returned.
    ''' </summary>
    Public ReadOnly Property DynamicKeyboardType As DynamicKeyboardType
        Get
            If ComboBoxEdit_DynamicKeyboardType.EditValue IsNot Nothing Then
                Return CType([Enum].Parse(GetType(DynamicKeyboardType), CStr(ComboBoxEdit_DynamicKeyboardType.EditValue)), DynamicKeyboardType)
            Else
                Return MXTool.DynamicKeyboardType.Group
            End If

        End Get
    End Property
End Class
