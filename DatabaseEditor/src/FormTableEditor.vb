Imports DevExpress.XtraEditors
Imports WeifenLuo.WinFormsUI.Docking

''' <summary>
''' The docked editors' frame (EditorManager shows them as documents in FormMain's DockPanel): a tab
''' per table of the project database, each a TableEditor made when its tab is first shown, and a
''' tool bar to add, delete and save.
''' </summary>
Public Class FormTableEditor
    Inherits DockContent

    Protected ReadOnly Tabs As New TabControl With {.Dock = DockStyle.Fill, .Multiline = True}
    Protected ReadOnly ToolBar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34, .Padding = New Padding(2)}
    Private ReadOnly m_AllowCustomColumns As Boolean

    ''' <summary>Tables missing from the scale type's database are left out; none at all is an error.</summary>
    Protected Sub New(ByVal Title As String, ByVal AllowCustomColumns As Boolean, ByVal ParamArray Tables() As MXTable)
        Text = Title
        m_AllowCustomColumns = AllowCustomColumns
        Dim Present As List(Of MXTable) = Tables.Where(Function(t) t IsNot Nothing).ToList()
        If Present.Count = 0 Then Throw New ApplicationException(String.Format("This scale type does not support {0}", Title))
        For Each Table As MXTable In Present
            Tabs.TabPages.Add(New TabPage(Table.TableNameTranslated) With {.Tag = Table})
        Next
        Controls.Add(Tabs)
        Controls.Add(ToolBar)
        AddHandler Tabs.SelectedIndexChanged, Sub() GetEditor(CType(Tabs.SelectedTab.Tag, MXTable))
        AddTool("Add", Sub() CurrentEditor.AddRecord())
        AddTool("Delete", Sub() CurrentEditor.DeleteRecord(CurrentEditor.FocusedRow))
        AddTool("Save", Sub() SaveChanges())
        GetEditor(Present(0))
    End Sub

    Protected Function AddTool(ByVal Caption As String, ByVal OnClick As Action) As SimpleButton
        Dim Button As New SimpleButton With {.Text = Caption, .Width = 100}
        AddHandler Button.Click, Sub() OnClick()
        ToolBar.Controls.Add(Button)
        Return Button
    End Function

    ''' <summary>Shows the table's tab and returns its grid.</summary>
    Public Function GetEditor(ByVal Table As MXTable) As TableEditor
        Dim Page As TabPage = Tabs.TabPages.Cast(Of TabPage).First(Function(p) p.Tag Is Table)
        If Tabs.SelectedTab IsNot Page Then Tabs.SelectedTab = Page
        If Page.Controls.Count = 0 Then Page.Controls.Add(New TableEditor(Table, m_AllowCustomColumns) With {.Dock = DockStyle.Fill, .AllowEditingPrimaryKeys = True})
        Return CType(Page.Controls(0), TableEditor)
    End Function

    Protected ReadOnly Property CurrentEditor As TableEditor
        Get
            Return GetEditor(CType(Tabs.SelectedTab.Tag, MXTable))
        End Get
    End Property

    ''' <summary>Saves the project database the tables belong to into its file.</summary>
    Public Overridable Sub SaveChanges()
        CType(CType(Tabs.TabPages(0).Tag, MXTable).DataSet, MXDatabase).Save(False)
    End Sub

End Class

''' <summary>Every table of the project database.</summary>
Public Class FormDatabaseEditor
    Inherits FormTableEditor

    Public Sub New()
        MyBase.New("Database Editor", True, Common.DB.Tables.Cast(Of MXTable).OrderBy(Function(t) t.TableNameTranslated).ToArray())
    End Sub

End Class

''' <summary>
''' The products (PLU). Columns added as database customisations are editable only when
''' AllowCustomisations is set; saving raises ProductDynamicDataChanged so that the host
''' regenerates the product data the designers read.
''' </summary>
Public Class FormProductEditor
    Inherits FormTableEditor

    Public Event ProductDynamicDataChanged As EventHandler

    Public Sub New(ByVal AllowCustomisations As Boolean)
        MyBase.New("Product Editor", AllowCustomisations, Common.DB.GetProductTable())
    End Sub

    Public Overrides Sub SaveChanges()
        MyBase.SaveChanges()
        RaiseEvent ProductDynamicDataChanged(Me, EventArgs.Empty)
    End Sub

End Class

Public Class FormOperatorEditor
    Inherits FormTableEditor

    Public Sub New()
        MyBase.New("Operator Editor", True, Common.DB.GetOperatorTable())
    End Sub

End Class

''' <summary>Operator roles, the functions allowed in each role and the menu security of the scale.</summary>
Public Class FormSecurityEditor
    Inherits FormTableEditor

    Public Sub New()
        MyBase.New("Security Editor", True, Common.DB.GetOperatorRoleTable(), Common.DB.GetFunctionInRoleTable(), Common.DB.GetMenuSecurityTable())
    End Sub

End Class
