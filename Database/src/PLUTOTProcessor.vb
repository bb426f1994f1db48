' Finds or creates the PLU parent records that PLU-keyed totals hang under, and creates department
' records on demand when they are missing. PLUProcessorBase keeps DEPT and PLU caches for one
' update pass, and BeginUpdate and EndUpdate empty both. AddOrUpdatePLU checks its cache first,
' then the database context, then the in-memory product table. It attaches newly built PLUs to
' their department and to the context. PLUTOTProcessor passes a department/PLU key pair to
' CheckAndAddParentRecord and, before import, fills a row's DESC from the product table unless the
' scale is XT or XM series.
Imports log4net
Imports System.Data.Objects.DataClasses

Public MustInherit Class PLUProcessorBase(Of T As {EntityObject, New})
    Inherits DefaultDataProcessor(Of T)


    ''' <summary>
    ''' Departments keyed by DID, so many PLUs of one department cost one context query per pass.
    ''' </summary>
    Protected DeptCache As New Dictionary(Of Integer, DEPT)
    ''' <summary>
    ''' Keyed by GetIDAsString of the whole ID list, so a PLU is added to the context at most once
    ''' per pass.
    ''' </summary>
    Protected PluCache As New Dictionary(Of String, PLU)

    ''' <summary>
    ''' ID(0) must be the department number and ID(1) the PLU number, both numeric text; CInt/CLng
    ''' throw on non-numeric or overflowing values. DESC only reaches PLUs built here, not ones
    ''' found in the context.
    ''' </summary>
    Friend Function AddOrUpdatePLU(ID As List(Of String), DESC As String) As PLU
        Dim matchDid = CInt(ID(0))
        Dim matchplu = CLng(ID(1))

        Dim dept As DEPT = Nothing
        ' On a cache miss the context is queried, and a missing DEPT gets a skeleton parent from a
        ' DTOTProcessor sharing this processor's in-memory database, keyed only by the department
        ' number.
        If DeptCache.TryGetValue(matchDid, dept) = False Then
            dept = (SQLCEDatabaseFunctions.DB1Context.DEPTs.FirstOrDefault(Function(w) w.DID = matchDid))
            If dept Is Nothing Then
                'We have no DEPT record for this PLU even though we do have a department caption record so lets create a skeleton record/parent
                Dim DeptRecordProcessor As New DTOTProcessor
                Dim deptList As New List(Of String)
                deptList.Add(ID(0))
                DeptRecordProcessor.Init(InMemoryDatabase)
                dept = CType(DeptRecordProcessor.CheckAndAddParentRecord(deptList, "DEPT"), DEPT)
            End If
            ' Cached after lookup or creation, so later PLUs of the same department skip both the
            ' query and the skeleton step.
            DeptCache.Add(matchDid, dept)
        End If

        Dim entity As PLU = Nothing
        If PluCache.TryGetValue(GetIDAsString(ID), entity) = False Then
            ' A PLU found here is matched on both DID and PLU1 and is returned unchanged.
            entity = (SQLCEDatabaseFunctions.DB1Context.PLUs.FirstOrDefault(Function(w) w.DID = matchDid And w.PLU1 = matchplu))
            'If we didn't find the PLU record within the ood system, look in the inmemory database
            If entity Is Nothing Then
                Dim productTable = InMemoryDatabase.GetProductTable
                ' Values are compared as strings, so DID 3 and PLU 1001 match a row whose columns
                ' convert to "3" and "1001"; only the first match is used.
                Dim productRow = productTable.Rows.Cast(Of DataRow).Where(Function(r) CStr(r(productTable.GetColumnLongName("DID"))) = matchDid.ToString And CStr(r(productTable.GetColumnLongName("PLU"))) = matchplu.ToString).FirstOrDefault

                entity = PLU.CreatePLU(matchDid, matchplu)
                ' Without a product row the PLU gets zero group, price and types, an empty EAN,
                ' and DESC as its description.
                If productRow Is Nothing Then
                    entity.LGID = 0
                    entity.DYT = DESC
                    entity.CP = 0.0D
                    entity.EAN = ""
                    entity.P1 = 0
                    entity.PT = 0
                Else
                    'Create and Fill PLU record
                    Dim cp As Decimal = CDec(If(productRow Is Nothing, 0.0D, productRow(productTable.GetColumnLongName("CP"))))
                    ' A DBNull in LGID or EAN makes CInt or CStr throw.
                    Dim lg As Integer = CInt(productRow(productTable.GetColumnLongName("LGID")))
                    Dim ean As String = CStr(productRow(productTable.GetColumnLongName("EAN")))

                    ' The entity is freshly created, so these checks just copy the product row's
                    ' group, price and EAN; the description still comes from DESC, not from the
                    ' product row.
                    If entity.DYT <> DESC Then
                        entity.DYT = DESC
                    End If
                    If entity.LGID <> lg Then
                        entity.LGID = lg
                    End If
                    If entity.CP Is Nothing Or entity.CP <> cp Then
                        entity.CP = cp
                    End If
                    If entity.EAN Is Nothing = True Or entity.EAN <> ean Then
                        entity.EAN = ean
                    End If
                End If
            End If
            ' Both found and newly built entities are cached, so a later call with the same ID
            ' returns the same instance.
            PluCache.Add(GetIDAsString(ID), entity) ' Record we now have this piece of data so we don't input duplicate data later.
        End If
        ' Only a newly built entity is detached; adding it to the context changes its state, so
        ' later cache hits skip this block.
        If entity.EntityState = EntityState.Detached Then
            dept.PLUs.Add(entity)
            SQLCEDatabaseFunctions.DB1Context.AddToPLUs(entity)
        End If
        Return entity
    End Function

    ''' <summary>
    ''' Clearing at the start keeps entities from an earlier pass from being reused.
    ''' </summary>
    Protected Overrides Sub BeginUpdate()
        DeptCache.Clear()
        PluCache.Clear()
    End Sub


    Protected Overrides Sub EndUpdate()
        DeptCache.Clear()
        PluCache.Clear()
    End Sub

End Class

Public Class PLUTOTProcessor
    Inherits PLUProcessorBase(Of PLUTOT)

    ''' <summary>
    ''' The key comes from the parent table's first two index columns, passed through CInt/CLng, so
    ''' "007" and "0042" become "7" and "42".
    ''' </summary>
    Protected Overrides Function createParent(importRow As DataRow) As EntityObject
        Dim matchDid = CInt(importRow(ParentTable.IndexShortNames(0)))
        Dim matchplu = CLng(importRow(ParentTable.IndexShortNames(1)))

        Return CType(CheckAndAddParentRecord(New List(Of String)({matchDid.ToString, matchplu.ToString}), Nothing), PLU)
    End Function

    ''' <summary>
    ''' Builds the same key from the PLUTOT entity's own DID and PLU, and returns it as the only
    ''' parent.
    ''' </summary>
    Protected Overrides Function createParent(SourceRow As PLUTOT) As List(Of EntityObject)
        Dim toReturn As New List(Of EntityObject)

        toReturn.Add(CType(CheckAndAddParentRecord(New List(Of String)({SourceRow.DID.ToString, SourceRow.PLU.ToString}), Nothing), PLU))

        Return toReturn
    End Function
    Public Overrides Function AddOrUpdateParent(ID As List(Of String), DESC As String) As Object
        Return AddOrUpdatePLU(ID, DESC)
    End Function


    Friend Overrides ReadOnly Property BaseRecordCaption As String
        Get
            Return "PLU"
        End Get
    End Property

    Public Overrides ReadOnly Property ParentTableName As String
        Get
            Return "PLU"
        End Get
    End Property

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "PLUTOT"
        End Get
    End Property
    ''' <summary>
    ''' XT and XM series rows are left unchanged; for other scales, DESC gets the product's DYT only
    ''' when a product row with a matching DID and PLU exists.
    ''' </summary>
    Protected Overrides Sub AugmentTotalsRecord(DataRow As DataRow)
        If Me.InMemoryDatabase.ScaleType = "XT SERIES" OrElse Me.InMemoryDatabase.ScaleType = "XM SERIES" Then
            'We don't want to do a full throw here because it may be possible to load this ootData
        Else
            Dim matchDid As Object = DataRow("DID")
            Dim matchPlu As Object = DataRow("PLU")
            Dim productTable = InMemoryDatabase.GetProductTable
            Dim productRow = productTable.Rows.Cast(Of DataRow).Where(Function(r) CStr(r(productTable.GetColumnLongName("DID"))) = matchDid.ToString And CStr(r(productTable.GetColumnLongName("PLU"))) = matchPlu.ToString).FirstOrDefault

            If productRow IsNot Nothing Then
                DataRow("DESC") = productRow(productTable.GetColumnLongName("DYT")) 'We have to figure out what the name of the pluproduct is before we can create a record for it.
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both overrides only forward to the base, so the caches are still cleared.
    ''' </summary>
    Protected Overrides Sub BeginUpdate()
        MyBase.BeginUpdate()
    End Sub
    Protected Overrides Sub EndUpdate()
        MyBase.EndUpdate()
    End Sub
End Class
