Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Transactions
Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common
Imports GalleNix

Partial Public Class MXTable
	Inherits DataTable
	Implements INotifyPropertyChanged

#Region " Constants "

#End Region

#Region " Public Methods "

#Region " Get Changes "

	Public Function GetChanges(ByVal TimeStamp As Date, ByVal BandID As Long, ByVal NS As NetworkScale) As IQueryable(Of DataRow)
		m_Logger.Trace("Getting changes for " & ShortName)

		Dim QRows As IQueryable(Of DataRow)

		' Deleted rows are left out here and in the query below.
		Dim rowslist = (From r As DataRow In Me.Rows.Cast(Of DataRow)()
						Where r.RowState <> DataRowState.Deleted AndAlso IsNull(r("_TS"), Date.MinValue) = Date.MinValue
						Select r).ToList

		' There are some rows with null timestamp in field database error. Probably due to a bug that failed to 
		' set timestamp when the row is changed outside of save process.
		' Set to the current time so that they can be updated for the scales.

		For Each r In rowslist
			m_Logger.Debug("Fixed null timestamp for row")
			r("_TS") = Now
		Next

		' This query is deferred. It runs again on every Count and every time the caller
		' enumerates it, so the result reflects the table at that moment.
		QRows = (From r As DataRow In Me.Rows.Cast(Of DataRow)()
				 Where r.RowState <> DataRowState.Deleted AndAlso CDate(
				  IsNull(r("_TS"), Date.MinValue)) > TimeStamp
				 Select r).AsQueryable


		' For machine get changes for only that scale.
		Select Case ShortName
			Case STR_MACH_SHORTNAME, STR_NETWORKPARAMETERS_SHORTNAME, STR_SCALE_SETTINGS_SHORTNAME
				QRows = (From r In QRows
						 Where CInt(r("_NETID")) = NS.NetworkID
						 Select r).AsQueryable

			' The result is every live row of each trace scheme that has a changed row after
			' TimeStamp, unchanged rows of that scheme included.
			Case STR_TRACEATTRIBUTE_SHORTNAME
				'Remove files remaining when IMDB design resets if no attributes associated with design
				Dim idFld As String = GetColumnLongName("TSID")

				Dim lstTrats = (From r As DataRow In QRows
					   Select CLng(r.Item(idFld))).Distinct().ToList()

				' get all rows so the empty trats can be detected and removed
				QRows = (From r As DataRow In Me.Rows.Cast(Of DataRow)()
						 Where r.RowState <> DataRowState.Deleted AndAlso lstTrats.Contains(CLng(r.Item(idFld)))
						 Select r).AsQueryable()
			Case STR_ADVERTINPLAYLIST_SHORTNAME, STR_OFFERS_PRODUCT_ITEMS_IN_GROUP_SHORTNAME,
				 STR_CONTINPLU_SHORTNAME, STR_ITEM_BIN_LOOKUP_SHORTNAME
				' If anything changed, every row of the table is returned, with no RowState or
				' band filter, so Deleted and Modified rows are included.
				If QRows.Count > 0 Then
					' For Playlists, Offers and Offer Promotions, get the rows for all bands also.
					QRows = (From r In Me.Rows.Cast(Of DataRow)()
							 Select r).AsQueryable
				End If

			Case STR_PLU_IN_BAND_SHORTNAME
				If QRows.Count > 0 Then
					QRows = (From r As DataRow In QRows
							 Where CLng(r.Item(m_BandIDLongName)) = BandID
							 Select r).AsQueryable
				End If

			Case STR_OFFERS_SHORTNAME
				If QRows.Count > 0 Then
					QRows = (From r As DataRow In QRows
							 Where CLng(r.Item(m_BandIDLongName)) = BandID Or CLng(r.Item(m_BandIDLongName)) = GalrorenCol.ALL_BANDS_ID
							 Select r).AsQueryable
				End If

		End Select

		' The guard avoids running the query again just for the count when trace is off.
		If m_Logger.Logger.IsEnabledFor(log4net.Core.Level.Trace) Then m_Logger.TraceFormat("{0} has {1} changes", ShortName,
												   QRows.Count)

		Return QRows

	End Function


