' Copies product, group, department, operator and offer data from an in-memory MXDatabase into the
' SQL data database, using ZALVIRIOEntities contexts and a few raw SqlCommands. Each method
' resolves column long names once, walks the source table's rows, and either creates an entity or
' updates the one found by key, then calls SaveChanges once at the end. The private report helpers
' share a context passed in by the caller. AddMMTableToDB finds IMDB_MMG entities only among that
' context's unsaved Added entries, so AddMMGTableToDB must run first on the same context, before
' any SaveChanges.
Imports System.Text

Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Data.Common
Imports Database.SQLCEDatabaseFunctions
Imports System.Data.Objects

Partial Public Class SQLCEDatabaseFunctions

#Region "Add DB Items"

#Region "Master Files"

    ''' <summary>
    ''' Upserts every product row into PLU, keyed on the DID and PLU pair. First it deletes stored
    ''' PLU rows that have no PLUTOT row with the same DID and PLU, so only products with totals
    ''' survive unless the source table re-adds them.
    ''' </summary>
    Public Shared Sub AddPLUDataToDB(ByRef IMDb As MXDatabase)

        Using Connection As New SqlConnection(SQLCEDatabaseFunctions.ConnectionStringDataDB)
            Connection.Open()

            'Cleanup Commands
            Using Command As New SqlCommand("DELETE P FROM PLU P LEFT JOIN PLUTOT PT ON P.DID = PT.DID AND P.PLU = PT.PLU WHERE PT.DID IS NULL", Connection)
                Command.CommandTimeout = MXSettings.App_SQLCommandTimeout
                Command.ExecuteNonQuery()
            End Using
        End Using

        ' Long names are looked up once, before the loop, so each row is indexed by the table's
        ' real column name rather than by the short code.
        Dim DIDColumnName As String
        Dim PLUColumnName As String
        Dim DYTColumnName As String
        Dim LGIDColumnName As String
        Dim EANColumnName As String
        Dim CPColumnName As String
        Dim P1ColumnName As String
        Dim PTColumnName As String
        Dim PMDColumnName As String

        Using dbTable As MXTable = IMDb.GetProductTable()

            DIDColumnName = dbTable.GetColumnLongName("DID")
            PLUColumnName = dbTable.GetColumnLongName("PLU")
            DYTColumnName = dbTable.GetColumnLongName("DYT")
            LGIDColumnName = dbTable.GetColumnLongName("LGID")
            EANColumnName = dbTable.GetColumnLongName("EAN")
            CPColumnName = dbTable.GetColumnLongName("CP")
            P1ColumnName = dbTable.GetColumnLongName("P1")
            PTColumnName = dbTable.GetColumnLongName("PT")
            PMDColumnName = dbTable.GetColumnLongName("PMD")

            ' A single context tracks every new and changed product, and all of them are written
            ' by the one SaveChanges call after the loop.
            Using SmartScaleEntities As New ZALVIRIOEntities(ConnectionStringDataDB_Entity)

                For Each row As DataRow In dbTable.Rows

                    ' CType throws on DBNull or on a value that cannot be converted, so one bad
                    ' row ends the method before SaveChanges and no product is written.
                    Dim DID As Integer = CType(row(DIDColumnName), Integer)
                    Dim PLUNumber As Int64 = CType(row(PLUColumnName), Int64)
                    Dim DYT As String = CType(row(DYTColumnName), String)
                    Dim LGID As Integer = CType(row(LGIDColumnName), Integer)
                    Dim EAN As String = CType(row(EANColumnName), String)
                    Dim CP As Decimal = CType(row(CPColumnName), Decimal)
                    Dim P1 As Decimal = CType(row(P1ColumnName), Decimal)
                    Dim PT As Integer = CType(row(PTColumnName), Integer)
                    Dim PMD As Integer = CType(row(PMDColumnName), Integer)

                    ' This query goes to the store, so entities added earlier in this loop and not
                    ' yet saved are not returned. A DID/PLU pair repeated in the source therefore
                    ' yields a second new entity rather than an update.
                    Dim dbItem As PLU = (From PLU1 In SmartScaleEntities.PLUs Where PLU1.DID = DID AndAlso PLU1.PLU1 = PLUNumber).FirstOrDefault

                    ' Both branches assign the same fields. The only difference is whether the
                    ' entity comes from CreatePLU, which sets the key, or from the store.
                    If dbItem Is Nothing Then
                        dbItem = PLU.CreatePLU(DID, PLUNumber)
                        dbItem.LGID = LGID
                        dbItem.DYT = DYT
                        dbItem.EAN = EAN
                        dbItem.CP = CP
                        dbItem.P1 = P1
                        dbItem.PT = PT
                        dbItem.PMD = PMD
                    Else
                        dbItem.LGID = LGID
                        dbItem.DYT = DYT
                        dbItem.EAN = EAN
                        dbItem.CP = CP
                        dbItem.P1 = P1
                        dbItem.PT = PT
                        dbItem.PMD = PMD
                    End If

                    ' A new entity from CreatePLU is Detached until it is added, while one loaded
                    ' from the store is already tracked, so only new products are added here.
                    If dbItem.EntityState = EntityState.Detached Then SmartScaleEntities.AddToPLUs(dbItem)

                Next

                SmartScaleEntities.SaveChanges()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Upserts one group in the caller's context without saving, so the caller decides when
    ''' SaveChanges runs.
    ''' </summary>
    Private Shared Sub AddPLUGRPDataToDB(ByVal Context As ZALVIRIOEntities, ByVal LGID As Integer, ByVal LGIDPG As Integer?, ByVal DESC As String)

        Dim dbItem As PLUGRP = (From PLUGRP1 In Context.PLUGRPs Where PLUGRP1.LGID = LGID).FirstOrDefault

        If dbItem Is Nothing Then
            dbItem = PLUGRP.CreatePLUGRP(LGID)
            dbItem.DESC = DESC
            dbItem.LGIDPG = LGIDPG
        Else
            dbItem.DESC = DESC
            dbItem.LGIDPG = LGIDPG
        End If
        If dbItem.EntityState = EntityState.Detached Then Context.AddToPLUGRPs(dbItem)
    End Sub

    ''' <summary>
    ''' Loads every group row and then makes sure a group 0 exists. If the source has no LGID 0, a
    ''' group 0 is upserted with the description "Group 0" and no parent group.
    ''' </summary>
    Public Shared Sub AddPLUGRPDataToDB(ByRef IMDb As MXDatabase)
        Using context As New ZALVIRIOEntities(SQLCEDatabaseFunctions.ConnectionStringDataDB_Entity)

            Dim LGIDColumnName As String
            Dim LGIDPGColumnName As String
            Dim DESCColumnName As String

            Using dbTable As MXTable = IMDb.GetGroupTable()

                LGIDColumnName = dbTable.GetColumnLongName("LGID")
                LGIDPGColumnName = dbTable.GetColumnLongName("LGIDPG")
                DESCColumnName = dbTable.GetColumnLongName("DESC")

                Dim GRPZeroExists As Boolean = False
                For Each row As DataRow In dbTable.Rows
                    Dim LGID As Integer = CType(row(LGIDColumnName), Integer)
                    ' The value is converted to Integer before it is widened to Integer?, so it is
                    ' never Nothing here. Only the next line can clear it.
                    Dim LGIDPG As Integer? = CType(row(LGIDPGColumnName), Integer)
                    Dim DESC As String = CType(row(DESCColumnName), String)
                    ' Group 0 never keeps a parent. For example, a row with LGID 0 and LGIDPG 5 is
                    ' stored with LGIDPG Nothing.
                    If LGID = 0 Then LGIDPG = Nothing

                    AddPLUGRPDataToDB(context, LGID, LGIDPG, DESC)

                    If LGID = 0 Then GRPZeroExists = True
                Next

                ' Because the helper upserts, a group 0 already in the database is also
                ' overwritten with "Group 0" and a null parent when the source lacks that group.
                If GRPZeroExists = False Then
                    AddPLUGRPDataToDB(context, 0, Nothing, "Group 0")
                End If

                context.SaveChanges()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Upserts departments by DID. A new one gets its description through CreateDEPT, and an
    ''' existing one has only DESC updated.
    ''' </summary>
    Public Shared Sub AddDeptDataToDB(ByRef IMDb As MXDatabase)

        Dim DIDColumnName As String
        Dim DESCColumnName As String

        Using Context As New ZALVIRIOEntities(SQLCEDatabaseFunctions.ConnectionStringDataDB_Entity)

            Using dbTable As MXTable = IMDb.GetDepartmentTable()

                DIDColumnName = dbTable.GetColumnLongName("DID")
                DESCColumnName = dbTable.GetColumnLongName("DESC")

                For Each row As DataRow In dbTable.Rows

                    Dim DID As Integer = CType(row(DIDColumnName), Integer)
                    Dim DESC As String = CType(row(DESCColumnName), String)

                    Dim dbItem As DEPT = (From DEPT1 In Context.DEPTs Where DEPT1.DID = DID).FirstOrDefault

                    If dbItem Is Nothing Then
                        dbItem = DEPT.CreateDEPT(DID, DESC)
                    Else
                        dbItem.DESC = DESC
                    End If
                    ' Only entities made by CreateDEPT are still Detached. Loaded departments are
                    ' already tracked, and their changed DESC is saved anyway.
                    If dbItem.EntityState = EntityState.Detached Then Context.AddToDEPTs(dbItem)

                Next

                Context.SaveChanges()

            End Using

        End Using

    End Sub

#End Region

#Region "IMDB Report Tables"

    ''' <summary>
    ''' Empties the four offer report tables. The four DELETE statements go out as one
    ''' newline-separated batch in a single ExecuteNonQuery.
    ''' </summary>
    Private Shared Sub ClearReportTables()

        Using Connection As New SqlConnection(SQLCEDatabaseFunctions.ConnectionStringDataDB)

            Dim sbSQL As New StringBuilder

            sbSQL.AppendLine("DELETE FROM IMDB_MM")
            sbSQL.AppendLine("DELETE FROM IMDB_MMQL")
            sbSQL.AppendLine("DELETE FROM IMDB_MMG")
            sbSQL.AppendLine("DELETE FROM IMDB_MMI")

            Connection.Open()

            Using Command As New SqlCommand(sbSQL.ToString, Connection)
                Command.CommandTimeout = MXSettings.App_SQLCommandTimeout
                Command.ExecuteNonQuery()
            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Adds one IMDB_MMG per qualifying-group row with no lookup for existing rows. Under each
    ''' group it adds one IMDB_MMI per product item in that group, carrying the department
    ''' description and product DYT. Nothing is saved here; the caller's context holds everything as
    ''' Added.
    ''' </summary>
    Private Shared Sub AddMMGTableToDB(ByRef IMDb As MXDatabase, ByVal Context As ZALVIRIOEntities)

        Dim dbIMDB_MMGID As String
        Dim dbIMDB_DESC As String
        Dim dbIMDB_DID As String
        Dim dbIMDB_PLU As String
        Dim dbIMDB_DYT As String

        Using dbTable As MXTable = IMDb.GetOffersQualifyingGroupTable()

            Using dbProductItemsTable As MXTable = IMDb.GetOffersProductItemsInGroupTable()

                Using dbdeptTable As MXTable = IMDb.GetDepartmentTable()

                    Using dbProductTable As MXTable = IMDb.GetProductTable()

                        dbIMDB_MMGID = dbTable.GetColumnLongName("MMGID")
                        dbIMDB_DESC = dbTable.GetColumnLongName("DESC")
                        dbIMDB_DID = dbProductItemsTable.GetColumnLongName("DID")
                        dbIMDB_PLU = dbProductItemsTable.GetColumnLongName("PLU")
                        dbIMDB_DYT = dbProductTable.GetColumnLongName("DYT")

                        For Each row As DataRow In dbTable.Rows

                            Dim IMDB_MMGID As Integer = CType(row(dbIMDB_MMGID), Integer)
                            Dim IMDB_DESC As String = CType(row(dbIMDB_DESC), String)

                            Dim IMDB_MMG As IMDB_MMG = IMDB_MMG.CreateIMDB_MMG(IMDB_MMGID, IMDB_DESC)

                            ' The product-item rows for this group are collected up front, so the
                            ' inner loop visits only items whose MMGID matches.
                            Dim PIIGRows As List(Of DataRow) = (From r As DataRow In dbProductItemsTable.Rows.Cast(Of DataRow) Where CType(r(dbIMDB_MMGID), Integer) = IMDB_MMGID Select r).ToList()

                            Context.AddToIMDB_MMG(IMDB_MMG)

                            For Each PIIGRow As DataRow In PIIGRows

                                Dim IMDB_DID As Integer = CType(PIIGRow(dbIMDB_DID), Integer)
                                Dim IMDB_PLU As Int64 = CType(PIIGRow(dbIMDB_PLU), Int64)

                                Dim IMDB_DeptDesc As String = ""
                                Dim IMDB_DYT As String = ""

                                ' An item gets an IMDB_MMI only if the items table has a parent
                                ' relation whose parent is the product table. Exit For caps it at
                                ' one IMDB_MMI per item even when several such relations exist.
                                For Each dr As DataRelation In dbProductItemsTable.ParentRelations

                                    If dr.ParentTable Is dbProductTable Then
                                        IMDB_DeptDesc = (From r As DataRow In dbdeptTable.Rows.Cast(Of DataRow) Where CType(r(dbIMDB_DID), Integer) = IMDB_DID Select r(dbIMDB_DESC)).FirstOrDefault
                                        ' A department that is not found becomes "DID: Undefined",
                                        ' with the word from the data text translations. For
                                        ' example, DID 7 gives "7: " followed by the translated
                                        ' word.
                                        If IMDB_DeptDesc Is Nothing Then IMDB_DeptDesc = String.Format("{0}: {1}", IMDB_DID, Localisation.Translate.GetDataText("Undefined"))
                                        IMDB_DYT = (From r As DataRow In dbProductTable.Rows.Cast(Of DataRow) Where CType(r(dbIMDB_DID), Integer) = IMDB_DID AndAlso CType(r(dbIMDB_PLU), Int64) = IMDB_PLU Select r(dbIMDB_DYT)).FirstOrDefault
                                        ' A product that is not found, or one with an empty DYT,
                                        ' falls back to the screen text translation of
                                        ' "Undefined".
                                        If String.IsNullOrEmpty(IMDB_DYT) Then IMDB_DYT = Localisation.Translate.GetScreenText("Undefined")
                                        Dim IMDB_MMI As IMDB_MMI = IMDB_MMI.CreateIMDB_MMI(IMDB_DeptDesc, IMDB_PLU, IMDB_MMG.MMGID, IMDB_DYT)

                                        ' The navigation property is set as well as the MMGID key,
                                        ' so the context links the item to the group entity added
                                        ' above.
                                        IMDB_MMI.IMDB_MMG = IMDB_MMG
                                        Context.AddToIMDB_MMI(IMDB_MMI)
                                        Exit For
                                    End If

                                Next

                            Next

                        Next

                    End Using

                End Using

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Adds one IMDB_MM per offer row. MPT is turned into a flag name, and TPID into a time-period
    ''' text from the time period table. The offer is then linked through IMDB_MMQL rows to up to
    ''' six qualifying groups that AddMMGTableToDB has already added to this context.
    ''' </summary>
    Private Shared Sub AddMMTableToDB(ByRef IMDb As MXDatabase, ByVal Context As ZALVIRIOEntities)

        Dim dbIMDB_MMID As String
        Dim dbIMDB_DESC As String
        Dim dbIMDB_MPQ As String
        Dim dbIMDB_MPT As String
        Dim dbIMDB_MOV As String
        Dim dbIMDB_MMGID1 As String
        Dim dbIMDB_MMGID2 As String
        Dim dbIMDB_MMGID3 As String
        Dim dbIMDB_MMGID4 As String
        Dim dbIMDB_MMGID5 As String
        Dim dbIMDB_MMGID6 As String

        Dim dbMPTColumn As MXColumn

        Using dbTable As MXTable = IMDb.GetOffersTable()

            Using dbQualifyingGroups As MXTable = IMDb.GetOffersQualifyingGroupTable()

                Using dbTimePeriods As MXTable = IMDb.GetTimePeriodTable()

                    dbIMDB_MMID = dbTable.GetColumnLongName("MMID")
                    dbIMDB_DESC = dbTable.GetColumnLongName("DESC")
                    dbIMDB_MPQ = dbTable.GetColumnLongName("MPQ")
                    dbIMDB_MPT = dbTable.GetColumnLongName("MPT")
                    dbIMDB_MOV = dbTable.GetColumnLongName("MOV")
                    dbIMDB_MMGID1 = dbTable.GetColumnLongName("MMGID1")
                    dbIMDB_MMGID2 = dbTable.GetColumnLongName("MMGID2")
                    dbIMDB_MMGID3 = dbTable.GetColumnLongName("MMGID3")
                    dbIMDB_MMGID4 = dbTable.GetColumnLongName("MMGID4")
                    dbIMDB_MMGID5 = dbTable.GetColumnLongName("MMGID5")
                    dbIMDB_MMGID6 = dbTable.GetColumnLongName("MMGID6")

                    dbMPTColumn = dbTable.GetColumn("MPT")
                    Dim dbIMDB_MMGMMGID As String = dbQualifyingGroups.GetColumnLongName("MMGID")

                    Dim dbIMDB_TPID As String = dbTable.GetColumnLongName("TPID")
                    Dim dbTPIDIMDB_MMTPT As String = dbTimePeriods.GetColumnLongName("TPT")

                    For Each row As DataRow In dbTable.Rows

                        Dim MMID As Int64 = CType(row(dbIMDB_MMID), Int64)

                        Dim IMDB_MM As IMDB_MM = IMDB_MM.CreateIMDB_MM(MMID)

                        With IMDB_MM
                            Dim MPT As Integer = CType(row(dbIMDB_MPT), Integer)
                            ' The description is the name of the MPT column flag whose ID equals
                            ' the row's MPT. With no match it is Nothing and becomes translated
                            ' "Undefined" below.
                            Dim MPT_DESC As String = (From FLG As MXFlag In dbMPTColumn.Flags Where FLG.ID = MPT Select FLG.Name).FirstOrDefault

                            Dim TPID As Integer = CType(row(dbIMDB_TPID), Integer)
                            ' The time-period text comes from the first time period row with a
                            ' matching TPID. If there is no match or the text is empty, TP_DESC
                            ' becomes translated "None".
                            Dim TP_DESC As String = (From TPT As DataRow In dbTimePeriods.Rows.Cast(Of DataRow) Where CType(TPT(dbIMDB_TPID), Integer) = TPID Select CType(TPT(dbTPIDIMDB_MMTPT), String)).FirstOrDefault

                            .DESC = CType(row(dbIMDB_DESC), String)
                            .MOV = CType(row(dbIMDB_MOV), Decimal)
                            .MPQ = CType(row(dbIMDB_MPQ), Integer)
                            .MPT = CType(row(dbIMDB_MPT), Integer)
                            If String.IsNullOrEmpty(MPT_DESC) = False Then .MPT_DESC = MPT_DESC Else .MPT_DESC = Localisation.Translate.GetDataText("Undefined")
                            If String.IsNullOrEmpty(TP_DESC) = False Then .TP_DESC = TP_DESC Else .TP_DESC = Localisation.Translate.GetScreenText("None")
                        End With

                        Context.AddToIMDB_MM(IMDB_MM)

                        ' Keys 1 to 6 are the offer's group slots. Each value is the first
                        ' qualifying-group row with that slot's MMGID, or Nothing when no row
                        ' matches.
                        Dim QGMMGIDS As New Dictionary(Of Integer, DataRow)
                        Dim MMGID1 As Integer = CType(row(dbIMDB_MMGID1), Integer)
                        Dim MMGID2 As Integer = CType(row(dbIMDB_MMGID2), Integer)
                        Dim MMGID3 As Integer = CType(row(dbIMDB_MMGID3), Integer)
                        Dim MMGID4 As Integer = CType(row(dbIMDB_MMGID4), Integer)
                        Dim MMGID5 As Integer = CType(row(dbIMDB_MMGID5), Integer)
                        Dim MMGID6 As Integer = CType(row(dbIMDB_MMGID6), Integer)

                        QGMMGIDS.Add(1, (From DR As DataRow In dbQualifyingGroups.Rows.Cast(Of DataRow)() Where CType(DR(dbIMDB_MMGMMGID), Integer) = MMGID1).FirstOrDefault)
                        QGMMGIDS.Add(2, (From DR As DataRow In dbQualifyingGroups.Rows.Cast(Of DataRow)() Where CType(DR(dbIMDB_MMGMMGID), Integer) = MMGID2).FirstOrDefault)
                        QGMMGIDS.Add(3, (From DR As DataRow In dbQualifyingGroups.Rows.Cast(Of DataRow)() Where CType(DR(dbIMDB_MMGMMGID), Integer) = MMGID3).FirstOrDefault)
                        QGMMGIDS.Add(4, (From DR As DataRow In dbQualifyingGroups.Rows.Cast(Of DataRow)() Where CType(DR(dbIMDB_MMGMMGID), Integer) = MMGID4).FirstOrDefault)
                        QGMMGIDS.Add(5, (From DR As DataRow In dbQualifyingGroups.Rows.Cast(Of DataRow)() Where CType(DR(dbIMDB_MMGMMGID), Integer) = MMGID5).FirstOrDefault)
                        QGMMGIDS.Add(6, (From DR As DataRow In dbQualifyingGroups.Rows.Cast(Of DataRow)() Where CType(DR(dbIMDB_MMGMMGID), Integer) = MMGID6).FirstOrDefault)

                        ' A slot is skipped when its MMGID matched no group row, or when no
                        ' matching IMDB_MMG is pending in this context.
                        For Each kvp As KeyValuePair(Of Integer, DataRow) In QGMMGIDS
                            If kvp.Value IsNot Nothing Then
                                Dim QGMMGID As Integer = CType(kvp.Value(dbIMDB_MMGMMGID), Integer)
                                ' The lookup reads the ObjectStateManager's Added entries rather
                                ' than querying the store. It finds the groups AddMMGTableToDB
                                ' created in this same context only while they remain unsaved.
                                Dim IMDB_MMG As IMDB_MMG = (From DA1 In Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added) Select DA1.Entity).OfType(Of IMDB_MMG)().Where(Function(m) m.MMGID = QGMMGID).FirstOrDefault
                                If IMDB_MMG IsNot Nothing Then
                                    Dim QG As String
                                    ' Slots 1 to 5 are labelled through the translated format
                                    ' string, so slot 3 gives the translation of "Qualifying
                                    ' Group: 3". Slot 6 is labelled "Gift Group".
                                    If kvp.Key <= 5 Then QG = String.Format(Localisation.Translate.GetScreenText("Qualifying Group: {0}"), kvp.Key) Else QG = Localisation.Translate.GetScreenText("Gift Group")
                                    Dim IMDB_MMQL As IMDB_MMQL = IMDB_MMQL.CreateIMDB_MMQL(IMDB_MM.MMID, CType(kvp.Value(dbIMDB_MMGMMGID), Integer), kvp.Key, QG)
                                    ' Both navigation properties are set, so the context tracks
                                    ' the link's relationships to the offer and to the group
                                    ' alongside the key values passed to CreateIMDB_MMQL.
                                    IMDB_MMQL.IMDB_MM = IMDB_MM
                                    IMDB_MMQL.IMDB_MMG = IMDB_MMG
                                    Context.AddToIMDB_MMQL(IMDB_MMQL)
                                End If
                            End If
                        Next

                    Next

                End Using

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Upserts operators by OPID. A new operator is added to the context at once, and ONM is then
    ''' set the same way for new and existing rows.
    ''' </summary>
    Public Shared Sub AddOPRTableToDB(ByRef IMDb As MXDatabase)

        Dim OPIDColumnName As String
        Dim ONMColumnName As String

        Using Context As New ZALVIRIOEntities(SQLCEDatabaseFunctions.ConnectionStringDataDB_Entity)

            Using dbTable As MXTable = IMDb.GetOperatorTable()

                OPIDColumnName = dbTable.GetColumnLongName("OPID")
                ONMColumnName = dbTable.GetColumnLongName("ONM")

                For Each row As DataRow In dbTable.Rows

                    Dim OPID As Integer = CType(row(OPIDColumnName), Integer)

                    Dim dbItem As OPR = (From OPR In Context.OPRs Where OPR.OPID = OPID).FirstOrDefault

                    If dbItem Is Nothing Then
                        dbItem = OPR.CreateOPR(OPID)
                        Context.AddToOPRs(dbItem)
                    End If

                    ' Setting ONM after the add is harmless, since both new and loaded entities
                    ' are tracked and their current values are written by SaveChanges.
                    dbItem.ONM = CType(row(ONMColumnName), String)

                Next

                ' One SaveChanges call writes every new and changed operator from the loop.
                Context.SaveChanges()

            End Using
        End Using

    End Sub

#End Region

#End Region

End Class
