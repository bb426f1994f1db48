Partial Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

End Class
