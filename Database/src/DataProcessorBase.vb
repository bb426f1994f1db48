Imports GalleNix
Imports System.Data.Objects
Imports System.Data.Metadata.Edm

Public MustInherit Class DataProcessorBase

#Region "Constant and Variable Declarations"

    Public Const STR_DATE_FORMAT_TOTALS As String = "yyyy-MM-dd"
    Public Const STR_PERIOD_NAME As String = "2"

    ''' <summary>
    ''' Log4Net logger
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared ReadOnly m_Logger As log4net.ILog = _
      log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)


    ''' <summary>
    ''' Compact culture
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared ReadOnly m_CurrentCulture As New Globalization.CultureInfo(System.Globalization.CultureInfo.CurrentCulture.LCID, False)

#End Region

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub New()

    End Sub

    ''' <summary>
    ''' Initialise the instance
    ''' </summary>
    ''' <param name="IMDb">Reference to the database holding the schema for the backup file</param>
    ''' <remarks></remarks>
    Public Sub Init(ByRef IMDb As MXDatabase)
        Me.InMemoryDatabase = IMDb

        If ParentTableName IsNot Nothing Then
            'Get the linked parent table
            Me.ParentTable = (From tables As MXTable In Me.InMemoryDatabase.Tables _
                             Where tables.ShortName = Me.ParentTableName _
                             Select tables).FirstOrDefault
        End If

    End Sub

    ''' <summary>
    ''' Import totals records from an XML Table
    ''' </summary>
    ''' <param name="Table">Table to export</param>
    ''' <param name="NetworkID">ID of the network these totals belong to</param>
    ''' <returns>True if successful, false if not</returns>
    ''' <remarks></remarks>
    Friend Function ImportXMLTotalsTable(ByVal Table As DataTable,
                                        ByVal NetworkID As Integer) As Boolean
        m_Logger.Debug("Processing totals table " & Table.TableName)

        Dim NetworkRecord As NETWORK = AddOrUpdateNetwork(NetworkID)

        'Stub in NETID
        Dim ColNet As MXColumn = Nothing
        If Table.Columns.Contains("NETID") Then
            ColNet = Table.Columns("NETID")
        Else
            ColNet = MXColumn.Create("NETID", MXColumn.DrifaceTypeEnum.Numeric, True, False, "", True)
            Table.Columns.Add(ColNet)
        End If

        Dim doUpdates As Boolean = (countExistingRows(NetworkID, CurrentDate.Date) > 0)


        For Each row As DataRow In Table.Rows

            AugmentTotalsRecord(row)
            row(ColNet) = NetworkID


            m_Logger.Debug("Importing record")

            SetMIDForTotal(row, NetworkRecord)

            ImportRecord(row, NetworkRecord, doUpdates)

        Next

        Return True

    End Function

    ''' <summary>
    ''' Optional method for augmenting a totals record from the backup file
    ''' </summary>
    ''' <param name="DataRow"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub AugmentTotalsRecord(ByVal DataRow As DataRow)

        'Default does nothing

    End Sub

    ''' <summary>
    ''' Create an archive file of transactions
    ''' </summary>
    ''' <param name="StartDate">Earliest date to backup</param>
    ''' <param name="EndDate">Latest date to backup</param>
    ''' <param name="IMDb">Reference to the database holding the schema for the export file</param>
    ''' <param name="Conn"> DB Connection</param>
    ''' <param name="ExportType">Type of export</param>
    ''' <param name="g">Drawing object used by Excelbase class only</param>
    ''' <param name="XML">XML writer to write export to, only required for Excel exports</param>
    ''' <param name="Trans"> DB Transaction</param>
    ''' <returns>Export file name if export has records, null if not; for an Excel export, the number of rows written.</returns>
    ''' <remarks></remarks>
    Public Function GetArchive(ByVal StartDate As Date,
                               ByVal EndDate As Date,
                               ByRef IMDb As MXDatabase,
                               ByVal Conn As System.Data.SqlClient.SqlConnection,
                               ByVal ExportType As ExportTypeEnum,
                               ByVal g As System.Drawing.Graphics,
                               ByVal XML As Xml.XmlWriter,
                               ByVal Trans As System.Data.SqlClient.SqlTransaction) As String

        'Create a temp filename and clean it up if no data rows
        Dim Filename As String = GalleNix.Common.GetTempFileName()

        Dim strStartDate As String = StartDate.ToString(STR_DATE_FORMAT_TOTALS)
        Dim strEndDate As String = EndDate.ToString(STR_DATE_FORMAT_TOTALS)
        'Build commands
        Dim ArchiveSQL As String = String.Format("SELECT * FROM {0} WHERE COLLECT_DATE BETWEEN '{1}' AND '{2}'",
                                                 Me.TableName, strStartDate, strEndDate)
        Dim ParentTableArchiveSQL As String = String.Format("SELECT * FROM {0}", ParentTableName)

        'Set up database schema
        Me.Init(IMDb)
        m_Logger.DebugFormat("Archiving totals table {0} to {1}", TableName, Filename)

        If Conn.State <> ConnectionState.Open Then
            Conn.Open()
        End If

        'Export network and scale table first in case person restoring there is no manual entry to restore
        Select Case ExportType

            Case ExportTypeEnum.Archive
                WriteArchiveToFile(Filename, "SELECT * FROM NETWORK", Conn, Trans)
                WriteArchiveToFile(Filename, "SELECT * FROM SCALE", Conn, Trans)
                'now export any parent linked tables
                If ParentTable IsNot Nothing Then
                    WriteArchiveToFile(Filename, ParentTableArchiveSQL, Conn, Trans)
                End If

                If WriteArchiveToFile(Filename, ArchiveSQL, Conn, Trans) = 0 Then
                    'No records - delete file
                    IO.File.Delete(Filename)
                    Filename = Nothing
                End If

            Case ExportTypeEnum.ExportCSV
                WriteToCSVFile(Filename, ArchiveSQL, Conn, Trans)

            Case ExportTypeEnum.ExportExcel
                If XML IsNot Nothing Then
                    Return WriteToExcelFile(Filename, ArchiveSQL, Conn, g, XML, Trans)

                Else
                    Throw New ApplicationException("No output stream provided to write excel file to")
                End If
            Case Else
                Filename = Nothing
        End Select


        GetArchive = Filename


    End Function


    Private Function WriteArchiveToFile(ByRef Filename As String, ByVal SQL As String, ByVal Conn As System.Data.SqlClient.SqlConnection, ByVal Trans As System.Data.SqlClient.SqlTransaction) As Integer

        m_Logger.Debug("Command = " & SQL)
        Dim records As Integer = 0
        'Get the data
        Using cmd1 As New System.Data.SqlClient.SqlCommand(SQL, Conn, Trans)
            Using TotalsTable As New DataTable()
                m_Logger.Debug("Loading data into table")
                TotalsTable.Locale = Globalization.CultureInfo.InvariantCulture
                TotalsTable.Load(cmd1.ExecuteReader(CommandBehavior.KeyInfo))
                If TotalsTable.Rows.Count > 0 Then
                    m_Logger.DebugFormat("Table contains {0} rows", TotalsTable.Rows.Count)

                    'Construct an INSERT Statement

                    'Build the field list
                    Dim SQLText As Text.StringBuilder

                    Dim mustSetIdentity As Boolean
                    Dim identityOn As Byte() = Text.Encoding.UTF8.GetBytes("SET IDENTITY_INSERT " & TotalsTable.TableName & " ON;" & vbCrLf)
                    Dim identityOff As Byte() = Text.Encoding.UTF8.GetBytes("SET IDENTITY_INSERT " & TotalsTable.TableName & " OFF;" & vbCrLf)

                    mustSetIdentity = SQLCEDatabaseFunctions.DoesTableHaveIdentityColummn(Conn, Trans, TotalsTable.TableName)

                    SQLText = New System.Text.StringBuilder
                    SQLText.Append(String.Format("INSERT INTO {0} (", TotalsTable.TableName))

                    For Each Field As DataColumn In TotalsTable.Columns
                        SQLText.Append(String.Format("[{0}]", Field.ColumnName))
                        If TotalsTable.Columns.IndexOf(Field) < TotalsTable.Columns.Count - 1 Then
                            SQLText.Append(",")
                        Else
                            SQLText.Append(") ")
                        End If
                    Next

                    Dim Start As Byte() = Text.Encoding.UTF8.GetBytes(SQLText.ToString)

                    Dim FileMode As IO.FileMode
                    If Not IO.File.Exists(Filename) Then
                        FileMode = IO.FileMode.Create
                    Else
                        FileMode = IO.FileMode.Append
                    End If

                    Using BackupFileStream As New IO.FileStream(Filename, FileMode)

                        'First write the identity statement
                        If mustSetIdentity Then
                            BackupFileStream.Write(identityOn, 0, identityOn.Count)
                        End If

                        For Each Row As DataRow In TotalsTable.Rows

                            SQLText = New Text.StringBuilder
                            SQLText.Append("VALUES (")
                            For Each Field As DataColumn In TotalsTable.Columns

                                Dim Value As Object
                                ' SQL Server cannot directly convert numbers with a comma decimal separator into a number.
                                If Field.DataType Is GetType(String) Then
                                    If Not IsDBNull(Row(Field)) Then
                                        Value = (String.Format("'{0}'", CType(Row(Field), String).Replace("'", "''").Replace(vbCr, "' + CHAR(13) + '").Replace(vbLf, "' + CHAR(10) + '")))
                                    Else
                                        Value = "''"
                                    End If
                                ElseIf Field.DataType Is GetType(DateTime) Then
                                    Dim dt = Row(Field)
                                    If dt IsNot DBNull.Value Then
                                        Value = (String.Format(Globalization.CultureInfo.InvariantCulture, "'{0:yyyy-MM-dd HH:mm:ss.fff}'", CType(Row(Field), Date)))
                                    Else
                                        Value = "NULL"
                                    End If

                                ElseIf Field.DataType Is GetType(Byte()) Then
                                    If Not IsDBNull(Row(Field)) Then
                                        Value = "0x" & BitConverter.ToString(CType(Row(Field), Byte())).Replace("-", "")
                                    Else
                                        Value = "NULL"
                                    End If
                                ElseIf Field.DataType Is GetType(Decimal) Then
                                    If Not IsDBNull(Row(Field)) Then
                                        Dim NumberAsString As String = CType(Row(Field), Decimal).ToString
                                        Value = NumberAsString.Replace(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, ".")
                                    Else
                                        Value = "NULL"
                                    End If

                                Else
                                    If Not IsDBNull(Row(Field)) Then
                                        If TypeOf Row(Field) Is Boolean Then
                                            Value = If(CBool(Row(Field)), "1", "0")
                                        Else
                                            Value = Convert.ToString(Row(Field), Globalization.CultureInfo.InvariantCulture)
                                        End If
                                    Else
                                        Value = "NULL"

                                    End If

                                End If


                                SQLText.Append(Value)


                                If TotalsTable.Columns.IndexOf(Field) < TotalsTable.Columns.Count - 1 Then
                                    SQLText.Append(",")
                                Else
                                    SQLText.AppendLine(");")
                                End If
                            Next

                            Dim Values As Byte() = Text.Encoding.UTF8.GetBytes(SQLText.ToString)

                            BackupFileStream.Write(Start, 0, Start.Count)
                            BackupFileStream.Write(Values, 0, Values.Count)

                        Next

                        'Lastly, write the identity statement to turn off :
                        If mustSetIdentity Then
                            BackupFileStream.Write(identityOff, 0, identityOff.Count)
                        End If

                        BackupFileStream.Close()
                    End Using

                    records = TotalsTable.Rows.Count
                    m_Logger.Debug("Archive generated")
                Else
                    m_Logger.Debug("Table contains no data")

                End If
            End Using
        End Using

        Return records
    End Function

    ''' <summary>
    ''' Create CSV Files for a single totals table
    ''' </summary>
    ''' <param name="Filename">Name of the file to export</param>
    ''' <param name="SQL">SQL Statement used to select the records to export</param>
    ''' <param name="Conn">Database connection used to load records</param>
    ''' <param name="Trans"> DB Transaction</param>
    ''' <remarks></remarks>
    Private Sub WriteToCSVFile(ByRef Filename As String, ByVal SQL As String, ByVal Conn As System.Data.SqlClient.SqlConnection, ByVal Trans As System.Data.SqlClient.SqlTransaction)
        m_Logger.Debug("Command = " & SQL)

        'Get the data
        Using cmd1 As New System.Data.SqlClient.SqlCommand(SQL, Conn, Trans)
            Using TotalsTable As New TotalsTable(Me.TableName, "2")
                m_Logger.Debug("Loading data into table")
                TotalsTable.Locale = Globalization.CultureInfo.InvariantCulture
                TotalsTable.Load(cmd1.ExecuteReader())
                If TotalsTable.Rows.Count > 0 Then
                    m_Logger.DebugFormat("Table contains {0} rows", TotalsTable.Rows.Count)
                    Dim SQLText As New Text.StringBuilder

                    Dim fields As List(Of MXColumn) = (From c As MXColumn In TotalsTable.Columns
                                      Order By c.IndexID
                                      Select c).ToList

                    'Build the column headers
                    For Each column As MXColumn In fields
                        SQLText.Append(column.ColumnName)
                        If TotalsTable.Columns.IndexOf(column) < TotalsTable.Columns.Count - 1 Then
                            SQLText.Append("|")
                        Else
                            SQLText.AppendLine()
                        End If
                    Next

                    Using BackupFileStream As New IO.FileStream(Filename, IO.FileMode.Create)

                        Dim Header As Byte() = Text.Encoding.UTF8.GetBytes(SQLText.ToString)

                        BackupFileStream.Write(Header, 0, Header.Count)

                        For Each Row As DataRow In TotalsTable.Rows
                            SQLText = New System.Text.StringBuilder

                            ' convert numbers to Invariant Culture decimal separator for CSV files as Excel uses Current Culture
                            For Each column As MXColumn In fields

                                Dim Value As Object = Row(column)
                                If Value IsNot Nothing AndAlso Not IsDBNull(Value) Then
                                    SQLText.Append(column.setValueToXmlFile(Value))
                                End If


                                If TotalsTable.Columns.IndexOf(column) < TotalsTable.Columns.Count - 1 Then
                                    SQLText.Append("|")
                                Else
                                    SQLText.AppendLine()
                                End If
                            Next

                            Dim Values As Byte() = Text.Encoding.UTF8.GetBytes(SQLText.ToString)

                            BackupFileStream.Write(Values, 0, Values.Count)
                        Next

                        BackupFileStream.Close()
                    End Using

                    m_Logger.Debug("CSV generated")

                Else
                    'No records - no file name
                    m_Logger.Debug("Table contains no data")
                    Filename = Nothing
                End If
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Create Excel file
    ''' </summary>
    ''' <param name="Filename">Name of the file to export</param>
    ''' <param name="SQL">SQL Statement used to select the records to export</param>
    ''' <param name="Conn">Database connection used to load records</param>
    ''' <param name="g">Object used for drawing and text writing purposes</param>
    ''' <param name="XML">XML writer to write the export to</param>
    ''' <returns>The total number of records written</returns>
    ''' <remarks></remarks>
    Private Function WriteToExcelFile(ByRef Filename As String, ByVal SQL As String, ByVal Conn As System.Data.SqlClient.SqlConnection, ByVal g As System.Drawing.Graphics, ByVal XML As Xml.XmlWriter, ByVal Trans As System.Data.SqlClient.SqlTransaction) As Integer

        Dim rowCount As Integer

        m_Logger.Debug("Command = " & SQL)

        'Get the data
        Using cmd1 As New System.Data.SqlClient.SqlCommand(SQL, Conn, Trans)
            Using TotalsTable As New TotalsTable(Me.TableName, "2")
                TotalsTable.TableNameTranslated = Me.TableDescription
                m_Logger.Debug("Loading data into table")
                TotalsTable.Locale = Globalization.CultureInfo.InvariantCulture
                TotalsTable.Load(cmd1.ExecuteReader())
                If TotalsTable.Rows.Count > 0 Then
                    rowCount = TotalsTable.Rows.Count
                    m_Logger.DebugFormat("Table {0} contains {1} rows", TableName, TotalsTable.Rows.Count)

                    ExcelBase.WriteTable(TotalsTable, XML, g)

                    m_Logger.Debug("Excel generated")

                Else
                    'No records - no file name
                    m_Logger.Debug("Table contains no data")
                    Filename = Nothing
                End If
            End Using
        End Using

        Return rowCount

    End Function


    ''' <summary>
    ''' Restore totals table from archive
    ''' </summary>
    ''' <param name="Filename">Name of the file to import</param>
    ''' <param name="Conn">Database connection used to insert data</param>
    ''' <param name="Trans">DB Transaction</param>
    ''' <returns>True if successful False if not</returns>
    ''' <remarks></remarks>
    Public Function RestoreArchive(ByVal Filename As String, ByVal Conn As System.Data.SqlClient.SqlConnection, ByVal Trans As System.Data.SqlClient.SqlTransaction) As Boolean

        m_Logger.DebugFormat("Restoring totals table {0} from {1}", TableName, Filename)

        If Conn.State <> ConnectionState.Open Then
            Conn.Open()
        End If

        'Issue specific hack to ensure the departments exist
        If Filename.Contains("PLUTOT") Then 'Only plu totals records need to know about departments. Avoids picking up PLUSUBPLUTOT tables.

            Dim t As MXTable = InMemoryDatabase.GetDepartmentTable
            For Each r As DataRow In t.Rows

                Dim SQLText = "INSERT INTO DEPT([DID],[DESC]) VALUES (@DID,@DESC)"
                Using cmd As New System.Data.SqlClient.SqlCommand(SQLText, Conn, Trans)
                    cmd.Parameters.AddWithValue("@DID", CStr(r(t.GetColumnLongName("DID"))))
                    cmd.Parameters.AddWithValue("@DESC", CStr(r(t.GetColumnLongName("DESC"))))
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As System.Data.SqlClient.SqlException
                        ' ignore record already exists error
                        If ex.Number <> 2627 Then
                            Throw
                        End If
                    End Try
                End Using
            Next
        End If

        Using BackupFileStream As New IO.StreamReader(Filename)
            Dim SQL As String = Nothing

            Dim IDOn As Boolean = False
            While InlineAssignHelper(SQL, BackupFileStream.ReadLine()) IsNot Nothing

                ' SCALES are able to enter totals with zero MIDs, so a real MID is assigned during this process
                ' therefore setting Identity on and must be used after running this script and turned off after running this script
                If SQL.StartsWith("INSERT INTO SCALE") And Not IDOn Then
                    Using cmd As New System.Data.SqlClient.SqlCommand("SET IDENTITY_INSERT [SCALE] ON;", Conn, Trans)
                        cmd.ExecuteNonQuery()
                        IDOn = True
                    End Using
                End If
                If Not SQL.StartsWith("INSERT INTO SCALE") And IDOn Then
                    Using cmd As New System.Data.SqlClient.SqlCommand("SET IDENTITY_INSERT [SCALE] OFF;", Conn, Trans)
                        cmd.ExecuteNonQuery()
                        IDOn = False
                    End Using
                End If

                FixSQLStatement(SQL)
                Using cmd As New System.Data.SqlClient.SqlCommand(SQL, Conn, Trans)
                    m_Logger.Debug(SQL)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As System.Data.SqlClient.SqlException
                        ' ignore record already exists error
                        If ex.Number <> 2627 Then
                            Throw
                        End If
                    End Try
                End Using

            End While

        End Using

        Return True

    End Function

    ''' <summary>
    ''' Fix problems with SQL Statements
    ''' </summary>
    ''' <param name="SQL">SQL Statement to fix</param>
    ''' <remarks></remarks>
    Private Shared Sub FixSQLStatement(ByRef SQL As String)

        If SQL.StartsWith(STR_INSERT_INTO_SCALE) Then

            Dim SQLParts() As String = SQL.Split(","c)
            Dim SCALE_SETTINGS_Index As Integer
            Dim Values_SETTINGS_Index As Integer

            For index As Integer = 0 To SQLParts.Length - 1
                If SQLParts(index).Contains("[SCALE_SETTINGS_RECORD]") Then
                    SCALE_SETTINGS_Index = index
                ElseIf SQLParts(index).Contains(") VALUES (") Then
                    Values_SETTINGS_Index = index
                End If
            Next

            If SCALE_SETTINGS_Index > 0 And Values_SETTINGS_Index > 0 Then
                Dim ValueIndex As Integer = SCALE_SETTINGS_Index + Values_SETTINGS_Index
                If SQLParts(ValueIndex) = String.Empty Then
                    m_Logger.Debug("Fixing SCALE_SETTINGS_VALUE in SQL statement " + SQL)
                    SQLParts(ValueIndex) = STR_NULL
                End If
                SQL = String.Join(",", SQLParts)
            End If

        End If

    End Sub

    Private Const STR_NULL As String = "NULL"
    Private Const STR_INSERT_INTO_SCALE As String = "INSERT INTO SCALE"
    Private Const STR_FIELD_SEPARATOR As String = "|"

    ''' <summary>
    ''' Delete totals prior to a certain date
    ''' </summary>
    ''' <param name="StartDate">Earliest date to backup</param>
    ''' <param name="EndDate">Latest date to backup</param>
    ''' <param name="Conn">Database connection used to load records</param>
    ''' <param name="Trans">DB Transaction</param>
    ''' <returns>Return True if successful, False if not</returns>
    ''' <remarks></remarks>
    Public Function DeleteTotals(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Conn As System.Data.SqlClient.SqlConnection, ByVal Trans As System.Data.SqlClient.SqlTransaction) As Boolean
        m_Logger.DebugFormat("Deleting totals from table {0}", TableName)
        Dim RecordsAffected As Integer

        Dim strStartDate As String = StartDate.ToString(STR_DATE_FORMAT_TOTALS)
        Dim strEndDate As String = EndDate.ToString(STR_DATE_FORMAT_TOTALS)

        'Build commands
        Dim DeleteSQL As String = String.Format("DELETE FROM {0} WHERE COLLECT_DATE BETWEEN '{1}' AND '{2}'",
                           TableName, strStartDate, strEndDate)


        'Clear data rows
        m_Logger.Debug("Command = " & DeleteSQL)

        If Conn.State <> ConnectionState.Open Then
            Conn.Open()
        End If

        Using cmd1 As New System.Data.SqlClient.SqlCommand(DeleteSQL, Conn, Trans)

            RecordsAffected = cmd1.ExecuteNonQuery

            m_Logger.Debug(RecordsAffected & " records affected")


        End Using


        If RecordsAffected <> -1 Then

            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Get the number of records in a table between the specified dates
    ''' </summary>
    ''' <param name="StartDate">Starting date of interval to count records in</param>
    ''' <param name="EndDate">Ending date (inclusive) of interval to count records in</param>
    ''' <param name="Conn">Database connection used to load records</param>
    ''' <param name="Trans"> DB Transaction</param>
    ''' <returns>The number of totals records between these dates for this table</returns>
    ''' <remarks></remarks>
    Friend Function GetRowCount(ByVal StartDate As Date,
                               ByVal EndDate As Date,
                               ByVal Conn As System.Data.SqlClient.SqlConnection, ByVal Trans As System.Data.SqlClient.SqlTransaction) As Integer
        m_Logger.DebugFormat("Getting row count for {0} between {1} and {2}", TableName, StartDate.ToString(STR_DATE_FORMAT_TOTALS), EndDate.ToString(STR_DATE_FORMAT_TOTALS))

        Dim rowcount As Integer

        Dim strStartDate As String = StartDate.ToString(STR_DATE_FORMAT_TOTALS)
        Dim strEndDate As String = EndDate.ToString(STR_DATE_FORMAT_TOTALS)

        'Build commands
        Dim CountSQL As String = String.Format("SELECT COUNT(*) FROM {0} WHERE COLLECT_DATE BETWEEN '{1}' AND '{2}'",
            TableName, strStartDate, strEndDate)

        m_Logger.Debug("Command = " & CountSQL)

        If Conn.State <> ConnectionState.Open Then
            Conn.Open()
        End If

        Using cmd1 As New System.Data.SqlClient.SqlCommand(CountSQL, Conn, Trans)
            Using reader As System.Data.SqlClient.SqlDataReader = cmd1.ExecuteReader()

                reader.Read()

                rowcount = reader(0)
            End Using
        End Using

        Return rowcount

    End Function

    ''' <summary>
    ''' Returns list of min and max dates for the totals table
    ''' </summary>
    ''' <param name="Conn">Database connection used to select oldest and newest totals dates</param>
    ''' <returns>List of min and max collect dates</returns>
    ''' <remarks></remarks>
    Friend Function GetMinMaxDates(ByVal Conn As System.Data.SqlClient.SqlConnection) As List(Of DateTime)
        m_Logger.DebugFormat("Getting date range for table {0}", TableName)

        'Build commands
        Dim CountSQL As String = String.Format("SELECT MIN(COLLECT_DATE) AS OLDEST, MAX(COLLECT_DATE) AS NEWEST FROM {0}",
           TableName)

        'List of dates for the totals table - first is min date, last is maxdate
        GetMinMaxDates = New List(Of DateTime)

        m_Logger.Debug("Command = " & CountSQL)

        If Conn.State <> ConnectionState.Open Then
            Conn.Open()
        End If


        Using cmd1 As New System.Data.SqlClient.SqlCommand(CountSQL, Conn)
            Using reader As System.Data.SqlClient.SqlDataReader = cmd1.ExecuteReader()

                reader.Read()
                If reader(0) IsNot DBNull.Value Then
                    'Oldest date
                    GetMinMaxDates.Add(DateTime.Parse(reader(0)))
                End If

                If reader(1) IsNot DBNull.Value Then
                    'newest date
                    GetMinMaxDates.Add(DateTime.Parse(reader(1)))
                End If

            End Using

        End Using

        Return GetMinMaxDates

    End Function

    ''' <summary>
    ''' Add the parent record to the database
    ''' </summary>
    ''' <param name="ID">ID part(s) of the record</param>
    ''' <param name="OtherParentTableName">The Parant Table name Associated with the Totals record being imported</param>
    ''' <returns>Database object, or Nothing if table does not use a parent</returns>
    ''' <remarks></remarks>
    Friend Function CheckAndAddParentRecord(ByVal ID As List(Of String), Optional OtherParentTableName As String = Nothing) As Object

        Dim desc As String = $"{Localisation.Translate.GetScreenText(BaseRecordCaption)} {GetIDAsString(ID)}" 'Setup Default Description in case not exists on the totals file being imported.

        'Attempt to find an parent table record to link to
        Dim AssociatedParentTable As MXTable = If(OtherParentTableName IsNot Nothing, 'is the associated table defined on the file being imported
            (From tables As MXTable In InMemoryDatabase.Tables
                Where tables.ShortName = OtherParentTableName
                Select tables).FirstOrDefault, ParentTable)

        If AssociatedParentTable IsNot Nothing Then
            'Found parent table
            Dim ParentRecord As DataRow = Nothing
            If AssociatedParentTable.Index.Count = 1 Then
                ParentRecord = (From r As DataRow In AssociatedParentTable.Rows
                                Where CStr(r(AssociatedParentTable.Index.Item(0))) = ID(0)
                                Select r
                               ).FirstOrDefault
            ElseIf AssociatedParentTable.Index.Count = 2 Then
                ParentRecord = (From r As DataRow In AssociatedParentTable.Rows
                                Where CStr(r(AssociatedParentTable.Index(0))) = ID(0) And CStr(r(AssociatedParentTable.Index(1))) = ID(1)
                                Select r
                               ).FirstOrDefault
            End If

            'Get Description of ParentRecord in case price changed
            If ParentRecord IsNot Nothing Then
                Dim descField As MXColumn = (From c As MXColumn In AssociatedParentTable.Columns
                                              Where c.DisplayField
                                              Select c
                                             ).FirstOrDefault
                If descField IsNot Nothing Then
                    desc = EditorManager.RemoveXMLABML(CStr(ParentRecord(descField.ColumnName)), EditorManager.LineFeedReplacementEnum.CRLF)
                End If
            End If
        End If

        Return AddOrUpdateParent(ID, desc)

    End Function

    ''' <summary>
    ''' Get the parent table ID as a string.  Defaults to comma delimited
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Shared Function GetIDAsString(ByVal ID As List(Of String)) As String

        GetIDAsString = ""
        For Each p1 As String In ID
            GetIDAsString = GetIDAsString & p1 & ","
        Next

        GetIDAsString = GetIDAsString.Substring(0, GetIDAsString.Length - 1)

    End Function

    Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function

    Protected Function GetFieldValue(ByVal newRow As System.Data.DataRow, ByVal fieldName As String) As Object

        If newRow.Table.Columns.Contains(fieldName) Then
            Dim fieldValue As Object = newRow(fieldName)
            If IsDBNull(fieldValue) Then
                fieldValue = Nothing
            End If
            Return fieldValue
        End If

        Return Nothing
    End Function

    Friend Function AddOrUpdateOperator(ByVal ID As List(Of String), ByVal DESC As String) As OPR
        Dim OPID As Integer = ID.Item(0)

        Dim newOperator As OPR = (From w In SQLCEDatabaseFunctions.DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added) _
                                                .Select(Function(obj) obj.Entity).OfType(Of OPR)() _
                                  Where w.OPID = OPID).FirstOrDefault()

        If newOperator Is Nothing Then
            'Lookup in DB
            newOperator = SQLCEDatabaseFunctions.DB1Context.OPRs.FirstOrDefault(Function(w) w.OPID = OPID)

            If newOperator Is Nothing Then
                newOperator = OPR.CreateOPR(OPID)

                newOperator.ONM = DESC
            Else
                If newOperator.ONM <> DESC Then
                    newOperator.ONM = DESC
                Else
                    'Nothing changed
                    Return newOperator
                End If
            End If

            If newOperator.EntityState = EntityState.Detached Then
                SQLCEDatabaseFunctions.DB1Context.AddToOPRs(newOperator)
            End If

        End If

        Return newOperator


    End Function

    Friend Function AddOrUpdateTax(ByVal ID As List(Of String), ByVal DESC As String) As TAX
        Dim TXID As Integer = ID.Item(0)

        Dim newTax As TAX = (From w In SQLCEDatabaseFunctions.DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added) _
                                    .Select(Function(obj) obj.Entity).OfType(Of TAX)()
                             Where w.TXID = TXID _
                             ).FirstOrDefault
        If newTax Is Nothing Then
            'Lookup in DB
            newTax = SQLCEDatabaseFunctions.DB1Context.TAXes.FirstOrDefault(Function(w) w.TXID = TXID)

            If newTax Is Nothing Then

                newTax = TAX.CreateTAX(TXID)
                newTax.DESC = DESC
            Else
                If newTax.DESC <> DESC Then
                    newTax.DESC = DESC
                Else
                    'Nothing changed
                    Return newTax
                End If
            End If

            If newTax.EntityState = EntityState.Detached Then
                SQLCEDatabaseFunctions.DB1Context.AddToTAXes(newTax)
            End If
        End If

        Return newTax

    End Function

    Friend Function AddOrUpdateDepartment(ByVal ID As List(Of String), ByVal DESC As String) As DEPT

        Dim DID As Integer = ID.Item(0)

        Dim newDEPT As DEPT = (From w In SQLCEDatabaseFunctions.DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added) _
                                      .Select(Function(obj) obj.Entity).OfType(Of DEPT)()
                              Where w.DID = DID _
                             ).FirstOrDefault

        If newDEPT Is Nothing Then
            newDEPT = SQLCEDatabaseFunctions.DB1Context.DEPTs.FirstOrDefault(Function(w) w.DID = DID)
            If newDEPT Is Nothing Then

                newDEPT = DEPT.CreateDEPT(DID, DESC)
            Else
                If newDEPT.DESC <> DESC Then
                    newDEPT.DESC = DESC
                Else
                    'Nothing changed
                    Return newDEPT
                End If
            End If

            If newDEPT.EntityState = EntityState.Detached Then
                SQLCEDatabaseFunctions.DB1Context.AddToDEPTs(newDEPT)
            End If
        End If

        Return newDEPT

    End Function

    Friend Function AddOrUpdateOffer(ByVal ID As List(Of String), ByVal DESC As String) As MM

        Dim MMID As Long = ID.Item(0)

        Dim newOffer As MM = (From w In SQLCEDatabaseFunctions.DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added) _
                                     .Select(Function(obj) obj.Entity).OfType(Of MM)()
                              Where w.MMID = MMID _
                             ).FirstOrDefault

        If newOffer Is Nothing Then
            newOffer = SQLCEDatabaseFunctions.DB1Context.MMs.FirstOrDefault(Function(w) w.MMID = MMID)
            If newOffer Is Nothing Then

                newOffer = MM.CreateMM(MMID, DESC)
            Else
                If newOffer.DESC <> DESC Then
                    newOffer.DESC = DESC
                Else
                    'Nothing changed
                    Return newOffer
                End If
            End If

            If newOffer.EntityState = EntityState.Detached Then
                SQLCEDatabaseFunctions.DB1Context.AddToMMs(newOffer)
            End If

        End If

        Return newOffer
    End Function

    Friend Function AddOrUpdateNetwork(ByVal NETID As Integer) As NETWORK

        Const NetworkDescriptionPrefix As String = "Network "

        Dim newNetwork As NETWORK = (From w In SQLCEDatabaseFunctions.DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added) _
                                            .Select(Function(obj) obj.Entity).OfType(Of NETWORK)()
                              Where w.NETID = NETID _
                             ).FirstOrDefault

        If newNetwork Is Nothing Then
            newNetwork = SQLCEDatabaseFunctions.DB1Context.NETWORKs.FirstOrDefault(Function(w) w.NETID = NETID)
            If newNetwork Is Nothing Then

                Dim scaleDescription As String = String.Concat(NetworkDescriptionPrefix, CStr(NETID))


                newNetwork = NETWORK.CreateNETWORK(NETID)
                newNetwork.DESC = scaleDescription
                newNetwork.SCALE_TYPE = InMemoryDatabase.ScaleType
                newNetwork.SCALE_PHASE = InMemoryDatabase.Version


                SQLCEDatabaseFunctions.DB1Context.AddToNETWORKs(newNetwork)
            End If
        End If

        Return newNetwork
    End Function

    ''' <summary>
    ''' Retrieve a department record. 
    ''' </summary>
    ''' <param name="ID">Department ID</param>
    ''' <returns>A database object from persisted or from memory, returns nothing if not found</returns>
    ''' <remarks></remarks>
    Friend Function GetDepartment(ByVal ID As Integer) As DEPT

        'Look for recently added record
        Dim newDept As DEPT = (From w In SQLCEDatabaseFunctions.DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added) _
                                      .Select(Function(obj) obj.Entity).OfType(Of DEPT)()
                              Where w.DID = ID _
                             ).FirstOrDefault

        If newDept Is Nothing Then
            'lookup on db
            newDept = SQLCEDatabaseFunctions.DB1Context.DEPTs.FirstOrDefault(Function(w) w.DID = ID)

        End If

        Return newDept


    End Function

    ''' <summary>
    ''' Generic routine used to setup PYT values on a totals record based on the range and sales value specified.
    ''' NOTE: Generated SQL returns a recordset in alphabetically order + PYoptional entries
    ''' </summary>
    ''' <param name="PaymentFieldName">The name of the field to augment on the TOT Database table</param>
    ''' <param name="PYTSalesRecord">The record to set the value on</param>
    ''' <param name="SalesAmount">The value of the field</param>
    ''' <remarks></remarks>
    Friend Sub CalculateValuesForPaymentType(ByVal PaymentFieldName As String, ByVal PYTSalesRecord As PAYMENT_TYPE_SALES, ByVal SalesAmount As Decimal)
        m_Logger.DebugFormat("CalculateValuesForPaymentType Field = {0} Amount = {1}", PaymentFieldName, SalesAmount)


        ' Grab Type ID
        ' Order is wrong in totals file.  ValuePYT20 = PaymentFieldName
        Dim PaymentID As Integer

        Dim chars As Char() = PaymentFieldName.ToCharArray()
        Dim intval As String = Nothing
        For Each c As Char In chars
            If Char.IsDigit(c) Then
                intval &= c.ToString
            End If
        Next
        PaymentID = intval
        m_Logger.Trace("The payment type ID is " & PaymentID)
        Dim PT As PAY
        If PaymentID > 0 Then
            PT = getEntityByKey(Of PAY)("PAYID", PaymentID) 'attempts to find record in memory 
        Else
            PT = Nothing
        End If


        If PT IsNot Nothing Then
            m_Logger.DebugFormat("Payment type exists ID = {0} {1}", PT.PAYID, PT.DESC)
            Select Case PT.PYT 'Zero is unknown group.. Mostly found when summing a range of payments types. - Dated 25/02/2016
                Case 1
                    PYTSalesRecord.PYT1 += SalesAmount
                Case 2
                    PYTSalesRecord.PYT2 += SalesAmount
                Case 3
                    PYTSalesRecord.PYT3 += SalesAmount
                Case 4
                    PYTSalesRecord.PYT4 += SalesAmount
                Case 5
                    PYTSalesRecord.PYT5 += SalesAmount
                Case 6
                    PYTSalesRecord.PYT6 += SalesAmount
                Case 7
                    PYTSalesRecord.PYT7 += SalesAmount
                Case 8
                    PYTSalesRecord.PYT8 += SalesAmount
                Case 9
                    PYTSalesRecord.PYT9 += SalesAmount
                Case 10
                    PYTSalesRecord.PYT10 += SalesAmount
                Case 11
                    PYTSalesRecord.PYT11 += SalesAmount
                Case 12
                    PYTSalesRecord.PYT12 += SalesAmount
                Case 13
                    PYTSalesRecord.PYT13 += SalesAmount
                Case 14
                    PYTSalesRecord.PYT14 += SalesAmount
                Case 15
                    PYTSalesRecord.PYT15 += SalesAmount
                Case 16
                    PYTSalesRecord.PYT16 += SalesAmount
                Case 17
                    PYTSalesRecord.PYT17 += SalesAmount
                Case 18
                    PYTSalesRecord.PYT18 += SalesAmount
                Case 19
                    PYTSalesRecord.PYT19 += SalesAmount
                Case 20
                    PYTSalesRecord.PYT20 += SalesAmount
                Case Else
                    'Other
                    PYTSalesRecord.PYT0 += SalesAmount

            End Select
        Else
            'Other
            m_Logger.DebugFormat("Payment Type with ID {0} does not exist!", PaymentID)
            PYTSalesRecord.PYT0 += SalesAmount
        End If

    End Sub

    ''' <summary>
    ''' Retrieve the entityObject by the key member passed.
    ''' Optimised to find record in memory (quicker than find)
    ''' </summary>
    ''' <param name="keyFieldName">The keyfieldname</param>
    ''' <param name="keyValue">The keyfield value.. Complex keys will need to call getentitybykey directly with the key members.  Implissit for performance only to be used by developer</param>
    ''' <returns>The entity object from memory or db. Nothing if not found.  still may need to attach the object to context.
    ''' When using entity object, call attach(object) to attach object to event context
    ''' </returns>
    ''' <remarks></remarks>
    Protected Function getEntityByKey(Of T As {Data.Objects.DataClasses.EntityObject})(ByVal keyFieldName As String, ByVal keyValue As Object) As T
        Return getEntityByKey(Of T)(New System.Data.EntityKeyMember(keyFieldName, keyValue))
    End Function

    ''' <summary>
    ''' Retrieve the entityObject by the key member passed.
    ''' Optimised to find record in memory (quicker than find)
    ''' </summary>
    ''' <param name="keyValuePair">The key/value pair</param>
    ''' <returns>The entity object from memory or db. Nothing if not found.  still may need to attach the object to context.
    ''' When using entity object, call attach(object) to attach object to event context
    ''' </returns>
    ''' <remarks></remarks>
    Protected Function getEntityByKey(Of T As {Data.Objects.DataClasses.EntityObject})(ByVal keyValuePair As Data.EntityKeyMember) As T

        Return getEntityByKey(Of T)({keyValuePair})

    End Function
    Protected Function getEntityByKey(Of T As {Data.Objects.DataClasses.EntityObject})(ByVal entityKeyValues As IEnumerable(Of Data.EntityKeyMember)) As T


        Dim objT As System.Type = GetType(T)

        Dim key As New EntityKey(String.Format("{0}.{1}s", SQLCEDatabaseFunctions.DB1Context.DefaultContainerName, objT.Name), entityKeyValues)

        Dim obj As Object = Nothing
        Dim objSE As ObjectStateEntry = Nothing

        If SQLCEDatabaseFunctions.DB1Context.ObjectStateManager.TryGetObjectStateEntry(key, objSE) = True Then
            Return objSE.Entity
        ElseIf SQLCEDatabaseFunctions.DB1Context.TryGetObjectByKey(key, obj) Then
            Return obj
        End If

        Return Nothing

    End Function

