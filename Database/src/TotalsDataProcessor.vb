' Runs whole-database totals operations: it imports a totals file, archives or exports, restores,
' deletes, and finds the overall date range. Each operation loops over data processors from
' DataProcessorFactory and hands each the same connection and transaction, so all tables change
' together or not at all. ProcessTotals works through DB1Context and its connection. The other
' methods open their own SqlConnection on ConnectionStringDataDB with a serializable transaction.
' Import and restore call PAYMENT_TYPE_SALESProcessor.PopulatePaymentTypeTable before any
' processor runs.
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports System.Globalization
Imports System.Xml
Imports GalleNix
Imports log4net

Public Class TotalsDataProcessor

    Friend Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(TotalsDataProcessor))
    ''' <summary>
    ''' Read once, when the type is initialised, from the culture current at that moment. A later
    ''' culture change does not alter the date range text in ArchiveTotals.
    ''' </summary>
    Private Shared ReadOnly m_DatePattern As String = DateTimeFormatInfo.CurrentInfo.LongDatePattern

    ''' <summary>
    ''' Returns True on success and throws on failure. TotalNameBeingProcessed is updated before
    ''' each table is imported, so after an exception it names the table being worked on.
    ''' </summary>
    Public Shared Function ProcessTotals(ByVal Filename As String, ByVal InMemoryDatabase As MXDatabase, ByVal NetworkID As Integer, ByRef TotalNameBeingProcessed As String) As Boolean
        ReInitDB1Context()

        m_Logger.Debug("Processing totals file " & Filename)

        Dim td As New TotalsFile
        Dim LoadException As Exception = Nothing

        ' A load failure is stored rather than thrown here. The tables loop still runs, and the
        ' stored exception is rethrown only after the transaction is rolled back.
        Try
            td.Load(Filename)
        Catch Ex As Exception
            LoadException = Ex
        End Try

        m_Logger.Debug("Connecting to Totals database")

        PAYMENT_TYPE_SALESProcessor.PopulatePaymentTypeTable(InMemoryDatabase)

        ' Processing team has requested that the row key of the last totals table entry imported should begin
        ' with the date of the file (rather than the date on the individual records. This alteration means
        ' that the last import will have the highest record ID in the database due to row key sort order. This
        ' is vital for situations where one PC has got both totals files but with different times on the record.

        Dim CurrentDate As Date = td.TimeStamp.Date

        Using t As IDbTransaction = DB1Context.Connection.BeginTransaction

            For Each Table As TotalsTable In td.Tables
                ' Only tables with Period "2" are imported. All other periods are skipped without
                ' logging.
                If Table.Period = "2" Then
                    TotalNameBeingProcessed = Table.TotalName
                    Dim p As DataProcessorBase = DataProcessorFactory.GetDataProcessor(Table.TotalName, InMemoryDatabase)

                    ' A table with no matching processor is logged and skipped. The import carries
                    ' on and can still commit.
                    If p Is Nothing Then
                        m_Logger.Error("Could not get DataProcessor for total=" & Table.TotalName)
                    Else
                        p.CurrentDate = CurrentDate
                        p.ImportXMLTotalsTable(Table, NetworkID)
                    End If
                End If
            Next

            If Not LoadException Is Nothing Then
                t.Rollback()
                Throw LoadException
            End If
            m_Logger.Debug("Committing changes")
            ' SaveChanges is called as an argument to the logging call, so it runs even when debug
            ' logging is off. Removing this line would also remove the save.
            m_Logger.DebugFormat("Committed {0} totals records", DB1Context.SaveChanges)

            t.Commit()
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Archive and ExportCSV produce one file per processor, keyed "RestoreOrderID TableName" (for
    ''' example "3 VTOT"). Any other export type writes one combined spreadsheet XML file under the
    ''' key "ALLTOT".
    ''' </summary>
    Public Shared Function ArchiveTotals(ByVal StartDate As Date, ByVal EndDate As Date, ByVal IMDb As MXDatabase, ByVal ExportType As DataProcessorBase.ExportTypeEnum, ByVal g As Graphics) As Dictionary(Of String, String)
        Dim SomethingExported As Integer

        m_Logger.Debug("Generating totals")

        Dim Result As New Dictionary(Of String, String)

        Dim Processors As List(Of DataProcessorBase) = DataProcessorFactory.GetAllProcessors()

        ' Open the current database
        Using Conn As New SqlConnection(ConnectionStringDataDB)
            Conn.Open()

            ' Start a serializable transaction
            Using Trans As SqlTransaction = Conn.BeginTransaction(IsolationLevel.Serializable)
                If ExportType = DataProcessorBase.ExportTypeEnum.Archive Or ExportType = DataProcessorBase.ExportTypeEnum.ExportCSV Then
                    For Each p In Processors
                        Dim f As String = p.GetArchive(StartDate, EndDate, IMDb, Conn, ExportType, Nothing, Nothing, Trans)
                        ' A processor that returns Nothing gets no entry in the result.
                        If f IsNot Nothing Then
                            Result.Add($"{p.RestoreOrderID} {p.TableName}", f)
                        End If
                    Next
                Else
                    Dim TotOutput = GalleNix.Common.GetTempFileName
                    Dim settings As XmlWriterSettings = New XmlWriterSettings()
                    Using XmlWriter = System.Xml.XmlWriter.Create(TotOutput, settings)
                        With XmlWriter
                            .WriteStartDocument()

                            Dim Tables As New List(Of KeyValuePair(Of String, String))

                            ' The summary sheet lists only tables that have rows in the date
                            ' range, sorted by description. Each is named with "-P2" appended, so
                            ' VTOT becomes "VTOT-P2".
                            For Each p In Processors.OrderBy(Function(Processor As DataProcessorBase) Processor.TableDescription).Where(Function(Processor As DataProcessorBase) Processor.GetRowCount(StartDate, EndDate, Conn, Trans) > 0)
                                Tables.Add(New KeyValuePair(Of String, String)(p.TableName & "-P2", p.TableDescription))
                            Next

                            Dim ListName As String = "Totals"
                            Dim SheetName As String = "Totals"
                            Dim DateRange As String = StartDate.ToString(m_DatePattern) & " - " & EndDate.ToString(m_DatePattern)

                            ExcelBase.writeOpeningElementsAndSummaryWorksheet(XmlWriter, ListName, SheetName, DateRange, Tables)

                            For Each p As DataProcessorBase In Processors
                                ' Each processor's returned string is converted with CInt and
                                ' added up. SomethingExported stays 0 only if no processor reports
                                ' anything exported.
                                SomethingExported += CInt(p.GetArchive(StartDate, EndDate, IMDb, Conn, ExportType, g, XmlWriter, Trans))
                            Next

                            .WriteEndElement()
                            .WriteEndDocument()
                            .Close()

                        End With

                    End Using

                    ' An export with nothing in it is deleted, and no path is returned for it.
                    If SomethingExported = 0 Then
                        File.Delete(TotOutput)
                    Else
                        Result.Add("ALLTOT", TotOutput)
                    End If
                End If
                ' The serializable transaction keeps the read data stable across all processors
                ' until this commit.
                Trans.Commit()
            End Using
        End Using

        Return Result

    End Function

    ''' <summary>
    ''' Result starts False, becomes True after any successful restore, and is set back to False by
    ''' a failed restore, which also stops the loop. Tables that already hold rows in the range are
    ''' skipped and reported in TotalsExistExceptions. With two files, where the first table has
    ''' rows and the second restores, the method commits and returns True with one exception. If
    ''' every table has rows, nothing is committed.
    ''' </summary>
    Public Shared Function RestoreTotals(ByVal ArchiveFiles As Dictionary(Of String, String), ByVal IMDb As MXDatabase, ByVal StartDate As Date, ByVal EndDate As Date, ByRef TotalsExistExceptions As List(Of TotalsExistException)) As Boolean
        Dim Result As Boolean

        m_Logger.Debug("Restoring totals")

        ' Open the current database
        Using Conn As New SqlConnection(ConnectionStringDataDB)
            Conn.Open()

            ' Start a serializable transaction
            Dim Trans As SqlTransaction = Conn.BeginTransaction(IsolationLevel.Serializable)

            PAYMENT_TYPE_SALESProcessor.PopulatePaymentTypeTable(IMDb)

            For Each kvp In ArchiveFiles

                Dim p As DataProcessorBase = DataProcessorFactory.GetDataProcessor(kvp.Key, IMDb)

                Dim Count As Integer = p.GetRowCount(StartDate, EndDate, Conn, Trans)

                If Count = 0 Then
                    If Not p.RestoreArchive(kvp.Value, Conn, Trans) Then
                        Result = False
                        Exit For
                    End If
                    Result = True
                Else
                    TotalsExistExceptions.Add(New TotalsExistException("Table contains totals within the date range", p.TableDescription, Count, StartDate, EndDate))
                End If
            Next

            ' Without Commit, disposing the connection leaves the transaction's work uncommitted.
            If Result Then
                Trans.Commit()
            End If
        End Using

        Return Result
    End Function

    ''' <summary>
    ''' Every processor must succeed. The first failure stops the loop and nothing is committed. An
    ''' empty processor list also leaves Result False.
    ''' </summary>
    Public Shared Function DeleteTotals(ByVal StartDate As Date, ByVal EndDate As Date, ByVal IMDb As MXDatabase) As Boolean
        Dim Result As Boolean

        m_Logger.Debug("Deleting totals")

        Using Conn As New SqlConnection(ConnectionStringDataDB)
            Conn.Open()

            ' Start a serializable transaction
            Dim Trans As SqlTransaction = Conn.BeginTransaction(IsolationLevel.Serializable)

            Dim Processors As List(Of DataProcessorBase) = DataProcessorFactory.GetAllProcessors()

            For Each p As DataProcessorBase In Processors
                If Not p.DeleteTotals(StartDate, EndDate, Conn, Trans) Then
                    Result = False
                    Exit For
                End If
                Result = True
            Next

            If Result Then
                Trans.Commit()
            End If
        End Using

        Return Result
    End Function

    ''' <summary>
    ''' Both bounds start at today, so the returned range always includes today. If the oldest row
    ''' is ten days old and the newest is from yesterday, the result runs from ten days ago to
    ''' today.
    ''' </summary>
    Public Shared Function GetMinMaxTotalsDates(ByVal IMDb As MXDatabase) As List(Of Date)
        m_Logger.Debug("Getting min/max totals dates")

        Dim result As New List(Of Date)
        Dim MinDate As Date = Now.Date
        Dim MaxDate As Date = Now.Date

        Using Conn As New SqlConnection(ConnectionStringDataDB)
            Conn.Open()

            Dim Processors As List(Of DataProcessorBase) = DataProcessorFactory.GetAllProcessors()

            For Each p As DataProcessorBase In Processors
                Dim r As List(Of Date) = p.GetMinMaxDates(Conn)

                ' An empty list means the processor has no dates. Otherwise element 0 is read as
                ' its minimum and element 1 as its maximum.
                If r.Count > 0 Then
                    If r(0).Ticks < MinDate.Ticks Then MinDate = r(0)
                    If r(1).Ticks > MaxDate.Ticks Then MaxDate = r(1)
                End If
            Next
        End Using

        result.Add(MinDate)
        result.Add(MaxDate)

        Return result
    End Function

End Class
