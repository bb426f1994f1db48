' Keeps roles and their secured-function links, scheduled task rows and per-table serialized
' default records in the shared DB1Context. Role and task writes run inside a TransactionScope
' that is completed only after SaveChanges succeeds, so any path that returns early or throws
' disposes the scope uncommitted. GetNextTaskToExecute and the defaults lookups refresh from the
' store with StoreWins first, so rows changed outside this context are read fresh.
' GetOrCreateDefaultRecord either stores a blank row through AddUpdateDefaultRecord or
' deserializes the stored row and runs it through CorrectDefaultRecord, which may write it back.
Option Strict Off

Imports log4net
Imports System.Data.Objects
Imports GalleNix
Imports System.Transactions

Partial Public Class SQLCEDatabaseFunctions

#Region "Private members"
#End Region

#Region "Public methods"

#Region "Security methods"
    ''' <summary>
    ''' Links a secured function to a role only when that (ID, Role) pair is absent, so repeating
    ''' the call changes nothing. The role row must already exist, because the new link is added
    ''' through its collection.
    ''' </summary>
    Public Shared Sub AddSecuredFunctionToRole(ByVal ID As Integer, ByVal Role As String)
        Using ts As TransactionScope = New TransactionScope(TransactionScopeOption.Required)
            Dim SecuredFunctionToAdd As SECURED_FUNCTIONS_IN_ROLE = (From w In DB1Context.SECURED_FUNCTIONS_IN_ROLE
                                                                     Where w.ID = ID And w.ROLE = Role).FirstOrDefault()
            If SecuredFunctionToAdd Is Nothing Then
                Dim RoleToAddTo As ROLE = (From w In DB1Context.ROLEs
                                           Where w.ID = Role).FirstOrDefault()
                SecuredFunctionToAdd = SECURED_FUNCTIONS_IN_ROLE.CreateSECURED_FUNCTIONS_IN_ROLE(ID, Role)
                RoleToAddTo.SECURED_FUNCTIONS_IN_ROLE.Add(SecuredFunctionToAdd)

                DB1Context.SaveChanges()
                ' Complete is reached only when a link was saved; with Required joining an
                ' enclosing scope, leaving it uncalled on the duplicate path marks the shared
                ' transaction for rollback.
                ts.Complete()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Removes the (ID, Role) link if present; an unknown pair is a no-op.
    ''' </summary>
    Public Shared Sub DeleteSecuredFunction(ByVal ID As Integer, ByVal Role As String)
        Using ts As TransactionScope = New TransactionScope(TransactionScopeOption.Required)
            Dim SecuredFunctionToDelete As SECURED_FUNCTIONS_IN_ROLE = (From w In DB1Context.SECURED_FUNCTIONS_IN_ROLE
                                                                        Where w.ID = ID And w.ROLE = Role).FirstOrDefault()
            If SecuredFunctionToDelete IsNot Nothing Then
                DB1Context.DeleteObject(SecuredFunctionToDelete)
                DB1Context.SaveChanges()
                ts.Complete()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The function links are attached to the new entity before AddToROLEs, so the role and its
    ''' links are inserted by a single SaveChanges. An existing ID raises DuplicateIDException
    ''' instead.
    ''' </summary>
    Public Shared Sub AddRole(ByVal ID As String, ByVal FunctionIDs() As Integer)
        Using ts As TransactionScope = New TransactionScope(TransactionScopeOption.Required)
            Dim RoleToAdd As ROLE = (From w In DB1Context.ROLEs
                                     Where w.ID = ID).FirstOrDefault()
            If RoleToAdd Is Nothing Then
                RoleToAdd = DB1Context.ROLEs.CreateObject()
                RoleToAdd.ID = ID
                UpdateFunctionsInRole(RoleToAdd, FunctionIDs)
                DB1Context.AddToROLEs(RoleToAdd)
                DB1Context.SaveChanges()
                ts.Complete()
            Else
                Throw New DuplicateIDException
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the role's entire function set with FunctionIDs; an unknown role ID is ignored
    ''' silently.
    ''' </summary>
    Public Shared Sub EditRole(ByVal ID As String, ByVal FunctionIDs() As Integer)
        Using ts As TransactionScope = New TransactionScope(TransactionScopeOption.Required)
            Dim RoleToEdit As ROLE = (From w In DB1Context.ROLEs
                                      Where w.ID = ID).FirstOrDefault()
            If RoleToEdit IsNot Nothing Then
                UpdateFunctionsInRole(RoleToEdit, FunctionIDs)
                DB1Context.SaveChanges()
                ts.Complete()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Removes the role row; an unknown ID is a no-op.
    ''' </summary>
    Public Shared Sub DeleteRole(ByVal ID As String)
        Using ts As TransactionScope = New TransactionScope(TransactionScopeOption.Required)
            Dim RoleToDelete As ROLE = (From w In DB1Context.ROLEs
                                        Where w.ID = ID).FirstOrDefault()
            If RoleToDelete IsNot Nothing Then
                DB1Context.DeleteObject(RoleToDelete)
                DB1Context.SaveChanges()
                ts.Complete()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Clears and rebuilds rather than diffing: a role holding {1, 2} given {2, 3} ends with fresh
    ''' link objects for 2 and 3. Each array entry yields one link, so repeated IDs yield repeated
    ''' links, and an empty array leaves the role with none.
    ''' </summary>
    Private Shared Sub UpdateFunctionsInRole(ByVal Role As ROLE, ByVal FunctionIds() As Integer)
        Role.SECURED_FUNCTIONS_IN_ROLE.Clear()
        For Each FunctionID As Integer In FunctionIds
            Dim FunctionToAdd As SECURED_FUNCTIONS_IN_ROLE = SECURED_FUNCTIONS_IN_ROLE.CreateSECURED_FUNCTIONS_IN_ROLE(FunctionID, Role.ID)
            Role.SECURED_FUNCTIONS_IN_ROLE.Add(FunctionToAdd)
        Next
    End Sub

#End Region

#Region "ScheduledTasks methods"
    ''' <summary>
    ''' Overwrites all schedule fields of an existing task. A task row that no longer exists raises
    ''' ApplicationException, so callers holding a stale task learn it was removed.
    ''' </summary>
    Public Shared Sub UpdateScheduledTask(ByVal ID As Long, ByVal NextExecutionDate As Date, ByVal NextExecutionTime As TimeSpan, Enabled As Boolean, Interval As ScheduledTask.Interval)
        Using ts As TransactionScope = New TransactionScope(TransactionScopeOption.Required)
            Dim taskForUpdate As SCHEDULED_TASKS = (From w In DB1Context.SCHEDULED_TASKS
                                                    Where w.ID = ID
                                                    ).FirstOrDefault()
            If taskForUpdate IsNot Nothing Then
                ' ENABLED is stored as 1 or 0, the same encoding GetNextTaskToExecute tests
                ' against 0.
                taskForUpdate.ENABLED = If(Enabled, 1, 0)
                taskForUpdate.NEXT_EXECUTION_DATE = NextExecutionDate
                taskForUpdate.NEXT_EXECUTION_TIME = NextExecutionTime
                taskForUpdate.INTERVAL = Interval
                DB1Context.SaveChanges()
                ts.Complete()
            Else
                Throw New ApplicationException("The task has been deleted!")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Returns the first enabled task already due, in the order the store yields rows, not the most
    ''' overdue one; Nothing when none is due.
    ''' </summary>
    Public Shared Function GetNextTaskToExecute() As SCHEDULED_TASKS
        m_Logger.Trace("Getting next task to execute")
        ' StoreWins overwrites cached task values, so edits written by another process or context
        ' are seen before choosing.
        DB1Context.Refresh(RefreshMode.StoreWins, DB1Context.SCHEDULED_TASKS)
        Dim ScheduledTasks As List(Of SCHEDULED_TASKS) = DB1Context.SCHEDULED_TASKS.ToList()
        For Each Task As SCHEDULED_TASKS In ScheduledTasks
            If Task.ENABLED = 0 Then
                Continue For
            End If

            ' Joins the calendar day of NEXT_EXECUTION_DATE with the hours, minutes and seconds of
            ' NEXT_EXECUTION_TIME. A time of 1 day 02:30:15 contributes only 02:30:15, and
            ' milliseconds are dropped.
            Dim ScheduledDateAndTime As Date = New Date(Task.NEXT_EXECUTION_DATE.Year,
              Task.NEXT_EXECUTION_DATE.Month,
              Task.NEXT_EXECUTION_DATE.Day,
              Task.NEXT_EXECUTION_TIME.Hours,
              Task.NEXT_EXECUTION_TIME.Minutes,
              Task.NEXT_EXECUTION_TIME.Seconds)

            ' Strictly earlier than the local clock: a task due at exactly this second waits for a
            ' later call.
            If ScheduledDateAndTime.CompareTo(DateTime.Now) < 0 Then
                Return Task
            End If
        Next
        Return Nothing
    End Function

#End Region

#Region "ImportDefaults methods"
    ''' <summary>
    ''' A Nothing table yields Nothing. The stored row is keyed by the table's ShortName.
    ''' </summary>
    Public Shared Function GetOrCreateDefaultRecord(ByVal IMDBTable As MXTable) As IMDbDataRow
        If IMDBTable Is Nothing Then
            Return Nothing
        End If
        DB1Context.Refresh(RefreshMode.StoreWins, DB1Context.IMDB_DEFAULTS)
        Dim ImdbDefaults As IMDB_DEFAULTS = (From w In DB1Context.IMDB_DEFAULTS
                                             Where w.TABLENAME = IMDBTable.ShortName).FirstOrDefault()
        Dim DefaultRecord As IMDbDataRow
        If ImdbDefaults Is Nothing Then
            m_Logger.DebugFormat("Creating new row for {0} in SQL database", IMDBTable.ShortName)
            ' A blank row from the table is saved at once, so the next call finds and deserializes
            ' it instead of creating another.
            DefaultRecord = New IMDbDataRow(IMDBTable, IMDBTable.NewRow())
            AddUpdateDefaultRecord(IMDBTable.ShortName, DefaultRecord)
            Return DefaultRecord
        Else
            ' DirectCast throws InvalidCastException if the stored object is not an IMDbDataRow.
            DefaultRecord = DirectCast(GalleNix.Common.DeserializeObject(ImdbDefaults.RECORD), IMDbDataRow)
            CorrectDefaultRecord(DefaultRecord, IMDBTable)
            Return DefaultRecord
        End If
    End Function

    ''' <summary>
    ''' Checks only the XM.GENERAL.CORPORATELOGO column. When the table declares it Long but the
    ''' stored value is a String, the value is reset to the column default and the corrected row is
    ''' saved back.
    ''' </summary>
    Private Shared Sub CorrectDefaultRecord(ByRef ImdbDefaultRow As IMDbDataRow, ByVal IMDBTable As MXTable)
        Dim RecordUpdated As Boolean = False
        For Each Column As MXColumn In IMDBTable.Columns
            If Column.ShortName = "XM.GENERAL.CORPORATELOGO" Then
                Dim columnToCorrect As IMDbColumn = (From c As IMDbColumn In ImdbDefaultRow.Columns
                                                 Where c.ShortName = Column.ShortName).FirstOrDefault()
                If columnToCorrect IsNot Nothing Then
                    If Column.DataType Is GetType(Long) And (columnToCorrect.Value.GetType() Is GetType(String)) Then
                        m_Logger.Debug(String.Format("Column {0} has an invalid value. It has been set to the default for the column - {1}", Column.ShortName, Column.DefaultValue))
                        columnToCorrect.Value = Column.DefaultValue
                        RecordUpdated = True
                    End If
                End If
            End If
        Next
        If RecordUpdated Then
            AddUpdateDefaultRecord(IMDBTable.ShortName, ImdbDefaultRow)
        End If
    End Sub

    ''' <summary>
    ''' Inserts or updates the serialized row for a table name without its own TransactionScope. It
    ''' always returns True; failures surface only as exceptions from SaveChanges or serialization.
    ''' </summary>
    Public Shared Function AddUpdateDefaultRecord(ByVal TableShortName As String, ByVal Record As IMDbDataRow) As Boolean
        DB1Context.Refresh(RefreshMode.StoreWins, DB1Context.IMDB_DEFAULTS)
        Dim ImdbDefaults As IMDB_DEFAULTS = (From w In DB1Context.IMDB_DEFAULTS
                                             Where w.TABLENAME = TableShortName).FirstOrDefault()
        If ImdbDefaults Is Nothing Then
            ImdbDefaults = IMDB_DEFAULTS.CreateIMDB_DEFAULTS(TableShortName, GalleNix.Common.SerializeObject(Record))
            DB1Context.AddToIMDB_DEFAULTS(ImdbDefaults)
        Else
            ImdbDefaults.RECORD = GalleNix.Common.SerializeObject(Record)
        End If
        DB1Context.SaveChanges()
        Return True
    End Function

    ''' <summary>
    ''' Looks up the row without refreshing first; a missing row is a no-op and True is returned
    ''' either way.
    ''' </summary>
    Public Shared Function DeleteDefaultRecord(ByVal TableShortName As String) As Boolean
        Dim ImdbDefaults As IMDB_DEFAULTS = (From w In DB1Context.IMDB_DEFAULTS
                                             Where w.TABLENAME = TableShortName).FirstOrDefault()
        If ImdbDefaults IsNot Nothing Then
            DB1Context.DeleteObject(ImdbDefaults)
            DB1Context.SaveChanges()
        End If
        Return True
    End Function

#End Region

#End Region

End Class
