' Keeps a per-row change flag (_CF) and timestamp (_TS) on this DataTable subclass, separate from
' ADO.NET's own RowState. SetRowChangeFlag and SetAllRowChangeFlags write the flag and pass each
' edited row to AddUpdateIMDB_RECORDS; deletions cascade through SetChildRowChangeFlags, which
' calls SetRowChangeFlag back. Rows flagged Deleted stay in the table until AcceptChanges or
' PurgeDeletions deletes them, saves through SaveDataToSQLDatabase and commits with the base
' AcceptChanges. Most row-editing methods here set IsLoading during their edits and raise
' TableChanged in a Finally block.
Imports System.ComponentModel
Imports Database.SQLCEDatabaseFunctions
Imports Database.Utilities
Imports log4net
Imports GalleNix

Partial Public Class MXTable
    Inherits DataTable
    Implements INotifyPropertyChanged

#Region " string constants "
#End Region 'string constants

    'Old Changes Data Management
    Public Sub SetRowChangeFlag(Row As DataRow, ChangeFlag As Integer, Optional TimeStamp As Date = Nothing, Optional CreateChangeRecord As Boolean = True, Optional SetChangFlagOnly As Boolean = False)

        ' Saved so the Finally block restores it, since SetChildRowChangeFlags re-enters this
        ' method while the outer call is still running.
        Dim OldIsLoading As Boolean = IsLoading

        Dim IsDeleted As Boolean
        Dim OldChangeFlag As Integer

        Try
            IsLoading = True
            If Row IsNot Nothing AndAlso Columns.Contains("_CF") Then

                ' A DBNull flag makes CInt throw, and the exception is rethrown.
                OldChangeFlag = CInt(Row.Item("_CF"))

                ' Besides a plain deletion, switching a row already flagged Deleted to NewChanged
                ' (an undelete) also takes this path, including the cascade to child rows.
                If (ChangeFlag = ChangeFlags.Deleted) Or (ChangeFlag = ChangeFlags.NewChanged And OldChangeFlag = ChangeFlags.Deleted) Then
                    IsDeleted = True
                    Row.AcceptChanges()
                    ' Band and PLU-in-band rows are not soft-deleted: children are flagged first,
                    ' while GetChildRows can still find them, then the row is removed outright
                    ' with no _CF/_TS edit and no change record.
                    Select Case ShortName
                        Case STR_BAND_SHORTNAME, STR_PLU_IN_BAND_SHORTNAME
                            SetChildRowChangeFlags(Row, ChangeFlag)
                            Row.Delete()
                            Row.AcceptChanges()
                            ' Exit Sub still runs the Finally block.
                            Exit Sub
                    End Select
                End If
                Row.BeginEdit()
                If Not SetChangFlagOnly Then
                    ' An omitted TimeStamp holds the default Date value, so the current time is
                    ' stamped instead.
                    If TimeStamp = Nothing Then
                        Row.Item("_TS") = Now
                    Else
                        Row.Item("_TS") = TimeStamp
                    End If
                End If
                Row.Item("_CF") = ChangeFlag
                Row.EndEdit()
                AddUpdateIMDB_RECORDS(Me, Row)

                If IsDeleted Then
                    If CreateChangeRecord Then
                        ' A normal deletion is recorded with True and an undelete with False;
                        ' CreateChangeRecord False skips the record but children are still
                        ' cascaded.
                        If Not (ChangeFlag = ChangeFlags.NewChanged And OldChangeFlag = ChangeFlags.Deleted) Then
                            ChangeDataManagement.AddChange(Row, True)
                        Else
                            ChangeDataManagement.AddChange(Row, False)
                        End If
                    End If
                    SetChildRowChangeFlags(Row, ChangeFlag)
                End If

            End If

        Catch ex As Exception
            Throw

        Finally
            RaiseEvent TableChanged()
            IsLoading = OldIsLoading
        End Try

    End Sub

    ''' <summary>
    ''' Child rows whose relation columns appear in the child table's Index get the parent's flag
    ''' through SetRowChangeFlag, which can recurse further down. Other child rows are not deleted
    ''' with the parent: unless already flagged Deleted, they are only marked NewChanged with a
    ''' fresh timestamp.
    ''' </summary>
    Private Sub SetChildRowChangeFlags(Row As DataRow, ChangeFlag As Integer)
        For Each Relation As DataRelation In ChildRelations
            Dim ChildRows() As DataRow = Row.GetChildRows(Relation.RelationName)

            Dim ChildRowIsIndexed As Boolean = False
            For Each ParentColumn As DataColumn In Relation.ChildColumns
                ' The child table must be an MXTable or this cast throws.
                If CType(Relation.ChildTable, MXTable).Index.Contains(ParentColumn.ColumnName) Then
                    ChildRowIsIndexed = True
                    Exit For
                End If
            Next

            For Each ChildRow As DataRow In ChildRows

                If ChildRowIsIndexed Then
                    SetRowChangeFlag(ChildRow, ChangeFlag)
                Else
                    Dim OldChangeFlag As Integer = CInt(ChildRow.Item("_CF"))

                    If OldChangeFlag <> ChangeFlags.Deleted Then

                        'work on whether the child row references the same string that the parent messages row 
                        'references, if it doesn't, and other plu's in the database reference that same string, 
                        'then leave its message id's intact    
                        Dim ParentTable As MXTable = CType(Row.Table, MXTable)
                        Dim ChildTable As MXTable = CType(ChildRow.Table, MXTable)
                        Dim ParentForeignKey As MXColumn = CType(Relation.ChildColumns(0), MXColumn)
                        If ParentTable.ShortName = STR_MESSAGE_SHORTNAME _
                            AndAlso ChildTable.ShortName = STR_PLU_SHORTNAME _
                            AndAlso ParentForeignKey.ShortName.Contains("STRID") Then
                            ' The foreign key name is split after its first five characters, e.g.
                            ' "STRID12" has length 7, so Substring(5, 2) gives "12" and the
                            ' child's STRID12/STTID12 are compared with the parent's STRID/STTID.
                            Dim FileNumberLength = ParentForeignKey.ShortName.Length - 5
                            Dim Number = ParentForeignKey.ShortName.Substring(5, FileNumberLength)
                            Dim ChildStringReference = ChildRow.Item(ChildTable.GetColumnLongName("STRID" & Number)).ToString
                            Dim ChildStringTextID = ChildRow.Item(ChildTable.GetColumnLongName("STTID" & Number)).ToString
                            Dim ParentStringReference = Row.Item(ParentTable.GetColumnLongName("STRID")).ToString
                            Dim ParentStringTextID = Row.Item(ParentTable.GetColumnLongName("STTID")).ToString
                            ' Only when both the reference and the text id match the parent
                            ' message is the child's slot reset to the foreign key column's
                            ' default.
                            If ChildStringTextID = ParentStringTextID AndAlso ChildStringReference = ParentStringReference Then
                                SetRowChangeFlag(ChildRow, ChangeFlags.NewChanged, Nothing, True)
                                ChildRow.Item(ChildTable.GetColumnLongName("STRID" & Number)) = ParentForeignKey.DefaultValue
                            End If

                        Else
                            SetRowChangeFlag(ChildRow, ChangeFlags.NewChanged, Nothing, True)
                        End If

                    End If

                End If

            Next
        Next

    End Sub

    ''' <summary>
    ''' Rows whose flag or RowState is already Deleted are left alone. Unlike SetRowChangeFlag,
    ''' nothing is cascaded to children and IsLoading ends False instead of being restored.
    ''' </summary>
    Public Sub SetAllRowChangeFlags(ChangeFlag As Integer, SetChangeFlagOnly As Boolean)

        Try
            IsLoading = True
            If Columns.Contains("_CF") Then
                Dim allDeletedRows =
                        (From Row In Rows.Cast(Of DataRow)
                         Where Row.RowState = DataRowState.Deleted
                         Select Row).ToList

                Dim OtherRows =
                    (From Row In Rows.Cast(Of DataRow)
                     Where Row.RowState <> DataRowState.Deleted
                     Select Row).ToList

                Dim AllRows =
                    (From Row In OtherRows
                     Where Not Row.Item("_CF") = ChangeFlags.Deleted
                     Select Row).ToList

                If allDeletedRows.Count > 0 Then
                    m_Logger.TraceFormat("We have {0} rows that have been deleted. These are not user deleted i.e. with change flags.", allDeletedRows.Count)

                    For Each deletedRow In allDeletedRows
                        For Each col As MXColumn In Columns
                            ' A row with RowState Deleted has no Current version, so its values
                            ' can only be read as DataRowVersion.Original.
                            m_Logger.TraceFormat("   {0} = {1}", col.ColumnName, deletedRow(col, DataRowVersion.Original))
                        Next
                    Next
                End If

                'should only be changing the change flag for rows not flagged as deleted
                'otherwise, the queries become so big in size the SQL compact database starts to fail to work to well
                m_Logger.DebugFormat("Setting row change flags for {0} rows in table {1} to {2}", AllRows.Count, ShortName, ChangeFlag)
                For Each NonDeletedRow As DataRow In AllRows
                    NonDeletedRow.BeginEdit()
                    NonDeletedRow.Item("_CF") = ChangeFlag
                    If Not SetChangeFlagOnly Then
                        NonDeletedRow.Item("_TS") = Now
                    End If
                    NonDeletedRow.EndEdit()
                    AddUpdateIMDB_RECORDS(Me, NonDeletedRow)
                Next

            End If

        Catch ex As Exception
            Throw

        Finally
            RaiseEvent TableChanged()
            IsLoading = False
        End Try

    End Sub

