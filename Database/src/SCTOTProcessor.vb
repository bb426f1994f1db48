' Imports SCTOT rows and accumulates their fifteen SA payment fields into a PAYMENT_TYPE_SALES
' record attached to each row. ImportRecord finds or builds the target row, makes sure it has a
' payment record, and copies the fields. It then adds the per-type values. createParent later
' returns that payment record as the row's only parent.
Imports System.Data.Objects.DataClasses
Public Class SCTOTProcessor
    Inherits DefaultDataProcessor(Of SCTOT)

    Public Overrides Function ImportRecord(NameValuePairs As DataRow, NetworkRecord As NETWORK, checkForExistingRow As Boolean) As Object
        Dim rowAccessor As IPropertyAccessor = New DataRowPropertyAccessor(NameValuePairs)

        Dim targetRow As SCTOT = getNetworkRow(Of SCTOT)(rowAccessor, getObjectQuery(Of SCTOT)(SQLCEDatabaseFunctions.DB1Context), CurrentDate.Date, checkForExistingRow)
        ' Only a tracked row can load its reference; a new, detached row has nothing to load.
        If targetRow.EntityState <> EntityState.Detached Then targetRow.PAYMENT_TYPE_SALESReference.Load()
        Dim payTypeSales As PAYMENT_TYPE_SALES = targetRow.PAYMENT_TYPE_SALES
        If payTypeSales Is Nothing Then
            ' A new payment record takes this table name, the row's collection date and its
            ' network id.
            payTypeSales = PAYMENT_TYPE_SALES.CreatePAYMENT_TYPE_SALES(0, Me.TableName, targetRow.COLLECT_DATE)
            payTypeSales.NETID = targetRow.NETID
            targetRow.PAYMENT_TYPE_SALES = payTypeSales
        End If

        addRow(targetRow, rowAccessor)

        Dim pName As String
        ' SA1 through SA15 each go to CalculateValuesForPaymentType with the same payment record;
        ' CDec throws if a field cannot be converted.
        For i As Integer = 1 To 15
            pName = "SA" & i
            CalculateValuesForPaymentType(pName, payTypeSales, CDec(GetFieldValue(NameValuePairs, pName)))
        Next

        ' Only new rows are added to the network's collection; rows already tracked are left where
        ' they are.
        If targetRow.EntityState = EntityState.Detached Then
            getEntityCollection(Of SCTOT)(NetworkRecord).Add(targetRow)
        End If

        Return True
    End Function

    Public Overrides Function AddOrUpdateParent(ID As List(Of String), DESC As String) As Object
        Return Nothing
    End Function

    Protected Overrides Function createParent(SourceRow As SCTOT) As List(Of EntityObject)
        Dim toReturn As New List(Of EntityObject)
        'We have already processed and imported the PAYMENT_TYPE_SALES record that is the parent of this SALES/OTOT record
        'So we just need to populate this collection with it here.
        Dim payTypeSales As PAYMENT_TYPE_SALES = SourceRow.PAYMENT_TYPE_SALES
        toReturn.Add(payTypeSales)
        Return toReturn
    End Function

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "SCTOT"
        End Get
    End Property

End Class