#End Region

	Friend Sub SaveDataToSQLDatabase()
		If Me.Rows.Count <= 0 Then Exit Sub    'Nothing to update.
		Dim nsList As List(Of NetworkScale)

		Select Case ShortName
			Case STR_NETWORKPARAMETERS_SHORTNAME, STR_MACH_SHORTNAME, STR_SCALE_SETTINGS_SHORTNAME
				nsList = (SQLCEDatabaseFunctions.GetNetworkScales(False, False, False, False))
				If nsList.Count > 0 Then
					' This call clears the table when it has rows. The Clear below still
					' matters for the defaults branch.
					UpdateScalesFromDatabase(nsList)

					For Each ns In nsList
						SQLCEDatabaseFunctions.UpdateScaleConfiguration(ns)

					Next
				Else
					' No scales configured. Save data to defaults table.
					SQLCEDatabaseFunctions.AddUpdateDefaultRecord(ShortName & "DEFAULTS", New IMDbDataRow(Me, Me.Rows(0)))
				End If
				Me.Clear()

			Case STR_MACH_DEFAULTS_SHORTNAME, STR_NETWORKPARAMETERS_DEFAULTS_SHORTNAME, STR_SCALE_SETTINGS_DEFAULTS_SHORTNAME
				If Me.Rows.Count > 0 Then
					SQLCEDatabaseFunctions.AddUpdateDefaultRecord(ShortName, New IMDbDataRow(Me, Me.Rows(0)))
				End If
				Me.Clear()

			' Other tables keep their rows after saving.
			Case Else
				For Each _Row As DataRow In Me.Rows
					SQLCEDatabaseFunctions.AddUpdateIMDB_RECORDS(Me, _Row)
				Next

		End Select
	End Sub

	Friend Sub UpdateScalesFromDatabase(ByVal NetworkScales As IEnumerable(Of NetworkScale))
		If Me.Rows.Count <= 0 Then Exit Sub    'table empty. 

		Dim val As String
		Dim row As DataRow
		Select Case ShortName
			Case STR_NETWORKPARAMETERS_SHORTNAME, STR_MACH_SHORTNAME, STR_SCALE_SETTINGS_SHORTNAME
				For Each ns As NetworkScale In NetworkScales
					' Create the value look up.
					val = ""
					Select Case ShortName
						Case STR_NETWORKPARAMETERS_SHORTNAME
							val = String.Format("[{0}] = '{1}'", GetColumnLongName("_NETID"), ns.NetworkID)
						Case STR_MACH_SHORTNAME, STR_SCALE_SETTINGS_SHORTNAME
							val = String.Format("[{0}] = '{1}'", GetColumnLongName("SN"), ns.SerialNumber)
					End Select
					' Only the first match is used. A scale with no matching row keeps its
					' current record.
					row = Me.Select(val).FirstOrDefault
					If row IsNot Nothing Then
						' found the row.
						Select Case ShortName
							Case STR_NETWORKPARAMETERS_SHORTNAME
								ns.NetworkParameters = New IMDbDataRow(Me, row)
							Case STR_MACH_SHORTNAME
								ns.MachineRecord = New IMDbDataRow(Me, row)
							Case STR_SCALE_SETTINGS_SHORTNAME
								ns.ScaleSettingsRecord = New IMDbDataRow(Me, row)
						End Select

					End If
				Next
				Me.Clear()
		End Select
	End Sub

	''' <summary>
	''' Returns the row's current change flag, or 0 for tables other than label formats and
	''' keyboards. When Loading, an existing row keeps its flag and is left unchanged. A new row
	''' gets flag 1.
	''' </summary>
	Friend Function AddUpdateDesign(ByVal DesignID As Integer, ByVal Type As Integer, ByVal Description As String, ByVal Filename As String, ByVal ChangeFlag As Integer, ByVal Loading As Boolean) As Integer

		Dim DesignIDFld As String
		Dim FilenmeFld As String
		Select Case ShortName
			Case STR_LABEL_FORMAT_SHORTNAME
				DesignIDFld = GetColumnLongName("PFID")
				FilenmeFld = GetColumnLongName("CLOBFILE")

			Case STR_KEYBOARD_SHORTNAME
				DesignIDFld = GetColumnLongName("KID")
				FilenmeFld = GetColumnLongName("CLOB")

			Case Else
				Return 0

		End Select

		Dim row As DataRow = (From r As DataRow In Me.Rows.Cast(Of DataRow)()
							  Where CInt(r(DesignIDFld)) = DesignID
							  Select r).FirstOrDefault

		Dim NewChangeFlag As Integer = -1
		If row IsNot Nothing Then
			If Not Loading Then
				NewChangeFlag = ChangeFlag
			End If
		Else
			row = NewRow
			NewChangeFlag = GalrorenCol.INT_CF_CHANGED
		End If

		Dim DesignIDChanged As Boolean = (NewChangeFlag <> -1)
		' Keyboard rows with type 0 are rewritten even while loading, so their type gets
		' filled in.
		Dim TypeChanged As Boolean = (ShortName = STR_KEYBOARD_SHORTNAME) AndAlso (CType(row(GetColumnLongName("KTY")), Integer) = 0)

		If DesignIDChanged Or TypeChanged Then
			With row
				.Item(DesignIDFld) = DesignID
				If ShortName = STR_KEYBOARD_SHORTNAME Then .Item(GetColumnLongName("KTY")) = Type
				.Item(FilenmeFld) = Filename
				.Item(GetColumnLongName("DESC")) = Description
			End With
			' When only the type was updated, the change flag stays as it was.
			If NewChangeFlag <> -1 Then
				SetRowChangeFlag(row, NewChangeFlag, Date.MinValue, True, False)
			End If

			' A new row is attached only after its fields are set.
			If row.RowState = DataRowState.Detached Then Rows.Add(row)

		End If

		'Return the current Change Flag
		Return CInt(row("_CF"))

	End Function

	Public Sub DeleteDesign(ByVal DesignID As Integer)

		Dim DesignIDFld As String
		Select Case ShortName
			Case STR_LABEL_FORMAT_SHORTNAME
				DesignIDFld = GetColumnLongName("PFID")
				Dim FilenmeFld As String = GetColumnLongName("CLOBFILE")

			Case STR_KEYBOARD_SHORTNAME
				DesignIDFld = GetColumnLongName("KID")
				Dim FilenmeFld As String = GetColumnLongName("CLOB")

			Case Else
				Exit Sub

		End Select

		Dim row As DataRow = (From r As DataRow In Me.Rows.Cast(Of DataRow)()
							  Where CInt(r(DesignIDFld)) = DesignID
							  Select r).FirstOrDefault

		If row IsNot Nothing Then
			' Delete marks the row Deleted, or drops it straight away if it was Added. An
			' unknown ID is ignored.
			row.Delete()
		End If

	End Sub

	Public Sub AddKeyboardsForDesign(ByVal DesignID As Integer, ByVal Keyboards As Dictionary(Of Integer, String))

		Dim designIDFld As String = GetColumnLongName("KDI_SK")
		' This snapshot is taken before new rows are added, so only rows that existed before
		' can be removed below.
		Dim rowlist As List(Of DataRow) = (From r As DataRow In Me.Rows.Cast(Of DataRow)()
										   Where CInt(r(designIDFld)) = DesignID
										   Select r).ToList

		Dim SKList As New List(Of Integer)

		For Each kv In Keyboards
			Dim row As DataRow = (From r As DataRow In rowlist Where CInt(r(GetColumnLongName("KID_SK"))) = kv.Key Select r).FirstOrDefault

			If row Is Nothing Then
				row = NewRow()
				row(designIDFld) = DesignID
				row(GetColumnLongName("KID_SK")) = kv.Key
				Me.Rows.Add(row)
			End If
			row(GetColumnLongName("DESC")) = kv.Value

			' Mark as unchanged so it doesn't get reset.
			SetRowChangeFlag(row, GalrorenCol.INT_CF_UNCHANGED, New Date(2000, 1, 1), True, False)

			SKList.Add(kv.Key) 'Add to the list of existing keyboard IDs.
		Next

		Dim removelist As New List(Of DataRow)

		For Each row As DataRow In rowlist
			Dim skID As Integer = CInt(row(GetColumnLongName("KID_SK")))
			If Not SKList.Contains(skID) Then
				' Prepare to delete this row
				removelist.Add(row)
			End If
		Next

		For Each row As DataRow In removelist
			Me.Rows.Remove(row)
		Next
		' AcceptChanges commits every row in the table, not just this design's rows.
		' Rows.Remove leaves no Deleted row behind, so the removals are not recorded as
		' changes.
		AcceptChanges()
	End Sub

#End Region


End Class
