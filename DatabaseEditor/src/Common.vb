''' <summary>
''' The project database the editors and the Excel import/export work on. It is the same
''' database that Database.Common hands to Database's editors, so both are set together; it is kept
''' here as well, as Database makes every database it loads its current one, a temporary one too.
''' </summary>
Public NotInheritable Class Common

    Private Shared m_DB As MXDatabase

    Public Shared ReadOnly Property DB As MXDatabase
        Get
            Return m_DB
        End Get
    End Property

    Public Shared Sub SetCommonDatabase(ByVal DB As MXDatabase)
        m_DB = DB
        Database.Common.CurrentDatabase = DB
    End Sub

End Class