#Region "Accept Changes"


    ''' <summary>
    ''' With Resetting False, rows flagged Deleted lose their IMDB record and are deleted while
    ''' other flagged rows return to Unchanged; with Resetting True every flagged row returns to
    ''' Unchanged. E.g. rows flagged Deleted, NewChanged and Unchanged with Resetting False: the
    ''' first is deleted, the second reset, the third untouched.
    ''' </summary>
    Public Overloads Sub AcceptChanges(Resetting As Boolean)
        Try
            IsLoading = True

            If Columns.Contains("_CF") Then
                ' This list holds rows whose RowState is not Deleted; rows already deleted in
                ' ADO.NET are left to the base AcceptChanges.
                Dim AllDeletedRows =
                        (From Row In Rows.Cast(Of DataRow)
                         Where Row.RowState <> DataRowState.Deleted
                         Select Row).ToList

                Dim PhysicallyDeletingRows =
                        (From Row In AllDeletedRows
                         Where Not Row.Item("_CF") = ChangeFlags.Unchanged
                         Select Row).ToList

                If PhysicallyDeletingRows.Count > 0 Then
                    m_Logger.DebugFormat("There are {0} to process for table {1}", PhysicallyDeletingRows.Count, ShortName)

                    For Each Row In PhysicallyDeletingRows
                        If Resetting Or Not CInt(Row.Item("_CF")) = ChangeFlags.Deleted Then 'This is required, if the user deletes the row physically but the change was still pending
                            Row.BeginEdit()
                            Row.Item("_CF") = ChangeFlags.Unchanged
                            Row.EndEdit()
                        Else
                            DeleteIMDB_RECORDRow(Me, Row)
                            Row.Delete()
                        End If
                    Next
                    ' Runs before MyBase.AcceptChanges in the Finally block, so rows deleted here
                    ' still have RowState Deleted while saving.
                    SaveDataToSQLDatabase()
                End If

            End If

        Finally
            RaiseEvent TableChanged()
            ' Removes rows with RowState Deleted and marks the rest Unchanged, even when an
            ' exception propagates.
            MyBase.AcceptChanges()
            IsLoading = False
        End Try

    End Sub
