''' <summary>
''' Trace schemes (TRSCH) and their attributes (TRATT). "Create Label" hands the selected scheme's
''' attributes to the host (SchemeSaved), which builds the embeddable trace label design and returns
''' its ID; the scheme keeps it in its label design column.
''' </summary>
Public Class FormTraceSchemeEditor
    Inherits FormTableEditor

    ''' <summary>
    ''' Attributes: key "name GS name GS separator" (GS = Chr(29)), value (field type, DSR).
    ''' LabelDesignID: the scheme's label design (0 for none) in, the saved design out.
    ''' </summary>
    Public Delegate Sub SchemeSavedEventHandler(ByVal Attributes As Dictionary(Of String, KeyValuePair(Of Integer, String)), ByRef LabelDesignID As Integer, ByRef Complete As Boolean, ByVal Combined As Boolean)
    Public Event SchemeSaved As SchemeSavedEventHandler

    ''' <summary>Label field type of a text field.</summary>
    Private Const INT_TEXT_FIELD As Integer = 251
    Private ReadOnly m_Combined As New CheckBox With {.Text = "Combined", .AutoSize = True}

    Public Sub New()
        MyBase.New("Trace Scheme Editor", True, Common.DB.GetTraceSchemeTable(), Common.DB.GetTraceAttributeTable())
        AddTool("Create Label", Sub() CreateLabel(GetEditor(Common.DB.GetTraceSchemeTable()).FocusedRow, m_Combined.Checked))
        ToolBar.Controls.Add(m_Combined)
    End Sub

    ''' <summary>Raises SchemeSaved with the scheme's attributes, in attribute order, and stores the label design ID it returns.</summary>
    Public Sub CreateLabel(ByVal Scheme As DataRow, ByVal Combined As Boolean)
        If Scheme Is Nothing Then Exit Sub
        Dim Schemes As MXTable = Common.DB.GetTraceSchemeTable()
        Dim Attributes As MXTable = Common.DB.GetTraceAttributeTable()
        Dim SchemeID As Object = Scheme(Schemes.GetColumnLongName(GalrorenCol.STR_TRACE_SCHEME_ID_SHORTNAME))
        Dim Fields As New Dictionary(Of String, KeyValuePair(Of Integer, String))
        If Attributes IsNot Nothing Then
            Dim SchemeColumn As String = Attributes.GetColumnLongName(GalrorenCol.STR_TRACE_SCHEME_ID_SHORTNAME)
            For Each Attribute As DataRow In Attributes.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso Object.Equals(r(SchemeColumn), SchemeID)).OrderBy(Function(r) r(Attributes.GetColumnLongName(GalrorenCol.STR_TRACE_ATTRIBUTE_ID)))
                If Attributes.Columns.Contains("_CF") AndAlso CInt(Attribute("_CF")) = ChangeFlags.Deleted Then Continue For
                Dim Name As String = CStr(Attribute(Attributes.GetColumnLongName("DESC")))
                Fields(String.Join(Chr(29), Name, Name, ":")) = New KeyValuePair(Of Integer, String)(INT_TEXT_FIELD, Name)
            Next
        End If
        Dim LabelColumn As MXColumn = Schemes.Columns.Cast(Of MXColumn).FirstOrDefault(Function(c) c.ReferenceTable IsNot Nothing AndAlso c.ReferenceTable.ShortName = MXTable.STR_LABEL_FORMAT_SHORTNAME)
        Dim LabelDesignID As Integer = If(LabelColumn Is Nothing, 0, CInt(Scheme(LabelColumn)))
        Dim Complete As Boolean
        RaiseEvent SchemeSaved(Fields, LabelDesignID, Complete, Combined)
        If LabelColumn IsNot Nothing AndAlso LabelDesignID <> CInt(Scheme(LabelColumn)) Then Scheme(LabelColumn) = LabelDesignID
    End Sub

End Class
