' Import processors for several total tables, each giving a table name, a caption and a way to
' find or create the parent record that an imported row belongs to. The offer, operator and group
' processors hand parent handling to AddOrUpdateOffer, AddOrUpdateOperator and AddOrUpdateGroup.
' The group processor does its own lookup: it checks a per-update cache, then entities added to
' DB1Context but not yet saved, then the database, and only then creates a new PLUGRP. The
' payment-type processor does not import rows; it moves payment-type sales to another network on
' merge and, through a locked shared method, fills the PAY table from the in-memory payment-type
' table.
Imports System.Data.EntityClient
Imports MarkupConvertLib
Imports Localisation

Public Class OFTOTProcessor
    Inherits DefaultDataProcessor(Of OFTOT)

    Public Overrides Function AddOrUpdateParent(ByVal ID As List(Of String), ByVal DESC As String) As Object
        Return AddOrUpdateOffer(ID, DESC)
    End Function

    Protected Overrides Function createParent(ByVal importRow As DataRow) As System.Data.Objects.DataClasses.EntityObject
        ' The OFID is read as a Long and used as the only key for the parent lookup; the result is
        ' cast to MM, so the cast throws if another type comes back.
        Dim ID = CType(importRow("OFID"), Long)
        Return (CType(CheckAndAddParentRecord(New List(Of String)({ID}), Nothing), MM))
    End Function

    Protected Overrides Function createParent(ByVal SourceRow As OFTOT) As List(Of System.Data.Objects.DataClasses.EntityObject)
        Dim retVal As New List(Of System.Data.Objects.DataClasses.EntityObject)

        ' Same single-key lookup as the DataRow overload, taken from an OFTOT entity; the list
        ' always holds exactly one parent.
        retVal.Add(CType(CheckAndAddParentRecord(New List(Of String)({SourceRow.OFID.ToString}), Nothing), MM))
        Return retVal
    End Function

    Protected Overrides Function isCopiedColumn(name As String) As Boolean
        ' Only HDID is reported as a copied column.
        Return name = "HDID"
    End Function

    Friend Overrides ReadOnly Property BaseRecordCaption As String
        Get
            Return "Offer"
        End Get
    End Property

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "OFTOT"
        End Get
    End Property

    Public Overrides ReadOnly Property ParentTableName As String
        Get
            Return "MM"
        End Get
    End Property
End Class

Public Class OTOTProcessor
    Inherits SalesDataProcessor(Of OTOT)

    Public Overrides Function AddOrUpdateParent(ByVal ID As List(Of String), ByVal DESC As String) As Object
        ' Both operator processors route parent handling to AddOrUpdateOperator and differ only in
        ' caption and table name.
        Return AddOrUpdateOperator(ID, DESC)
    End Function

    Friend Overrides ReadOnly Property BaseRecordCaption As String
        Get
            Return "Operator"
        End Get
    End Property

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "OTOT"
        End Get
    End Property
End Class

Public Class OTOTSALESProcessor
    Inherits SalesDataProcessor(Of OTOTSALE)

    Public Overrides Function AddOrUpdateParent(ByVal ID As List(Of String), ByVal DESC As String) As Object
        Return AddOrUpdateOperator(ID, DESC)
    End Function

    Friend Overrides ReadOnly Property BaseRecordCaption As String
        Get
            Return "Operator Sales"
        End Get
    End Property

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "OTOTSALES"
        End Get
    End Property
End Class


