''' <summary>
''' Edits one or more tables of the project database (Common.DB), each in a grid (a tab each when
''' there are several): add, delete and edit rows, and save the database. The data menu's table
''' dialogs are this dialog over their own tables.
''' </summary>
Public Class DialogSecondaryDataEdtior
    Inherits DialogBase

    Protected ReadOnly Editors As New List(Of TableEditor)
    Private ReadOnly m_Tabs As New TabControl

    Public Sub New(ByVal Table As MXTable)
        Me.New(If(Table Is Nothing, "", Table.TableNameTranslated), Table)
    End Sub

    ''' <summary>Tables missing from the scale type's database are left out; none at all is an error.</summary>
    Protected Sub New(ByVal Title As String, ByVal ParamArray Tables() As MXTable)
        Text = Title
        Dim Present As List(Of MXTable) = Tables.Where(Function(t) t IsNot Nothing).ToList()
        If Present.Count = 0 Then Throw New ApplicationException(String.Format("This scale type does not support {0}", Title))
        For Each Table As MXTable In Present
            Dim Editor As New TableEditor(Table)
            Editors.Add(Editor)
            Dim Page As New TabPage(Table.TableNameTranslated)
            Editor.Dock = DockStyle.Fill
            Page.Controls.Add(Editor)
            m_Tabs.TabPages.Add(Page)
        Next
        AddContent(m_Tabs)
        AddButton("Close", Nothing, DialogResult.Cancel)
        AddButton("Save", Sub() SaveChanges())
        AddButton("Delete", Sub() CurrentEditor.DeleteRecord(CurrentEditor.FocusedRow))
        AddButton("Add", Sub() AddRecord())
    End Sub

    ''' <summary>Lets the key columns of existing rows be edited (bins, tax rates, shelf labels).</summary>
    Public Property AllowEditingPrimaryKeys As Boolean
        Get
            Return Editors(0).AllowEditingPrimaryKeys
        End Get
        Set(value As Boolean)
            Editors.ForEach(Sub(e) e.AllowEditingPrimaryKeys = value)
        End Set
    End Property

    Protected ReadOnly Property CurrentEditor As TableEditor
        Get
            Return Editors(Math.Max(0, m_Tabs.SelectedIndex))
        End Get
    End Property

    Protected Overridable Function AddRecord() As DataRow
        Return CurrentEditor.AddRecord()
    End Function

    ''' <summary>Saves the project database the tables belong to into its file.</summary>
    Public Sub SaveChanges()
        CType(Editors(0).Table.DataSet, MXDatabase).Save(False)
    End Sub

End Class
