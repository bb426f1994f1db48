''' <summary>
''' A dialog for picking a target scale type and version that differ from the source ones. The
''' constructor stores the source type and its display version, then LoadScales fills the type list
''' from the supported scales table, trimmed to match the current project's scale. Each change of
''' type rebuilds the version list through LoadVersions, and OK is enabled only while both combos
''' hold a value. XM Series appears as one XTRA Series entry and XT Series is hidden. ScaleType and
''' ScaleVersion map the XTRA entry back to XM Series when the caller reads the choice. In import
''' mode the type is locked.
''' </summary>
Public Class DialogSelectVersion
    Public Enum DialogModeEnum
        Converting
        ConvertingDuringImport
    End Enum

    Private ReadOnly m_Caption As String
    Private ReadOnly m_SourceScaleType As String
    Private ReadOnly m_SourceVersion As String
    Private ReadOnly m_DialogMode As DialogModeEnum

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal Caption As String, ByVal ScaleType As String, ByVal ScaleVersion As String, ByVal DialogMode As DialogModeEnum)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_Caption = Caption
        m_SourceScaleType = ScaleType
        ' The source version is kept in display form, so LoadVersions can compare it directly with
        ' the DisplayVersion values it lists.
        m_SourceVersion = Database_Editor.SupportedScales.GetDisplayVersion(ScaleType, ScaleVersion)
        m_DialogMode = DialogMode

        LoadScales()

        ' Neither XM nor XT appears in the type list under its own name, so both select the
        ' combined XTRA entry.
        If ScaleType.ToUpperInvariant = "XM SERIES" Or ScaleType.ToUpperInvariant = "XT SERIES" Then
            ComboBoxEdit_ScaleType.EditValue = STR_XTRA_SERIES
        Else
            ComboBoxEdit_ScaleType.EditValue = ScaleType
        End If

        ' During import only the version may change; the type stays that of the source.
        If DialogMode = DialogModeEnum.ConvertingDuringImport Then
            ComboBoxEdit_ScaleType.Enabled = False
        End If

        GetScreenTexts()
    End Sub

    Private Sub DialogSelectVersion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form grows by however much the caption is taller than 13 pixels. For example, a
        ' 45-pixel caption adds 32 pixels.
        Me.Height += LabelControl_Caption.Height - 13
    End Sub

    Private Sub ComboBoxEdit_ScaleType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit_ScaleType.SelectedIndexChanged
        LoadVersions()
    End Sub

    Private Sub ComboBoxEdit_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit_ScaleType.EditValueChanged, ComboBoxEdit_Version.EditValueChanged
        ' Or evaluates both sides, and a missing type or version disables OK.
        If ComboBoxEdit_ScaleType.EditValue Is Nothing Or ComboBoxEdit_Version.EditValue Is Nothing Then
            SimpleButton_OK.Enabled = False
        Else
            SimpleButton_OK.Enabled = True
        End If
    End Sub

    Private Sub LoadScales()
        ComboBoxEdit_ScaleType.Properties.Items.Clear()

        Dim Scales As List(Of String) = (From items In Database_Editor.SupportedScales.Scale
                                         Order By items.SortOrder
                                         Select items.Type Distinct).ToList

        ' The project's scale family decides which types are offered. For example, an XSM project
        ' loses IM, M, XM and XT, while other project scales leave the list untouched.
        Select Case Globals.CurrentProject.Scale.ToUpperInvariant
            Case "XM SERIES", "XT SERIES", "XTRA SERIES", "IM SERIES"
                RemoveScaleName(Scales, "XSM SERIES")
            Case "XSM SERIES"
                RemoveScaleName(Scales, "IM SERIES")
                RemoveScaleName(Scales, "M SERIES")
                RemoveScaleName(Scales, "XM SERIES")
                RemoveScaleName(Scales, "XT SERIES")
        End Select

        For Each Scale As String In Scales
            If Scale.ToUpperInvariant = "XM SERIES" Then
                ComboBoxEdit_ScaleType.Properties.Items.Add(STR_XTRA_SERIES)
            ElseIf Scale.ToUpperInvariant = "XT SERIES" Then
                ' Do not show - all are XM Series
            Else
                ComboBoxEdit_ScaleType.Properties.Items.Add(Scale)
            End If
        Next

        ' Selecting the first type fires SelectedIndexChanged, which loads its versions.
        ComboBoxEdit_ScaleType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Only the first case-insensitive match is removed. Exit For is required because the list is
    ''' being enumerated while it changes. The name to remove must be passed in upper case, since
    ''' only the list entries are upper-cased.
    ''' </summary>
    Private Shared Sub RemoveScaleName(ByRef ScaleNames As List(Of String), ScaleNameToRemove As String)
        For Each Name As String In ScaleNames
            If Name.ToUpperInvariant = ScaleNameToRemove Then
                ScaleNames.Remove(Name)
                Exit For
            End If
        Next
    End Sub

    Private Sub LoadVersions()
        ComboBoxEdit_Version.Properties.Items.Clear()

        Dim _ScaleType As String = ComboBoxEdit_ScaleType.Text

        If _ScaleType = STR_XTRA_SERIES Then
            _ScaleType = STR_XM_SERIES
        End If

        Dim Versions As IEnumerable(Of String) = (From items In Database_Editor.SupportedScales.Scale
                                                  Where items.Type.ToUpperInvariant = _ScaleType.ToUpperInvariant And items.Supported
                                                  Select items.DisplayVersion)

        For Each version As String In Versions
            ' The source version itself is never offered. The next branch covers an XM or XT
            ' source that is shown as XTRA.
            If _ScaleType = m_SourceScaleType And version = m_SourceVersion Then
                Continue For
            ElseIf _ScaleType = STR_XM_SERIES And (m_SourceScaleType.ToUpperInvariant = "XM SERIES" Or m_SourceScaleType.ToUpperInvariant = "XT SERIES") And version = m_SourceVersion Then
                Continue For
            ElseIf _ScaleType.ToUpperInvariant = "XM SERIES" And version = "1.1.0.0" Then
                Continue For
            ElseIf _ScaleType.ToUpperInvariant = "M SERIES" Or _ScaleType.ToUpperInvariant = "IM SERIES" Then
                Dim VerSplit As String() = version.Split(CChar("."))

                If VerSplit(0) > 7 OrElse (VerSplit(0) = 7 AndAlso VerSplit(1) >= 9) Then
                    ComboBoxEdit_Version.Properties.Items.Add(version)
                End If
            Else
                ComboBoxEdit_Version.Properties.Items.Add(version)
            End If
        Next

        ' The newest version, the last in the list, becomes the default. If no versions remain,
        ' the type itself is removed and the first type is selected, so a type with no valid
        ' target does not stay on screen.
        If ComboBoxEdit_Version.Properties.Items.Count > 0 Then
            ComboBoxEdit_Version.SelectedIndex = ComboBoxEdit_Version.Properties.Items.Count - 1
        Else
            ComboBoxEdit_ScaleType.Properties.Items.Remove(ComboBoxEdit_ScaleType.Text)
            ComboBoxEdit_ScaleType.SelectedIndex = 0
        End If
    End Sub

    Private Sub GetScreenTexts()
        Text = Localisation.Translate.GetScreenText(Text)
        SimpleButton_Cancel.Text = Localisation.Translate.GetScreenText(SimpleButton_Cancel.Text)
        SimpleButton_OK.Text = Localisation.Translate.GetScreenText(SimpleButton_OK.Text)

        ' A caption passed to the constructor is shown as given, and only the default label text
        ' is translated.
        If Not String.IsNullOrEmpty(m_Caption) Then
            LabelControl_Caption.Text = m_Caption
        Else
            LabelControl_Caption.Text = Localisation.Translate.GetScreenText(LabelControl_Caption.Text)
        End If

        GetScreenTextsRecurse(LayoutControl_Project)
    End Sub

    ''' <summary>
    ''' The XTRA entry is returned as XM Series, the name used in the supported scales table.
    ''' </summary>
    Public ReadOnly Property ScaleType As String
        Get
            If ComboBoxEdit_ScaleType.Text = STR_XTRA_SERIES Then
                Return STR_XM_SERIES
            End If

            Return ComboBoxEdit_ScaleType.Text
        End Get
    End Property

    ''' <summary>
    ''' The chosen display version is turned back into the stored version for the matching type.
    ''' </summary>
    Public ReadOnly Property ScaleVersion As String
        Get
            If ComboBoxEdit_ScaleType.Text = STR_XTRA_SERIES Then
                Return Database_Editor.SupportedScales.GetVersion(STR_XM_SERIES, ComboBoxEdit_Version.EditValue)
            End If

            Return Database_Editor.SupportedScales.GetVersion(ComboBoxEdit_ScaleType.EditValue, ComboBoxEdit_Version.EditValue)
        End Get
    End Property

    Public Const STR_XM_SERIES As String = "XM Series"
    Public Const STR_XTRA_SERIES As String = "XTRA Series"
End Class
