''' <summary>
''' Imports MCTOT rows and keeps a linked PAYMENT_TYPE_SALES row for each one, built from the
''' fifteen SAPM fields. ImportRecord finds or creates the total and its payment-type row, copies
''' the fields, and spreads each SAPM value onto the payment-type row. createParent returns that
''' linked row as the parent.
''' </summary>
Public Class MCTOTProcessor
    Inherits DefaultDataProcessor(Of MCTOT)

    Public Overrides Function ImportRecord(ByVal NameValuePairs As DataRow, ByVal NetworkRecord As NETWORK, ByVal checkForExistingRow As Boolean) As Object
        Dim rpa As IPropertyAccessor = New DataRowPropertyAccessor(NameValuePairs)

        ' These will calculate sales values automatically
        Dim row = getNetworkRow(rpa, getObjectQuery(Of MCTOT)(DB1Context), CurrentDate.Date, checkForExistingRow)
        ' The payment-type reference is not loaded automatically, so an attached row loads it
        ' before the null check.
        If row.EntityState <> EntityState.Detached Then
            row.PAYMENT_TYPE_SALESReference.Load()
        End If
        Dim ptRow = row.PAYMENT_TYPE_SALES
        ' A missing payment-type row is created with the total's collect date, NETID and MID.
        If ptRow Is Nothing Then
            ptRow = PAYMENT_TYPE_SALES.CreatePAYMENT_TYPE_SALES(0, TableName, row.COLLECT_DATE)
            ptRow.NETID = row.NETID
            ptRow.MID = row.MID
            row.PAYMENT_TYPE_SALES = ptRow
        End If
        MyBase.addRow(row, rpa)
        ' SAPM1 through SAPM15 are each converted to Decimal and applied to ptRow under their own
        ' key.
        For index = 1 To 15
            Dim fldKey = "SAPM" & CStr(index)
            CalculateValuesForPaymentType(fldKey, ptRow, CDec(GetFieldValue(NameValuePairs, fldKey)))
        Next
        ' Only new totals are added to the network's collection.
        If row.EntityState = EntityState.Detached Then
            getEntityCollection(Of MCTOT)(NetworkRecord).Add(row)
        End If
        Return True
    End Function

    Protected Overrides Function excludedKeyColumns() As List(Of String)
        Return {"MID"}.ToList
    End Function

    Public Overrides Function AddOrUpdateParent(ByVal ID As List(Of String), ByVal DESC As String) As Object
        Return Nothing
    End Function

    Protected Overrides Function createParent(SourceRow As MCTOT) As List(Of System.Data.Objects.DataClasses.EntityObject)
        Dim retVal As New List(Of System.Data.Objects.DataClasses.EntityObject)

        Dim ptRow = SourceRow.PAYMENT_TYPE_SALES
        retVal.Add(ptRow)
        Return retVal
    End Function

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "MCTOT"
        End Get
    End Property
End Class
