Partial Class DialogPreferences
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents xtraTabControl_Prefs As DevExpress.XtraTab.XtraTabControl
    Private WithEvents xtraTabPage_General As DevExpress.XtraTab.XtraTabPage
End Class