#End Region 'Accept Changes

#Region "User Purge Code"

    ''' <summary>
    ''' Counts rows still present whose flag is Deleted. Machine, network parameter and scale
    ''' setting tables, defaults included, leave through Exit Function and return the Integer
    ''' default 0, as does a table without _CF.
    ''' </summary>
    Public Function DeletionsCount() As Integer

        Select Case ShortName
            Case STR_MACH_DEFAULTS_SHORTNAME
                Exit Function

            Case STR_MACH_SHORTNAME
                Exit Function

            Case STR_NETWORKPARAMETERS_DEFAULTS_SHORTNAME
                Exit Function

            Case STR_NETWORKPARAMETERS_SHORTNAME
                Exit Function

            Case STR_SCALE_SETTINGS_DEFAULTS_SHORTNAME
                Exit Function

            Case STR_SCALE_SETTINGS_SHORTNAME
                Exit Function

        End Select

        If Columns.Contains("_CF") Then
            Dim AllDeletedRows As List(Of DataRow) =
                    (From Row In Rows.Cast(Of DataRow)
                     Where Row.RowState <> DataRowState.Deleted
                     Select Row).ToList

            Dim PhysicallyDeletingRows As List(Of DataRow) =
                    (From Row In AllDeletedRows
                     Where Row.Item("_CF") = ChangeFlags.Deleted
                     Select Row).ToList

            Return PhysicallyDeletingRows.Count

        End If

        Return 0
    End Function

    ''' <summary>
    ''' Deletes every present row flagged Deleted, saves, then commits so those rows leave the
    ''' table. Unlike DeletionsCount, no table is excluded.
    ''' </summary>
    Public Sub PurgeDeletions()

        Try
            IsLoading = True
            If Columns.Contains("_CF") Then
                Dim AllDeletedRows As List(Of DataRow) =
                        (From Row In Rows.Cast(Of DataRow)
                         Where Row.RowState <> DataRowState.Deleted
                         Select Row).ToList

                Dim PhysicallyDeletingRows As List(Of DataRow) =
                        (From Row In AllDeletedRows
                         Where Row.Item("_CF") = ChangeFlags.Deleted
                         Select Row).ToList

                If PhysicallyDeletingRows.Count > 0 Then
                    m_Logger.DebugFormat("There are {0} to process for table {1}", PhysicallyDeletingRows.Count, ShortName)

                    For Each Row In PhysicallyDeletingRows
                        Row.Delete()
                    Next
                    SaveDataToSQLDatabase()
                End If

            End If

        Finally
            RaiseEvent TableChanged()
            MyBase.AcceptChanges()
            IsLoading = False
        End Try

    End Sub

#End Region 'User Purge Code


    ''' <summary>
    ''' Removes one row regardless of its flag: Delete marks it (skipped if already deleted), its
    ''' IMDB record is removed, and AcceptChanges commits the deletion. Nothing is ignored, and
    ''' neither IsLoading nor TableChanged is touched.
    ''' </summary>
    Public Sub PhysicallyDeleteRow(Row As DataRow)

        If Row IsNot Nothing Then
            If Not Row.RowState = DataRowState.Deleted Then
                Row.Delete()
            End If
            DeleteIMDB_RECORDRow(Me, Row)
            Row.AcceptChanges()
        End If

    End Sub

    ''' <summary>
    ''' The band table and three defaults tables report False without querying; any other table
    ''' reports whether GetChanges gives a non-empty result.
    ''' </summary>
    Public Function HasChanges(TimeStamp As DateTime, BandID As Long, NS As NetworkScale) As Boolean
        Select Case ShortName
            Case STR_BAND_SHORTNAME
                Return False

            Case STR_MACH_DEFAULTS_SHORTNAME
                Return False

            Case STR_NETWORKPARAMETERS_DEFAULTS_SHORTNAME
                Return False

            Case STR_SCALE_SETTINGS_DEFAULTS_SHORTNAME
                Return False

            Case Else
                Return GetChanges(TimeStamp, BandID, NS).Count > 0
        End Select
    End Function

End Class
