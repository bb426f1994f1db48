' Data access for stores, allergens, event log records, report lookups, report-SQL validation and
' job history, plus the shared server and login settings. Entity writes go through the shared
' context DB1Context, most of them inside a TransactionScope. Reads open a new SqlConnection from
' ConnectionStringDataDB and build one object per row from the open reader. Every connection
' string property is rebuilt from the four shared settings on each read, so those settings must be
' set before any query runs. Report-SQL validation relies on the column-type cache
' m_AllColumnsSchemaData, which GetAllColumnData fills once and which GetParameterColumnName and
' GetColumnDataType then read.
Imports System.Diagnostics.CodeAnalysis
Imports System.Text
Imports System.Transactions
Imports System.Xml.Linq
Imports System.Data.Objects
Imports log4net
Imports System.Data.SqlClient

Partial Public Class SQLCEDatabaseFunctions
    ''' <summary>
    ''' Backing fields for the four shared settings below; every connection string property reads
    ''' them through those properties.
    ''' </summary>
    Private Shared _ServerName As String
    Private Shared _SQLServerAuthentication As Boolean
    Private Shared _SQLUsername As String
    Private Shared _SQLPassword As String

#Region "Store"
    ''' <summary>
    ''' Inserts or updates one STORE row from StoreRecord, matched on ID, and returns the same
    ''' StoreRecord with its ID set from the saved entity.
    ''' </summary>
    Public Shared Function AddUpdateStore(ByVal StoreRecord As StoreObject) As StoreObject
        Dim StoreEntity As STORE

        ' StoreWins reloads the cached STORE entities from the database, so the lookup and edits
        ' below start from current values rather than stale ones held by the long-lived shared
        ' context.
        DB1Context.Refresh(RefreshMode.StoreWins, DB1Context.STOREs)
        StoreEntity = DB1Context.STOREs.Where(Function(w) w.ID = StoreRecord.ID).FirstOrDefault
        ' No row has this ID, for example a new record, so a fresh entity is created with ID 0 and
        ' attached for insert; the fields below are then filled in either case.
        If StoreEntity Is Nothing Then
            StoreEntity = STORE.CreateSTORE(0, StoreRecord.StoreName)
            DB1Context.AddToSTOREs(StoreEntity)
        End If

        StoreEntity.NAME = StoreRecord.StoreName
        StoreEntity.ADDRESS_LINE_1 = StoreRecord.Address1
        StoreEntity.ADDRESS_LINE_2 = StoreRecord.Address2
        StoreEntity.ADDRESS_LINE_3 = StoreRecord.Address3
        StoreEntity.ADDRESS_LINE_4 = StoreRecord.Address4
        StoreEntity.POSTCODE = StoreRecord.PostCode
        StoreEntity.EMAIL = StoreRecord.Email
        StoreEntity.FAX = StoreRecord.Fax
        StoreEntity.TEL = StoreRecord.Tel
        StoreEntity.BAND = StoreRecord.Band
        StoreEntity.CONTACT_NAME = StoreRecord.ContactName
        DB1Context.SaveChanges()
        ' Read after SaveChanges, so the caller gets the key the save left on the entity,
        ' including for a newly inserted store.
        StoreRecord.ID = StoreEntity.ID

        Return StoreRecord

    End Function

    ''' <summary>
    ''' Deletes a store and its non-client network scales in one transaction. It returns True on
    ''' every path that does not throw.
    ''' </summary>
    Public Shared Function DeleteStore(ByVal StoreRecord As StoreObject, ByRef IMDb As MXDatabase) As Boolean
        Dim StoreEntity As STORE
        Dim NSList As List(Of NetworkScale)

        'Get a list of any scales for the store
        NSList = GetNetworkScalesForStore(StoreRecord.ID)

        ' The five-minute timeout covers deleting every scale as well as the store; SaveChanges
        ' and Complete both sit inside the scope, so a failure anywhere leaves the scope
        ' uncompleted and nothing is committed.
        Using ts As New TransactionScope(TransactionScopeOption.Required, (New TimeSpan(0, 5, 0)))
            Try
                StoreEntity = DB1Context.STOREs.Where(Function(w) w.ID = StoreRecord.ID).FirstOrDefault

                'Delete any scales for the store 
                For Each NS In NSList
                    ' Scales whose usage is Client are left alone; every other usage is deleted
                    ' before the store itself is marked for deletion.
                    If NS.ScaleUsage <> NetworkScale.ScaleUsageEnum.Client Then
                        'ignore trigger errors when deleting the store.
                        DoDeleteNetworkScale(NS, IMDb, False)
                    End If
                Next

                DB1Context.DeleteObject(StoreEntity)
            Catch ex As Exception
                ' Rethrown unchanged, so the exception leaves the Using block before Complete and
                ' the transaction is rolled back.
                Throw
            End Try

            DB1Context.SaveChanges()
            ts.Complete()
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Returns every store when StoreID is Nothing, otherwise the rows whose ID equals StoreID; an
    ''' unmatched ID gives an empty list.
    ''' </summary>
    Public Shared Function GetStores(ByVal StoreID As Long?) As List(Of StoreObject)
        Dim Ret As New List(Of StoreObject)
        Dim sSQL As String

        If Not StoreID.HasValue Then
            sSQL = "SELECT * FROM STORE"
        Else
            sSQL = String.Format("SELECT * FROM STORE WHERE ID = {0}", StoreID)
        End If

        Using conn As New SqlConnection(ConnectionStringDataDB)
            conn.Open()
            Using comm As New System.Data.SqlClient.SqlCommand(sSQL, conn)
                comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                Using rdr As System.Data.SqlClient.SqlDataReader = comm.ExecuteReader()
                    Do While rdr.Read
                        Ret.Add(New StoreObject(rdr))
                    Loop
                End Using
            End Using
        End Using

        Return Ret

    End Function

    ''' <summary>
    ''' Finds a store by name ignoring case, because both sides are upper-cased in SQL. A Nothing
    ''' name is sent as an empty string, and the result is the first matching row or Nothing.
    ''' </summary>
    Public Shared Function GetStoreByName(ByVal StoreName As String) As StoreObject
        Dim Ret As New List(Of StoreObject)
        Dim sSQL As String

        sSQL = "SELECT * FROM STORE WHERE UPPER(NAME) = UPPER(@StoreName)"

        Using conn As New SqlConnection(ConnectionStringDataDB)
            conn.Open()
            Using comm As New System.Data.SqlClient.SqlCommand(sSQL, conn)
                comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                comm.Parameters.AddWithValue("@StoreName", If(StoreName, String.Empty))
                Using rdr As System.Data.SqlClient.SqlDataReader = comm.ExecuteReader()
                    Do While rdr.Read
                        Ret.Add(New StoreObject(rdr))
                    Loop
                End Using
            End Using
        End Using

        Return Ret.FirstOrDefault
    End Function

    ''' <summary>
    ''' Returns every store whose BAND column equals BandID, or an empty list when none match.
    ''' </summary>
    Public Shared Function GetStoresInBand(ByVal BandID As Integer) As List(Of StoreObject)
        Dim Ret As New List(Of StoreObject)
        Dim sSQL As String

        sSQL = String.Format("SELECT * FROM STORE WHERE BAND = {0}", BandID)

        Using conn As New SqlConnection(ConnectionStringDataDB)
            conn.Open()
            Using comm As New System.Data.SqlClient.SqlCommand(sSQL, conn)
                comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                Using rdr As System.Data.SqlClient.SqlDataReader = comm.ExecuteReader()
                    Do While rdr.Read
                        Ret.Add(New StoreObject(rdr))
                    Loop
                End Using
            End Using
        End Using

        Return Ret
    End Function

#End Region

#Region "Allergens"
    ''' <summary>
    ''' Adds an allergen by name only when no row already has that exact name, and returns True in
    ''' both cases.
    ''' </summary>
    Public Shared Function AddAllergen(ByVal AI As Allergens.AllergenItem) As Boolean
        Dim AllergenEntity As ALLERGEN

        ' Refreshes the cached allergens first, so a row added through another path is seen and
        ' not inserted a second time.
        DB1Context.Refresh(RefreshMode.StoreWins, DB1Context.ALLERGENs)

        Using ts As New TransactionScope(TransactionScopeOption.Required)
            AllergenEntity = DB1Context.ALLERGENs.Where(Function(w) w.NAME = AI.Name).FirstOrDefault
            ' When the name already exists nothing is written and Complete is skipped; the scope
            ' then ends without committing, which has no effect because nothing was changed.
            If AllergenEntity Is Nothing Then
                DB1Context.AddToALLERGENs(ALLERGEN.CreateALLERGEN(0, AI.Name))
                DB1Context.SaveChanges()
                ts.Complete()
            End If
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Looks up one allergen by exact name. Because the loop overwrites Ret, the last matching row
    ''' wins if several match, and Nothing is returned when none do.
    ''' </summary>
    Public Shared Function GetAllergen(ByVal AllergenName As String) As Allergens.AllergenItem
        Dim Ret As Allergens.AllergenItem = Nothing
        Dim SQL As String

        SQL = "SELECT * FROM ALLERGEN WHERE [NAME] = @AllergenName"
        Using conn As New System.Data.SqlClient.SqlConnection(ConnectionStringDataDB)
            conn.Open()
            Using comm As New System.Data.SqlClient.SqlCommand(SQL, conn)
                comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                comm.Parameters.AddWithValue("@AllergenName", If(AllergenName, String.Empty))
                Using rdr As System.Data.SqlClient.SqlDataReader = comm.ExecuteReader()
                    Do While rdr.Read
                        Ret = New Allergens.AllergenItem(rdr)
                    Loop
                End Using
            End Using
        End Using

        Return Ret

    End Function

    Public Shared Function GetAllergens() As List(Of Allergens.AllergenItem)
        Dim Ret As New List(Of Allergens.AllergenItem)

        Using conn As New SqlConnection(ConnectionStringDataDB)
            conn.Open()
            Using comm As New System.Data.SqlClient.SqlCommand("SELECT * FROM ALLERGEN", conn)
                comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                Using rdr As System.Data.SqlClient.SqlDataReader = comm.ExecuteReader()
                    Do While rdr.Read
                        Ret.Add(New Allergens.AllergenItem(rdr))
                    Loop
                End Using
            End Using
        End Using

        Return Ret

    End Function

    ''' <summary>
    ''' Deletes the allergen with the given name if one exists. A missing name is a no-op that still
    ''' returns True.
    ''' </summary>
    Public Shared Function DeleteAllergen(ByVal AI As Allergens.AllergenItem) As Boolean
        Dim AllergenEntity As ALLERGEN

        Using ts As New TransactionScope(TransactionScopeOption.Required)
            AllergenEntity = DB1Context.ALLERGENs.Where(Function(w) w.NAME = AI.Name).FirstOrDefault
            If AllergenEntity IsNot Nothing Then
                DB1Context.DeleteObject(AllergenEntity)
                DB1Context.SaveChanges()
                ts.Complete()
            End If
        End Using

        Return True
    End Function
#End Region

#Region "Event Log Records"
    ''' <summary>
    ''' Marks every ELR entity in the shared context for deletion, then removes them all in one
    ''' SaveChanges inside a single transaction.
    ''' </summary>
    Public Shared Sub DeleteAllEventLogs()
        Dim ELR As ELR

        m_Logger.Debug("Deleting ELR records")

        Using ts As New TransactionScope(TransactionScopeOption.Required)
            For Each ELR In DB1Context.ELRs
                DB1Context.ELRs.DeleteObject(ELR)
            Next
            DB1Context.SaveChanges()
            ts.Complete()
        End Using

    End Sub

    ''' <summary>
    ''' Inserts the given event log records in one SaveChanges under a transaction.
    ''' </summary>
    Public Shared Sub AddEventLogs(ByVal ELRs As List(Of ELR))
        Dim ELR As ELR
        Using ts As New TransactionScope(TransactionScopeOption.Required)
            Try
                For Each ELR In ELRs
                    DB1Context.AddToELRs(ELR)
                Next
                DB1Context.SaveChanges()
                ts.Complete()
            Catch
                ' On failure each record still attached is detached from the shared context;
                ' otherwise the failed inserts would stay pending and be retried by the next
                ' SaveChanges anywhere in the program.
                For Each ELR In ELRs
                    If ELR.EntityState <> System.Data.EntityState.Detached Then
                        DB1Context.Detach(ELR)
                    End If
                Next
                Throw
            End Try
        End Using
    End Sub