Public Class LGTOTProcessor
    Inherits DefaultDataProcessor(Of LGTOT)

    Protected Overrides Function createParent(ByVal importRow As DataRow) As System.Data.Objects.DataClasses.EntityObject
        ' The group ID comes from the parent table's first index column rather than a fixed column
        ' name, and is passed on as a string key.
        Dim lid = CType(importRow(ParentTable.IndexShortNames(0)), Integer)
        Return (CType(CheckAndAddParentRecord(New List(Of String)({lid.ToString}), Nothing), PLUGRP))
    End Function

    Protected Overrides Function createParent(SourceRow As LGTOT) As List(Of System.Data.Objects.DataClasses.EntityObject)
        Dim retVal As New List(Of System.Data.Objects.DataClasses.EntityObject)

        retVal.Add(CType(CheckAndAddParentRecord(New List(Of String)({SourceRow.LGID.ToString}), Nothing), PLUGRP))
        Return retVal
    End Function

    ''' <summary>
    ''' Keyed by LGID, this holds every group resolved during one update, so repeated rows for the
    ''' same group skip the context and database lookups.
    ''' </summary>
    Protected GroupCache As New Dictionary(Of Integer, PLUGRP)

    Public Overrides Function AddOrUpdateParent(ByVal ID As List(Of String), ByVal DESC As String) As Object
        Return AddOrUpdateGroup(ID, DESC)
    End Function

    Friend Function AddOrUpdateGroup(ByVal ID As List(Of String), ByVal DESC As String) As PLUGRP
        ' Only the first key is used, and CInt throws if it is not numeric.
        Dim rowID = CInt(ID(0))
        Dim rowDesc = DESC

        Dim row As PLUGRP = Nothing
        If Not GroupCache.TryGetValue(rowID, row) Then
            ' Groups created earlier in this update but not yet saved are visible only through the
            ' ObjectStateManager, so they are searched first to avoid adding a second PLUGRP with
            ' the same LGID.
            row = (From w In DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added)
                       Let ent = w.Entity
                       Where TypeOf (ent) Is PLUGRP
                       Select ent).OfType(Of PLUGRP).Where(Function(w) w.LGID = rowID).FirstOrDefault
            ' The description is refreshed only for groups loaded from the database or newly
            ' created; a match found among added entities keeps its description.
            If row Is Nothing Then
                row = (From w In DB1Context.PLUGRPs Where w.LGID = rowID).FirstOrDefault
                If row Is Nothing Then
                    row = PLUGRP.CreatePLUGRP(rowID)
                    row.DESC = rowDesc
                ElseIf row.DESC <> rowDesc Then
                    row.DESC = rowDesc
                End If
                ' if this is the always group set the promotion id
                If rowID = 0 Then
                    Dim promId As Integer?
                    row.LGIDPG = promId
                End If
                ' Rows loaded from the database are already attached; only a newly created group
                ' is detached and must be added to the context.
                If row.EntityState = EntityState.Detached Then
                    DB1Context.AddToPLUGRPs(row)
                End If
            End If
            ' Example: a first call with ID "5" and "Bakery" resolves and caches group 5; a later
            ' call with "5" and "Bakery 2" returns the cached row with its description unchanged.
            GroupCache.Add(rowID, row)
        End If

        Return row
    End Function

    Protected Overrides Sub BeginUpdate()
        ' Clearing here and in EndUpdate stops entities cached in one update from being returned
        ' in the next.
        GroupCache.Clear()
    End Sub

    Protected Overrides Sub EndUpdate()
        GroupCache.Clear()
    End Sub

    Friend Overrides ReadOnly Property BaseRecordCaption As String
        Get
            Return "Group"
        End Get
    End Property

    Public Overrides ReadOnly Property ParentTableName As String
        Get
            Return "PLUGRP"
        End Get
    End Property

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "LGTOT"
        End Get
    End Property
End Class


