Imports Localisation
Imports Database
Imports DevExpress.XtraEditors.DXErrorProvider
Public Class DialogSQLConnectionProperties

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TextEdit_ServerName.EditValue = SQLCEDatabaseFunctions.ServerName
        CheckEdit_AuthenticationMode.EditValue = SQLCEDatabaseFunctions.SQLServerAuthentication
        TextEdit_Usernane.EditValue = SQLCEDatabaseFunctions.SQLUsername
        TextEdit_Password.EditValue = SQLCEDatabaseFunctions.SQLPassword

        ' Must run after InitializeComponent, because the designer texts are what gets passed for
        ' lookup.
        GetScreenTexts()
    End Sub

    Private Sub DialogSQLConnectionProperties_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then

            'validate if the authentication is set to SQL
            If CheckEdit_AuthenticationMode.Checked Then
                ' The provider is in manual mode, so only this call checks its rules: server name,
                ' username and password must each be non-blank. With the box unchecked, nothing is
                ' checked.
                If DxValidationProvider_SQL.Validate() = False Then
                    ' Cancelling the close keeps the dialog open for correction, and Exit Sub
                    ' skips saving.
                    e.Cancel = True
                    Exit Sub
                End If
            End If


            'save the collected settings
            SQLCEDatabaseFunctions.ServerName = TextEdit_ServerName.EditValue
            SQLCEDatabaseFunctions.SQLServerAuthentication = CheckEdit_AuthenticationMode.EditValue
            SQLCEDatabaseFunctions.SQLUsername = TextEdit_Usernane.EditValue
            SQLCEDatabaseFunctions.SQLPassword = TextEdit_Password.EditValue

            'update database connections stuff
            SQLCEDatabaseFunctions.SaveConnectionConfiguration()
        End If
    End Sub

    Private Sub GetScreenTexts()
        'Initialize the interface language
        MXSettings.Int_Language_UI = Database.MXSettings.GetSystemLanguage
        InitLanguage()

        ' get form specific text
        Text = Translate.GetScreenText(Text)

        'loop through controls for pupulating text 
        GetScreenTextsRecurse(Me.LayoutControl_SQL)
    End Sub

End Class
