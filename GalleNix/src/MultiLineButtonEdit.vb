Imports DevExpress.XtraEditors

''' <summary>
''' The button editor of multi-line text fields, registered under its name by
''' <see cref="RepositoryItemMyButtonEdit"/>, which keeps Enter, Tab, Up and Down within the editor.
''' </summary>
Public Class MultiLineButtonEdit
    Inherits ButtonEdit

    Public Overrides ReadOnly Property EditorTypeName() As String
        Get
            Return "MultiLineButtonEdit"
        End Get
    End Property

End Class