Public Class PAYMENT_TYPE_SALESProcessor
    Inherits DataProcessorBase

    Private Shared ReadOnly LOCK As New Object

    Public Overrides Function ImportRecord(ByVal nameValuePairs As DataRow, ByVal NetworkRecord As NETWORK, checkForExistingRow As Boolean) As Object
        Throw New NotImplementedException("This is not a scale total")
    End Function

    Protected Overrides Function countExistingRows(ByVal NetworkID As Integer, ByVal collectDate As Date) As Integer
        Return 0
    End Function

    Public Overrides Function MergeRecords(ByVal NetworkID As Long, ByVal NetworkRecord As NETWORK) As Boolean
        ' Every payment-type sales row of the old network is moved to the target network; nothing
        ' is saved here, and True is returned even when no rows match.
        Dim existingRows = (From w In DB1Context.PAYMENT_TYPE_SALES Where CType(w.NETID, Long) = NetworkID).ToList
        For Each ptSales In existingRows
            ptSales.NETID = CType(NetworkRecord.NETID, Integer?)
        Next
        Return True
    End Function

    Friend Overrides ReadOnly Property BaseRecordCaption As String
        Get
            Return "Payment Type Sales"
        End Get
    End Property

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "PAYMENT_TYPE_SALES"
        End Get
    End Property

    Friend Overrides ReadOnly Property RestoreOrderID As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides Function AddOrUpdateParent(ByVal ID As List(Of String), ByVal DESC As String) As Object
        Return Nothing
    End Function

    Public Shared Sub PopulatePaymentTypeTable(ByVal inMemoryDatabase As MXDatabase)
        ' The shared LOCK serialises concurrent calls, since each one adds to and saves the same
        ' DB1Context.
        SyncLock (LOCK)
            Dim paymentTable = inMemoryDatabase.GetPaymentTypeTable()
            For Each importRow As DataRow In paymentTable.Rows
                Dim payID As Integer
                Dim payText As String
                Dim payType As GalrorenCol.PaymentTypeEnum
                ' A table named PAY holds the payment type directly; any other layout uses PMID
                ' and PTX, and its raw type is remapped by MapPaymentType.
                If paymentTable.ShortName = "PAY" Then
                    payID = CType(importRow(paymentTable.GetColumnLongName("PAYID")), Integer)
                    payText = CType(importRow(paymentTable.GetColumnLongName("DESC")), String)
                    payType = CType(CInt(importRow(paymentTable.GetColumnLongName("PYT"))), GalrorenCol.PaymentTypeEnum)
                Else
                    payID = CType(importRow(paymentTable.GetColumnLongName("PMID")), Integer)
                    payText = CType(importRow(paymentTable.GetColumnLongName("PTX")), String)
                    Dim rawPaymentType = CType(CInt(importRow(paymentTable.GetColumnLongName("PYT"))), GalrorenCol.PaymentTypeEnum)
                    payType = MapPaymentType(rawPaymentType)
                End If
                ' Markup is stripped from the description, with line feeds written as CRLF.
                payText = EditorManager.RemoveXMLABML(payText, EditorManager.LineFeedReplacementEnum.CRLF)
                Dim PYTColumn = paymentTable.GetColumn("PYT")
                ' A PYT flag whose ID equals the numeric payment type supplies the type
                ' description; the translated fallbacks apply only when no flag matches.
                Dim flg = PYTColumn.Flags.FirstOrDefault(Function(w) CLng(w.ID) = payType)
                Dim payTypeDescription As String
                If flg IsNot Nothing Then
                    payTypeDescription = flg.Name
                Else
                    Select Case payType
                        Case GalrorenCol.PaymentTypeEnum.Cash
                            payTypeDescription = Translate.GetDataText("Cash")
                        Case GalrorenCol.PaymentTypeEnum.DebitCard
                            payTypeDescription = Translate.GetDataText("Debit Card")
                        Case GalrorenCol.PaymentTypeEnum.Cheque
                            payTypeDescription = Translate.GetDataText("Cheque")
                        Case Else
                            payTypeDescription = Translate.GetScreenText("Unknown")
                    End Select
                End If

                ' Disabled types are neither created nor updated, so an existing PAY row for such
                ' a type keeps its old values.
                If payType <> GalrorenCol.PaymentTypeEnum.Disabled Then
                    ' Unsaved PAY rows, including those added earlier in this loop, are searched
                    ' first so a repeated PAYID does not create a duplicate.
                    Dim payRecord As PAY = (From w In DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added)
                       Let ent = w.Entity
                       Where TypeOf (ent) Is PAY
                       Select ent).OfType(Of PAY).Where(Function(w) w.PAYID = payID).FirstOrDefault
                    If payRecord Is Nothing Then
                        payRecord = (From w In DB1Context.PAYs Where w.PAYID = payID).FirstOrDefault
                    End If
                    If payRecord Is Nothing Then
                        payRecord = PAY.CreatePAY(payID, payType)
                        payRecord.DESC = payText
                        payRecord.TYPE_DESC = payTypeDescription
                        DB1Context.AddToPAYs(payRecord)
                    Else
                        payRecord.DESC = payText
                        payRecord.PYT = CInt(payType)
                        payRecord.TYPE_DESC = payTypeDescription
                    End If
                End If
            Next
            ' One save after the loop commits every added and updated PAY row together.
            DB1Context.SaveChanges()
        End SyncLock
    End Sub

    Private Shared Function MapPaymentType(ByVal PaymentType As GalrorenCol.PaymentTypeEnum) As GalrorenCol.PaymentTypeEnum
        ' Example: LocalCash becomes Cash, CreditCard becomes DebitCard and General becomes
        ' Cheque; any other value, Disabled included, is returned unchanged.
        Select Case PaymentType
            Case GalrorenCol.PaymentTypeEnum.LocalCash
                PaymentType = GalrorenCol.PaymentTypeEnum.Cash
            Case GalrorenCol.PaymentTypeEnum.CreditCard
                PaymentType = GalrorenCol.PaymentTypeEnum.DebitCard
            Case GalrorenCol.PaymentTypeEnum.General
                PaymentType = GalrorenCol.PaymentTypeEnum.Cheque
        End Select
        Return PaymentType
    End Function
End Class
