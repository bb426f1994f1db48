''' <summary>
''' The project database the editors and the Excel import/export work on. It is the same
''' database that Database.Common hands to 009's editors, so both are set together.
''' </summary>
Public NotInheritable Class Common

    Public Shared ReadOnly Property DB As MXDatabase
        Get
            Return Database.Common.CurrentDatabase
        End Get
    End Property

    Public Shared Sub SetCommonDatabase(ByVal DB As MXDatabase)
        Database.Common.CurrentDatabase = DB
    End Sub

End Class
