Imports DevExpress.XtraEditors

''' <summary>
''' The button editor of text (ABML) fields: it shows the field's text, which may run over several
''' lines, and its button opens the text editor.
''' </summary>
Public Class MultiLineButtonEdit
    Inherits ButtonEdit
End Class