#Region "HELPER_FUNCTIONS"

    ' From http://stackoverflow.com/questions/2200771/getting-the-name-of-an-entity-set-from-its-type

    Protected Shared Function GetEntitySetName(Of T)(ByVal context As ObjectContext) As String
        Dim typeName As String = GetType(T).Name

        Dim es As EntityContainer = context.MetadataWorkspace.GetEntityContainer(context.DefaultContainerName, DataSpace.CSpace)

        Return (From meta In es.BaseEntitySets _
                                        Where meta.ElementType.Name = typeName _
                                        Select meta.Name).First()
    End Function

    Protected Shared Function getObjectQuery(Of TT)(ByVal context As ObjectContext) As ObjectQuery(Of TT)
        Dim objT As Type = GetType(TT)

        ' The following line pulls out the method info for the CreateObjectSet method defined on the ObjectContext class.
        ' This is a method defined on the base class of our EF class (created when we built the model), and is a
        ' generic method. We then create a generic version based on the type of the class passed in as our type parameter.
        ' We can then invoke the method to create an object of type ObjectSet(Of TT), which is returned as an ObjectQuery(Of TT).
        Dim method As Reflection.MethodInfo = context.GetType.GetMethod("CreateObjectSet", System.Type.EmptyTypes)
        Dim generic As Reflection.MethodInfo = method.MakeGenericMethod(New Type() {objT})
        Dim objQuery As Object = generic.Invoke(context, Nothing)

        If objQuery IsNot Nothing Then
            Return DirectCast(objQuery, ObjectQuery(Of TT))
        Else
            Throw New ApplicationException("Could not find object query for type=" + GetType(TT).FullName)
        End If
    End Function

    Protected Shared Function getEntityCollection(Of TT As {Class, Data.Objects.DataClasses.IEntityWithRelationships})(ByVal container As Data.Objects.DataClasses.EntityObject) As Data.Objects.DataClasses.EntityCollection(Of TT)
        Dim objT As Type = GetType(Data.Objects.DataClasses.EntityCollection(Of TT))

        ' The following line gets the properties for a given type at runtime so that we dont
        ' need to know which one to pick
        Dim pis As Reflection.PropertyInfo() = container.GetType.GetProperties


        For Each pi As Reflection.PropertyInfo In pis
            If pi.PropertyType Is objT Then
                Return CType(pi.GetValue(container, Nothing), Data.Objects.DataClasses.EntityCollection(Of TT))

            End If
        Next

        Throw New ApplicationException("Could not find entity collection for type=" + GetType(TT).FullName)
    End Function