#End Region

#Region "Generic Report Lookup Function"
    ''' <summary>
    ''' Runs the caller's SQL text as given and turns each row into a LookupRecord shaped by
    ''' LookupDefinition.
    ''' </summary>
    Public Shared Function GetLookupRecords(ByVal SQL As String, ByVal LookupDefinition As LookupFieldDefinition) As List(Of LookupRecord)
        Dim Ret As New List(Of LookupRecord)

        Using conn As New System.Data.SqlClient.SqlConnection(ConnectionStringDataDB)
            conn.Open()
            Using comm As New System.Data.SqlClient.SqlCommand(SQL, conn)
                comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                Using rdr As System.Data.SqlClient.SqlDataReader = comm.ExecuteReader()
                    Do While rdr.Read
                        Ret.Add(New LookupRecord(rdr, LookupDefinition))
                    Loop
                End Using
            End Using
        End Using

        Return Ret

    End Function
#End Region

#Region "Generic Report Parameter Functions"
    ''' <summary>
    ''' Fills the column-name to SQL type-name cache only while it is empty, so later calls reuse
    ''' the first load.
    ''' </summary>
    Private Shared Sub GetAllColumnData()
        If m_AllColumnsSchemaData.Count = 0 Then
            m_AllColumnsSchemaData.Clear()
            Using Conn As New System.Data.SqlClient.SqlConnection(ConnectionStringDataDB)
                Conn.Open()

                m_AllColumnsSchemaData.Clear()

                ' Database columns load first. Because GetColumnDataResults skips keys already
                ' present, a custom report column only adds an entry when no database column has
                ' the same upper-cased name.
                GetColumnDataResults("SELECT COLUMN_NAME, DATA_TYPE FROM ZALVIRIO.INFORMATION_SCHEMA.COLUMNS ORDER BY COLUMN_NAME", Conn)
                GetColumnDataResults("SELECT COLUMN_NAME, DATA_TYPE FROM CUSTOM_REPORT_COLUMNS ORDER BY COLUMN_NAME", Conn)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Reads COLUMN_NAME and DATA_TYPE pairs on the caller's open connection and stores them keyed
    ''' by the upper-cased column name.
    ''' </summary>
    Private Shared Sub GetColumnDataResults(ByVal SQL As String, ByVal Conn As System.Data.SqlClient.SqlConnection)

        Using Comm As New System.Data.SqlClient.SqlCommand(SQL, Conn)
            Comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
            Using Rdr As System.Data.SqlClient.SqlDataReader = Comm.ExecuteReader()
                Do While Rdr.Read
                    Dim ColumnName As String = CStr(Rdr("COLUMN_NAME"))
                    Dim DataTypeName As String = CStr(Rdr("DATA_TYPE"))

                    If Not m_AllColumnsSchemaData.ContainsKey(ColumnName.ToUpperInvariant) Then
                        m_AllColumnsSchemaData.Add(ColumnName.ToUpperInvariant, DataTypeName)
                    End If
                Loop
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Maps a column's cached SQL type name to a SqlDbType, for example "datetime2" to DateTime2
    ''' and "numeric" to Decimal; any type name not listed, such as "money", falls to NVarChar.
    ''' </summary>
    Public Shared Function GetColumnDataType(ByVal ColumnName As String, ByVal ParameterName As String) As System.Data.SqlDbType
        If ColumnName IsNot Nothing Then
            If m_AllColumnsSchemaData.ContainsKey(ColumnName) Then
                ' The stored type name is lower-cased before matching, so "BIGINT" and "bigint"
                ' both give BigInt.
                Select Case m_AllColumnsSchemaData.Item(ColumnName).ToLowerInvariant
                    Case "bigint" : Return SqlDbType.BigInt
                    Case "date" : Return SqlDbType.Date
                    Case "datetime" : Return SqlDbType.DateTime
                    Case "datetime2" : Return SqlDbType.DateTime2
                    Case "int" : Return SqlDbType.Int
                    Case "numeric" : Return SqlDbType.Decimal
                    Case "nvarchar" : Return SqlDbType.NVarChar
                    Case "varbinary" : Return SqlDbType.VarBinary
                    Case Else : Return SqlDbType.NVarChar
                End Select
            Else
                ' Column not in the cache, so the parameter name decides: "@StartDate" upper-cases
                ' to contain "DATE" and gives Date, while "@Store" gives NVarChar.
                If ParameterName.ToUpperInvariant.Contains("DATE") Then
                    Return SqlDbType.Date
                Else
                    Return SqlDbType.NVarChar
                End If
            End If
        End If

        ' Reached only when ColumnName is Nothing.
        Return SqlDbType.NVarChar
    End Function

    ''' <summary>
    ''' Throws if SQL fails to compile, having first created a placeholder parameter for each "@"
    ''' name it can tie to a column so that parameterised report queries can be checked too.
    ''' </summary>
    Public Shared Sub ValidateSQL(ByVal SQL As String)
        ' By running the SQL with NO EXEC ON command, you can validate the SQL without running the actual
        ' query and actually killing the database.
        Dim SQLParameters() As String
        Dim ParametersList As List(Of String)
        Dim ColumnDetails As ParameterColumnDetailsStructure
        Dim SQLDoc As XDocument

        m_Logger.Debug(String.Concat("Validing SQL - ", SQL))

        'Parameters are used with the @ symbol. Not the smartest method, but it does find what we want.
        'Split the SQL string into individual parameters based on the @ symbol.
        Using Conn As New System.Data.SqlClient.SqlConnection(ConnectionStringDataDB)
            Conn.Open()

            ' Both commands share one connection because SET NOEXEC applies to the session, so it
            ' must be switched on there before Comm runs and off again after.
            Using commNoExec As New System.Data.SqlClient.SqlCommand("SET NOEXEC ON", Conn)
                commNoExec.CommandTimeout = MXSettings.App_SQLCommandTimeout
                Using Comm As New System.Data.SqlClient.SqlCommand(SQL, Conn)
                    Comm.CommandTimeout = MXSettings.App_SQLCommandTimeout

                    If SQL.Contains("@") Then
                        'The SQL contains parameters.

                        'Use the parser to create an XDocument that describes the SQL. This is then used to determine the parameter types required for the query.
                        Dim Parser As New Parser.SqlParser
                        Parser.Parse(SQL)
                        ' The parser's XML output is what GetParameterColumnName walks to find the
                        ' column each parameter is compared with.
                        SQLDoc = XDocument.Parse(Parser.ParsedDocumentAsString)

                        'Split the SQL into parts based on the @ character (used to define each parameter).
                        SQLParameters = SQL.Split({"@"c})
                        ParametersList = New List(Of String)

                        'Go through the parameters and create any that are needed.
                        For iLoop As Integer = 1 To SQLParameters.Count - 1
                            ' Each piece after an "@" is cut at the first space, bracket or comma.
                            ' For "WHERE A = @X AND B IN (@Y)" the pieces "X AND B IN (" and "Y)"
                            ' give "@X" and "@Y".
                            Dim ParamName As String = "@" & SQLParameters(iLoop).Split({" "c, "("c, ")"c, ","c}).First
                            ' ParametersList keeps a name used several times in the query from
                            ' being looked up and added more than once.
                            If Not ParametersList.Contains(ParamName) Then
                                ParametersList.Add(ParamName)
                                m_Logger.Debug("Parameter = " & ParamName)

                                If Not Comm.Parameters.Contains(ParamName) Then
                                    '    Parameter doesn't exist - create it and add it to the list.
                                    ColumnDetails = GetParameterColumnName(SQLDoc, ParamName)
                                    ' A Nothing column name means GetParameterColumnName met a
                                    ' DECLARE, so that variable gets no parameter.
                                    If ColumnDetails.ColumnName IsNot Nothing Then
                                        Dim SqlParam As New System.Data.SqlClient.SqlParameter(ParamName, GetColumnDataType(ColumnDetails.ColumnName, ParamName))
                                        ' A column name containing "DATE" forces a Date parameter
                                        ' set to today. Other date types also get today and every
                                        ' remaining type gets 0; the values only need to bind,
                                        ' since NOEXEC stops the query from running.
                                        If ColumnDetails.ColumnName.ToUpperInvariant.Contains("DATE") Then
                                            SqlParam.SqlDbType = SqlDbType.Date
                                            SqlParam.Value = Now().Date
                                        Else
                                            Select Case SqlParam.SqlDbType
                                                Case SqlDbType.Date, SqlDbType.DateTime, SqlDbType.DateTime2 : SqlParam.Value = Now().Date
                                                Case Else : SqlParam.Value = 0
                                            End Select
                                        End If

                                        Comm.Parameters.Add(SqlParam)
                                    End If
                                End If
                            End If
                        Next
                    End If

                    commNoExec.ExecuteNonQuery()
                    Comm.ExecuteNonQuery()
                    ' Switches execution back on for this session after the compile-only run.
                    commNoExec.CommandText = "SET NOEXEC OFF"
                    commNoExec.ExecuteNonQuery()
                End Using
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Finds the column a parameter is compared with by walking backwards through the parsed SQL
    ''' from the parameter's own Text element, and records whether an IN operator was passed on the
    ''' way.
    ''' </summary>
    Public Shared Function GetParameterColumnName(ByVal SQLDoc As XDocument, ByVal ParameterName As String) As ParameterColumnDetailsStructure
        Dim ElementParameterName As XElement
        Dim CurrentNode As XElement
        Dim ValueAttributeName As XName
        Dim AttributeValue As String = ""
        Dim InOperatorFound As Boolean
        Dim TextElementName As XName
        Dim ColumnDetails As ParameterColumnDetailsStructure

        With XNamespace.Get("http://schemas.data.microsoft.com/2011/09/")
            TextElementName = .GetName("Text")
            ValueAttributeName = .GetName("Value")

            'Search through the supplied XDocument (SQLDoc) looking for "Text" elements that have a "Value" attribute that matches the one we are interested in
            'Gives us the starting point of out search..
            ElementParameterName = SQLDoc.Descendants(TextElementName).Where(Function(w) w.Attribute(ValueAttributeName).Value = ParameterName).FirstOrDefault

            AttributeValue = ""
            InOperatorFound = False

            If ElementParameterName IsNot Nothing Then

                CurrentNode = ElementParameterName

                Do

                    ' Each step moves to the previous sibling, or to the parent once there is
                    ' none, so the walk covers everything written before the parameter and ends
                    ' when the root's parent is reached.
                    If CurrentNode.PreviousNode IsNot Nothing Then
                        CurrentNode = DirectCast(CurrentNode.PreviousNode, XElement)
                    Else
                        CurrentNode = CurrentNode.Parent
                    End If

                    If CurrentNode Is Nothing Then
                        Exit Do
                    End If

                    If CurrentNode.Name.LocalName = "Text" Then
                        ' An IN seen on the way only sets the flag; the walk continues to find the
                        ' column that sits before it.
                        If My.InternalXmlHelper.AttributeValue(CurrentNode, ValueAttributeName).ToUpperInvariant = "IN" Then
                            InOperatorFound = True
                        ElseIf m_AllColumnsSchemaData.ContainsKey(My.InternalXmlHelper.AttributeValue(CurrentNode, ValueAttributeName).ToUpperInvariant) Then
                            AttributeValue = My.InternalXmlHelper.AttributeValue(CurrentNode, ValueAttributeName)
                            Exit Do
                        ElseIf My.InternalXmlHelper.AttributeValue(CurrentNode, ValueAttributeName).ToUpperInvariant = "DEPT_PLU" Then
                            AttributeValue = My.InternalXmlHelper.AttributeValue(CurrentNode, ValueAttributeName)
                            Exit Do
                        ElseIf My.InternalXmlHelper.AttributeValue(CurrentNode, ValueAttributeName).ToUpperInvariant = "DECLARE" Then
                            ' The parameter is a DECLARE variable, not a paramter that we want to create.
                            AttributeValue = Nothing
                            Exit Do
                        End If
                    End If

                Loop
            End If
        End With

        ' AttributeValue keeps its initial value when the walk ends without a match, and is
        ' Nothing only when DECLARE was met.
        ColumnDetails = New ParameterColumnDetailsStructure(AttributeValue, InOperatorFound, ParameterName)

        Return ColumnDetails
    End Function
#End Region

    ''' <summary>
    ''' Builds the same ZALVIRIO string as ConnectionStringDataDB, but from the arguments. It neither
    ''' reads nor changes the shared settings.
    ''' </summary>
    Public Shared Function GetConnectionString(ByVal ServerName As String, ByVal SQLServerAuthentication As Boolean, ByVal SQLUsername As String, ByVal SQLPassword As String) As String
        Return String.Format(CONNECTION_STRING_DATADB, ServerName, GetLoginForConnectionString(SQLServerAuthentication, SQLUsername, SQLPassword))
    End Function

    ''' <summary>
    ''' Clears INSTRUCTION, BATCH and JOB in the comm database as one batch under one
    ''' SqlTransaction. If any statement fails, the exception skips Commit and disposing the
    ''' transaction rolls all three back.
    ''' </summary>
    Public Shared Sub ClearJobHistory()
        Dim sSQL As StringBuilder = New StringBuilder

        Using conn As New SqlConnection(ConnectionStringCommDB)
            conn.Open()
            Using tran As SqlTransaction = conn.BeginTransaction
                sSQL.Append("DELETE FROM INSTRUCTION;")
                sSQL.Append("DELETE FROM BATCH;")
                sSQL.Append("DELETE FROM JOB;")

                m_Logger.Debug("Clearing SQL = " & sSQL.ToString)

                Using comm As New System.Data.SqlClient.SqlCommand(sSQL.ToString, conn, tran)
                    comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                    comm.ExecuteNonQuery()
                End Using
                tran.Commit()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' The server name and the three login settings below are read afresh by every connection
    ''' string property, so a change takes effect on the next string built.
    ''' </summary>
    Public Shared Property ServerName As String
        Get
            Return _ServerName
        End Get
        Set(ByVal value As String)
            _ServerName = value
        End Set
    End Property

    Public Shared Property SQLServerAuthentication As Boolean
        Get
            Return _SQLServerAuthentication
        End Get
        Set(ByVal value As Boolean)
            _SQLServerAuthentication = value
        End Set
    End Property

    Public Shared Property SQLUsername As String
        Get
            Return _SQLUsername
        End Get
        Set(ByVal value As String)
            _SQLUsername = value
        End Set
    End Property

    Public Shared Property SQLPassword As String
        Get
            Return _SQLPassword
        End Get
        Set(ByVal value As String)
            _SQLPassword = value
        End Set
    End Property

    ''' <summary>
    ''' Set whenever DB1Context is read inside an ambient transaction; the next read outside one
    ''' clears it after unenlisting the context's open connection once.
    ''' </summary>
    Private Shared m_UsedInScope As Boolean

    Public Shared ReadOnly Property DB1Context As ZALVIRIOEntities
        Get
            ' Returns m_Context, or the result of ReCreateContext() while m_Context is Nothing.
            ' Under Mono the open connection stays bound to the transaction of a finished
            ' TransactionScope until it is unenlisted.
            If Transaction.Current IsNot Nothing Then
                m_UsedInScope = True
            ElseIf m_UsedInScope AndAlso m_Context IsNot Nothing AndAlso m_Context.Connection.State = ConnectionState.Open Then
                m_Context.Connection.EnlistTransaction(Nothing)
                m_UsedInScope = False
            End If
            Return If(m_Context, ReCreateContext())
        End Get
    End Property

    Public Shared ReadOnly Property ConnectionStringDataDB As String
        Get
            ' Rebuilt on every read from the current shared settings, so a changed ServerName or
            ' login affects the next connection opened. Example: with ServerName "SHOP01", this
            ' gives "Data Source=SHOP01;Initial Catalog=ZALVIRIO;persist security info=True;" followed
            ' by the login part.
            Return String.Format(CONNECTION_STRING_DATADB, ServerName, GetLoginForConnectionString(SQLServerAuthentication, SQLUsername, SQLPassword))
        End Get
    End Property
    ''' <summary>
    ''' Uses the same server and login as ConnectionStringDataDB, formatted into the
    ''' entity-connection template for the data database.
    ''' </summary>
    Public Shared ReadOnly Property ConnectionStringDataDB_Entity As String
        Get
            Return String.Format(CONNECTION_STRING_DATADB_ENTITY, ServerName, GetLoginForConnectionString(SQLServerAuthentication, SQLUsername, SQLPassword))
        End Get
    End Property
    ''' <summary>
    ''' Comm database counterpart of ConnectionStringDataDB; ClearJobHistory connects with it.
    ''' </summary>
    Public Shared ReadOnly Property ConnectionStringCommDB As String
        Get
            Return String.Format(CONNECTION_STRING_COMMDB, ServerName, GetLoginForConnectionString(SQLServerAuthentication, SQLUsername, SQLPassword))
        End Get
    End Property
    ''' <summary>
    ''' Entity-connection template for the comm database, filled with the same server and login.
    ''' </summary>
    Public Shared ReadOnly Property ConnectionStringCommDB_Entity As String
        Get
            Return String.Format(CONNECTION_STRING_COMMDB_ENTITY, ServerName, GetLoginForConnectionString(SQLServerAuthentication, SQLUsername, SQLPassword))
        End Get
    End Property

    ''' <summary>
    ''' Fills CONNECTION_STRING_NOCATALOG with the same server and login parts as the other
    ''' connection strings.
    ''' </summary>
    Public Shared ReadOnly Property ConnectionString_NoCatalog As String
        Get
            Return String.Format(CONNECTION_STRING_NOCATALOG, ServerName, GetLoginForConnectionString(SQLServerAuthentication, SQLUsername, SQLPassword))
        End Get
    End Property

End Class
