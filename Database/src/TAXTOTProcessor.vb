' Imports tax totals under a TAX parent and works out net sales from gross sales and the tax rate.
' ImportRecord resolves the tax parent and finds the target row. It rewrites TR and SA in the
' incoming DataRow before addRow copies the fields, so the stored row carries the recalculated
' values.
Imports log4net
Imports System.Data.Objects.DataClasses

Public Class TAXTOTProcessor
    Inherits DefaultDataProcessor(Of TAXTOT)

    Public Overrides Function ImportRecord(NameValuePairs As DataRow, NetworkRecord As NETWORK, checkForExistingRow As Boolean) As Object
        Dim rowAccessor As IPropertyAccessor = New DataRowPropertyAccessor(NameValuePairs)

        Dim parentTax As TAX = CType(createParent(NameValuePairs), TAX)

        Dim targetRow As TAXTOT = getNetworkRow(Of TAXTOT)(rowAccessor, getObjectQuery(Of TAXTOT)(SQLCEDatabaseFunctions.DB1Context), CurrentDate.Date, checkForExistingRow)

        ' Order matters: SetTaxRate may replace TR before SetNetSalesValue reads it, and both must
        ' run before addRow.
        SetTaxRate(NameValuePairs)
        SetNetSalesValue(NameValuePairs)

        addRow(targetRow, rowAccessor) 'usually add row for taxtot is not necessary, just for consistancy

        If targetRow.EntityState = EntityState.Detached Then
            getEntityCollection(Of TAXTOT)(NetworkRecord).Add(targetRow)
            ' The new row joins a tax's collection only when a tax parent was returned.
            If parentTax IsNot Nothing Then
                getEntityCollection(Of TAXTOT)(parentTax).Add(targetRow)
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' With no parent table or no matching TXID, the imported TR is kept.
    ''' </summary>
    Private Sub SetTaxRate(ByRef NameValuePairs As DataRow)
        If ParentTable IsNot Nothing Then
            Dim parentRecord As DataRow = Nothing
            Dim IndexTXID As Integer = CInt(NameValuePairs("TXID"))
            Dim columnName As String = ParentTable.GetColumnLongName("TXID")
            ' For TXID 2 the filter is the bracketed long column name followed by =2; only the
            ' first match is used.
            parentRecord = ParentTable.Select(String.Format("[{0}]={1}", columnName, IndexTXID)).FirstOrDefault 'added column name for extra safety

            If parentRecord IsNot Nothing Then
                Dim TR As String = ParentTable.GetColumnLongName("TR")

                Dim TRValue As Decimal = CDec(parentRecord(TR))

                NameValuePairs("TR") = TRValue
            End If
        End If
    End Sub

    ''' <summary>
    ''' Treats SAG as tax-inclusive: TR 20 and SAG 120 give a multiplier of 1.2, so SA becomes 100.
    ''' A DBNull in TR or SAG makes CDec throw, and a TR of -100 divides by zero.
    ''' </summary>
    Private Sub SetNetSalesValue(ByRef NameValuePairs As DataRow)

        Dim TRValue As Decimal = CDec(NameValuePairs("TR"))
        Dim SAGValue As Decimal = CDec(NameValuePairs("SAG"))
        Dim PercentMultipler As Decimal = 1 + (TRValue / 100)
        Dim value As Decimal = SAGValue / PercentMultipler
        ' Rounds to the culture's currency digits with midpoints away from zero, so 10.005 becomes
        ' 10.01 with two digits.
        Dim roundedValue As Decimal = Math.Round(value, DataProcessorBase.CurrentCulture.NumberFormat.CurrencyDecimalDigits, MidpointRounding.AwayFromZero)

        NameValuePairs("SA") = roundedValue
    End Sub

    ''' <summary>
    ''' The tax number comes from the first index column of the TAX parent table.
    ''' </summary>
    Protected Overrides Function createParent(importRow As DataRow) As EntityObject
        Dim matchTxid = CInt(importRow(ParentTable.IndexShortNames(0)))

        'Create the tax record
        Return CType(CheckAndAddParentRecord(New List(Of String)({matchTxid.ToString}), Nothing), TAX)
    End Function

    ''' <summary>
    ''' Builds the key from the entity's own TXID and returns the tax as the only parent.
    ''' </summary>
    Protected Overrides Function createParent(SourceRow As TAXTOT) As List(Of EntityObject)
        Dim toReturn As New List(Of EntityObject)

        'Create the tax record
        toReturn.Add(CType(CheckAndAddParentRecord(New List(Of String)({SourceRow.TXID.ToString}), Nothing), TAX))

        Return toReturn
    End Function

    ''' <summary>
    ''' Only TR returns True.
    ''' </summary>
    Protected Overrides Function isCopiedColumn(name As String) As Boolean
        Return name = "TR"
    End Function

    Public Overrides Function AddOrUpdateParent(ID As List(Of String), DESC As String) As Object
        Return AddOrUpdateTax(ID, DESC)
    End Function

    Friend Overrides ReadOnly Property BaseRecordCaption As String
        Get
            Return "Tax"
        End Get
    End Property

    Public Overrides ReadOnly Property ParentTableName As String
        Get
            Return "TAX"
        End Get
    End Property

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "TAXTOT"
        End Get
    End Property

End Class