#End Region

    ''' <summary>
    ''' Replaces MAC Addresses with MIDs in the totals table
    ''' </summary>
    ''' <param name="Row">Table row to modify</param>
    ''' <param name="NetworkRecord"></param>
    ''' <remarks></remarks>
    Private Shared Sub SetMIDForTotal(ByRef Row As DataRow, ByVal NetworkRecord As NETWORK)
        'Replace MAC with MID
        If Row.Table.Columns.Contains("MID") Then
            Dim MID As String = CStr(Row("MID"))

            If Not IsNumeric(MID) Then
                'MID is some type of address rather than a number
                'Network should already be loaded
                NetworkRecord.SCALEs.Load()
                Dim macScale As SCALE = (From w As SCALE In NetworkRecord.SCALEs Where w.MAC_ADDRESS = MID).FirstOrDefault()
                If macScale IsNot Nothing Then
                    MID = macScale.PHYSICAL_MID
                Else
                    'Problem, address or MID cannot be found
                    Throw New ApplicationException("Failed to find a scale with a MAC Address of " & MID)
                End If

            End If

            Row("MID") = CLng(MID)
        End If
    End Sub

    Private _CurrentDate As Date = Now.Date
    Friend Property CurrentDate() As Date
        Get

            Return _CurrentDate
        End Get
        Set(ByVal Value As Date)
            _CurrentDate = Value
        End Set
    End Property

    Private _InMemoryDatabase As MXDatabase
    Friend Property InMemoryDatabase() As MXDatabase
        Get
            Return _InMemoryDatabase
        End Get
        Set(ByVal Value As MXDatabase)
            _InMemoryDatabase = Value
        End Set
    End Property

    Private _ParentTable As MXTable
    Friend Property ParentTable() As MXTable
        Get
            Return _ParentTable
        End Get
        Set(ByVal Value As MXTable)
            _ParentTable = Value
        End Set
    End Property

    ''' <summary>
    ''' Compact culture
    ''' </summary>
    Friend Shared ReadOnly Property CurrentCulture As Globalization.CultureInfo
        Get
            Return m_CurrentCulture
        End Get
    End Property

    Public Enum ExportTypeEnum
        Archive
        ExportCSV
        ExportExcel
        ' The names the callers in MXTool use.
        CSV = ExportCSV
        Text = ExportCSV
        Excel = ExportExcel
    End Enum

#Region "Properties"

    ''' <summary>
    ''' Get the Localised Description for the TableName
    ''' </summary>
    Public ReadOnly Property TableDescription As String
        Get
            Return Localisation.Translate.GetScreenText(TableName)
        End Get
    End Property


    ''' <summary>
    ''' Get the name of the table to archive
    ''' </summary>
    Public MustOverride ReadOnly Property TableName As String

    ''' <summary>
    ''' Get the name of the parent table. 
    ''' </summary>
    Public Overridable ReadOnly Property ParentTableName As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Get name the base record caption. 
    ''' </summary>
    Friend Overridable ReadOnly Property BaseRecordCaption As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Get sequence of restoring.  The higher the number, the later the table is restored. 
    ''' Tables that don't have a parent will be restored early (negative number) and tables
    ''' with a parent will be set to the depth of the parent structure e.g. the category table
    ''' is restored second (0) and PLUTOT will be restored third (1).  Keep this consistent 
    ''' with the parent table usage of the table schema (table x should not have a higher 
    ''' number than all its parent tables etc.).  Unusual occurances where different 
    ''' nesting levels can occur need special consideration
    ''' NOTE: Tables with the same level value could possibly store simaltaneously if the 
    ''' max degree of parallelism was set to a number greater than 1.  Default value is 
    ''' 99. 
    ''' </summary>
    Friend Overridable ReadOnly Property RestoreOrderID As Integer
        Get
            Return 99
        End Get
    End Property


    ''' <summary>
    ''' Imports a single totals record
    ''' </summary>
    Public MustOverride Function ImportRecord(ByVal NameValuePairs As DataRow, ByVal NetworkRecord As NETWORK, ByVal checkForExistingRow As Boolean) As Object

    ''' <summary>
    ''' Checks if a row exists already
    ''' </summary>
    Protected MustOverride Function countExistingRows(ByVal NetworkID As Integer, ByVal collectDate As Date) As Integer

    ''' <summary>
    ''' Merges the enhanced Totals tabled field data into SQLCE table.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public MustOverride Function MergeRecords(ByVal NetworkID As Long, ByVal NetworkRecord As NETWORK) As Boolean

    ''' <summary>
    ''' Adds or updates parent record
    ''' when importing totals, -t option.
    ''' </summary>
    Public MustOverride Function AddOrUpdateParent(ByVal ID As List(Of String), ByVal DESC As String) As Object
#End Region


End Class
