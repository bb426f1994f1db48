' Base class for operator-keyed sales totals. Each imported row gets an OPR parent and a
' PAYMENT_TYPE_SALES record that gathers the SAPM1–SAPM15 payment fields. ImportRecord resolves
' the operator first, then the target row and its payment record, then copies fields and
' accumulates the payment values. It links new rows to both the network and the operator.
' Properties are reached through an accessor because T is only known to be an EntityObject.
Imports System.Data.Objects.DataClasses
Public MustInherit Class SalesDataProcessor(Of T As {EntityObject, New})
    Inherits DefaultDataProcessor(Of T)

    Public Overrides Function ImportRecord(NameValuePairs As DataRow, NetworkRecord As NETWORK, checkForExistingRow As Boolean) As Object
        Dim rowAccessor As IPropertyAccessor = New DataRowPropertyAccessor(NameValuePairs)

        ' The operator number comes from the first index column of the OPR parent table.
        Dim matchOpid = CInt(NameValuePairs(ParentTable.IndexShortNames(0)))

        'Create the operator record
        Dim oprRecord As OPR = CType(CheckAndAddParentRecord(New List(Of String)({matchOpid.ToString}), Nothing), OPR)

        Dim targetRow As T = getNetworkRow(Of T)(rowAccessor, getObjectQuery(Of T)(SQLCEDatabaseFunctions.DB1Context), CurrentDate.Date, checkForExistingRow)

        Dim targetRowAccessor As IPropertyAccessor = New EntityObjectPropertyAccessor(targetRow)
        Try
            ' T must expose PAYMENT_TYPE_SALESReference, PAYMENT_TYPE_SALES, COLLECT_DATE, NETID
            ' and OPID; the casts depend on their types.
            Dim payAccessor = CType(targetRowAccessor.GetProperty("PAYMENT_TYPE_SALESReference"), EntityReference(Of PAYMENT_TYPE_SALES))
            payAccessor.Load()
        Catch ex As System.InvalidOperationException
            'Ignore the exception, as this means that the entity we want to read is not yet loaded into the EntityCollection.

        End Try
        Dim payTypeSales As PAYMENT_TYPE_SALES = CType(targetRowAccessor.GetProperty("PAYMENT_TYPE_SALES"), PAYMENT_TYPE_SALES)
        If payTypeSales Is Nothing Then
            ' COLLECT_DATE must hold a Date for DirectCast to succeed; NETID and OPID are copied
            ' as nullable integers.
            payTypeSales = PAYMENT_TYPE_SALES.CreatePAYMENT_TYPE_SALES(0, Me.TableName, DirectCast(targetRowAccessor.GetProperty("COLLECT_DATE"), Date))
            payTypeSales.NETID = DirectCast(targetRowAccessor.GetProperty("NETID"), Integer?)
            payTypeSales.OPID = DirectCast(targetRowAccessor.GetProperty("OPID"), Integer?)
            targetRowAccessor.SetProperty("PAYMENT_TYPE_SALES", payTypeSales)
        End If

        addRow(targetRow, rowAccessor)

        Dim pName As String
        For i As Integer = 1 To 15
            pName = "SAPM" & i
            ' Each SAPM field adds to the same payment record, in order SAPM1 to SAPM15.
            CalculateValuesForPaymentType(pName, payTypeSales, CDec(GetFieldValue(NameValuePairs, pName)))
        Next

        ' Linked to both parents only when new, so a re-imported, tracked row is not added twice.
        If targetRow.EntityState = EntityState.Detached Then
            getEntityCollection(Of T)(NetworkRecord).Add(targetRow)
            getEntityCollection(Of T)(oprRecord).Add(targetRow)
        End If

        Return True
    End Function

    Public Overrides ReadOnly Property ParentTableName As String
        Get
            Return "OPR"
        End Get
    End Property

    ''' <summary>
    ''' The OPR parent always comes first; the payment record is added only for OTOTSALES and OTOT,
    ''' so other subclasses return the operator alone.
    ''' </summary>
    Protected Overrides Function createParent(SourceRow As T) As List(Of EntityObject)
        Dim toReturn As New List(Of EntityObject)
        Dim SourceRowAccessor As IPropertyAccessor = New EntityObjectPropertyAccessor(SourceRow)

        toReturn.Add(CType(CheckAndAddParentRecord(New List(Of String)({SourceRowAccessor.GetProperty("OPID").ToString}), Nothing), OPR))
        Select Case TableName
            Case "OTOTSALES", "OTOT"
                toReturn.Add(CType(SourceRowAccessor.GetProperty("PAYMENT_TYPE_SALES"), PAYMENT_TYPE_SALES))
        End Select

        Return toReturn
    End Function


End Class
