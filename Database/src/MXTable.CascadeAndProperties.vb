Imports DevExpress.XtraGrid.Columns

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows.Forms


Imports System.Transactions

Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common

Imports LoggerInterface
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Imports System.IO.Compression

Partial Public Class MXTable
    Inherits DataTable
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' cascades a change to THE PLU table into the PLUInBand table
    ''' </summary>
    Private Sub CascadePLURow(ByVal PLURow As DataRow)
        'cascade code

        Dim PLUInBandTable As MXTable = DirectCast(DataSet, MXDatabase).GetPLUInBandTable
        ' The PLU table and PLUInBand use the same long names for DID and PLU.
        Dim DID As Long = CLng(PLURow(m_DIDLongName))
        Dim PLU As Long = CLng(PLURow(m_PLULongName))

        'get default row and secondary master rows
        Dim DefaultRow As DataRow = PLUInBandTable.Select(String.Format("[{0}] = 0 AND [{1}] = {2} AND [{3}] = {4}", m_BandIDLongName, m_DIDLongName, DID, m_PLULongName, PLU)).FirstOrDefault
        ' Band 0 is the default row. Every non-zero band for the same DID and PLU is a
        ' secondary row.
        Dim SecondaryMasterRows As DataRow() = PLUInBandTable.Select(String.Format("[{0}] <> 0 AND [{1}] = {2} AND [{3}] = {4}", m_BandIDLongName, m_DIDLongName, DID, m_PLULongName, PLU))

        For Each col As MXColumn In PLUInBandTable.Columns
            Select Case col.ShortName
                ' The empty Case lets only the retail price and the PB1, PB2, PB3 and P2FS
                ' price columns through. All other columns are skipped.
                Case STR_ITEM_RETAILPRICE_SHORTNAME, "PB1", "PB2", "PB3", "P2FS"
                Case Else
                    Continue For
            End Select

            ' A price column can exist in PLUInBand but not in the PLU table, so it is skipped
            ' rather than read from the master row.
            If Not PLURow.Table.Columns.Contains(col.ColumnName) Then
                Continue For
            End If

            'master price
            Dim MasterPrice As Decimal = CDec(PLURow(col.ColumnName))

            'default price
            Dim DefaultPrice As Decimal = CDec(DefaultRow(col.ColumnName))

            'master different from default
            If DefaultPrice <> MasterPrice Then
                'set default to master
                DefaultRow(col.ColumnName) = MasterPrice
                'add to change data
                AddChangeToChangeData(DefaultRow, True)
                ' The change data is recorded before the row is flagged InSpooler for download
                ' to devices.
                SetRowChangeFlag(DefaultRow, DownloadStatus.InSpooler, Nothing, True, False)

                'correct current slave records if the price is the same as the former default
                For Each SecondaryMasterRow As DataRow In SecondaryMasterRows
                    ' Only band rows still equal to the old default price follow the change.
                    ' Bands with their own price keep it. For example, if the default changes
                    ' from 2.00 to 2.50, a band at 2.00 becomes 2.50 and a band at 1.80 stays.
                    If CDec(SecondaryMasterRow(col.ColumnName)) = DefaultPrice Then
                        SecondaryMasterRow(col.ColumnName) = MasterPrice
                        'add to change data
                        AddChangeToChangeData(SecondaryMasterRow, True)
                        SetRowChangeFlag(SecondaryMasterRow, DownloadStatus.InSpooler, Nothing, True, False)
                    End If
                Next
            End If

        Next

    End Sub

    ''' <summary>
    ''' cascades a change into the secondary slave records of a price
    ''' </summary>
    Private Sub CascadePLUInBandRow(ByVal PLUInBandRow As DataRow)
        ' DataSet must be an MXDatabase, or DirectCast throws.
        Dim ProductTable As MXTable = DirectCast(DataSet, MXDatabase).GetProductTable
        Dim PLUInBandTable As MXTable = DirectCast(DataSet, MXDatabase).GetPLUInBandTable

        'get the entities making up the primary key
        Dim BandID As Long = CLng(PLUInBandRow(m_BandIDLongName))
        Dim DID As Long = CLng(PLUInBandRow(m_DIDLongName))
        Dim PLU As Long = CLng(PLUInBandRow(m_PLULongName))

        ' Only a change to the default (band 0) row cascades. Changes to other bands do
        ' nothing here.
        If BandID = 0 Then
            'row being checked is default row

            'get the master row
            Dim PLUInProductRow As DataRow = ProductTable.Select(String.Format("[{0}] = {1} AND [{2}] = {3}", m_DIDLongName, DID, m_PLULongName, PLU)).FirstOrDefault

            'set default prices from master
            SetRowPricesFromRelatedRow(PLUInBandRow, PLUInProductRow)

            'only flag the master row if something other than its prices has changed
            If IsSomethingOtherThanPriceChanged(PLUInProductRow) Then
                ' A price-only change does not flag the master row, so bulk price edits do not
                ' resend the whole PLU record.
                SetRowChangeFlag(PLUInProductRow, DownloadStatus.InSpooler, Nothing, True, False)
            End If

            ' Added rows have no Original version, so there is no old price to match and slave
            ' rows are left alone.
            If PLUInBandRow.HasVersion(DataRowVersion.Original) Then

                'get existing slave rows affected by the change
                Dim SlaveRows As DataRow() = PLUInBandTable.Select(String.Format("[{0}] <> 0 AND [{1}] = {2} AND [{3}] = {4}", m_BandIDLongName, m_DIDLongName, DID, m_PLULongName, PLU))

                For Each col As MXColumn In PLUInBandTable.Columns
                    Select Case col.ShortName
                        Case STR_ITEM_RETAILPRICE_SHORTNAME, "PB1", "PB2", "PB3", "P2FS"
                        Case Else
                            Continue For
                    End Select

                    'new price
                    Dim NewPrice As Decimal = CDec(PLUInBandRow((col.ColumnName)))

                    'old price
                    Dim OldPrice As Decimal = CDec(PLUInBandRow((col.ColumnName), DataRowVersion.Original))



                    For Each row As DataRow In SlaveRows
                        'if the price on the row has changed, correct it if it is the same as the old price
                        If NewPrice <> OldPrice AndAlso CDec(row(col.ColumnName)) = OldPrice Then
                            row(col.ColumnName) = NewPrice
                            'add to change data
                            AddChangeToChangeData(row, True)
                            SetRowChangeFlag(row, DownloadStatus.InSpooler, Nothing, True, False)

                        End If
                    Next
                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' used to determine if a row has row state modified and only price values have changed
    ''' </summary>
    Private Function IsSomethingOtherThanPriceChanged(ByVal Row As DataRow) As Boolean

        ' used to optimise the process of setting the change flag for bulk changes on a table
        If DirectCast(Row.Table, MXTable).ShortName = STR_PLU_SHORTNAME Then

            ' Added and any other state except Modified count as changed. A Modified row where
            ' only excluded columns differ drops out of the Select, and the function returns
            ' False.
            Select Case Row.RowState
                Case DataRowState.Added
                    Return True
                Case DataRowState.Modified
                    For Each col As MXColumn In Row.Table.Columns
                        Select Case col.ShortName
                            ' _TS and _CF are excluded alongside prices, so a timestamp or
                            ' change-flag update alone does not count as a change.
                            Case STR_ITEM_RETAILPRICE_SHORTNAME, "PB1", "PB2", "PB3", "P2FS", "_TS", "_CF"
                                Continue For
                            Case Else
                                ' Values are compared as invariant-culture text, so a null and
                                ' an empty text value count as equal.
                                If Not Row(col, DataRowVersion.Original).ToString.Equals(Row(col, DataRowVersion.Current).ToString, StringComparison.InvariantCulture) Then
                                    Return True
                                End If
                        End Select
                    Next
                Case Else
                    Return True
            End Select
        Else
            'other tables are always flagged in order to disable the optimisation
            Return True
        End If

    End Function

    Public Function GetSortedRows() As List(Of DataRow)
        m_Logger.Debug("Getting list of rows ordered by the table key")
        m_Logger.Debug("Table key is " & String.Join(",", Index))

        ' Rows are only sorted for keys of one to three columns. With no key or more than
        ' three, rows come back in table order.
        Select Case Index.Count
            Case 1
                ' The key values are compared as Object by the default comparer, so every
                ' value in a key column must be comparable with the others.
                Return (From r As DataRow In Rows Order By r(Index(0)) Ascending Select r).ToList
            Case 2
                Return (From r As DataRow In Rows Order By r(Index(0)) Ascending, r(Index(1)) Ascending Select r).ToList
            Case 3
                Return (From r As DataRow In Rows Order By r(Index(0)) Ascending, r(Index(1)) Ascending, r(Index(2)) Ascending Select r).ToList
            Case Else
                Return (From r As DataRow In Rows Select r).ToList
        End Select
    End Function

#Region " Properties "
    Public Property Editable As Boolean
    Public Property Custom As Boolean
    Public Property Type As String
    ''' <summary>MACH for machine tables, SYS for system tables; no capability file sets it yet.</summary>
    Public Property MachineOrSystem As String
    Public ReadOnly Property HasData As Boolean
        Get
            Return Rows.Count > 0
        End Get
    End Property
    ''' <summary>
    ''' Long name of the table, as defined in the .par file
    ''' ***** NOTE THAT THIS IS NOT TRANSLATED *****
    ''' </summary>
    Public Property Description As String
    Public ReadOnly Property TableNameTranslatedTruncated As String
        Get
            ' The batch report table shows shorter translated text in place of its full
            ' translated name.
            Select Case ShortName
                Case STR_TOTALS_BATCH_REPORT_SHORTNAME
                    Return Localisation.Translate.GetDataText("Batch Report")
                Case Else
                    Return TableNameTranslated
            End Select
        End Get
    End Property
    Public Property LinkTable As Boolean
    Public ReadOnly Property MSFNAMELongName() As String
        Get
            Return m_MSFNAMELongName
        End Get
    End Property
    Public Property IsClone As Boolean
    Public Property ClonedFrom As MXTable
    ''' <summary>
    ''' returns the location (on disk) of where any files / .dll liked to the table should be stored
    ''' </summary>
    Public ReadOnly Property DesignLocation() As String
        Get
            Dim db As MXDatabase
            ' A clone resolves its database through ClonedFrom, so ClonedFrom must be set
            ' whenever IsClone is True.
            If Not IsClone Then
                db = DirectCast(DataSet, MXDatabase)
            Else
                db = DirectCast(ClonedFrom.DataSet, MXDatabase)
            End If
            Select Case ShortName
                Case STR_LABEL_FORMAT_SHORTNAME
                    Return db.LabelDesignLocation
                Case STR_KEYBOARD_SHORTNAME
                    Return db.KeyboardDesignLocation
                ' Only label format and keyboard tables have a design location. Every other
                ' table returns an empty string.
                Case Else
                    Return ""
            End Select
        End Get
    End Property

#End Region

End Class
