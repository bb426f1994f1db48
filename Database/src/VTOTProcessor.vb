' Processes VTOT voucher totals, whose parent table is PVCHR. Both createParent overloads get a
' voucher ID, one from the parent table's first index column in an import row and one from a VTOT
' entity's PVID. Both pass that ID to CheckAndAddParentRecord with no description.
' AddOrUpdateParent looks for the voucher first among unsaved added entities, then in the
' database, creates it if neither has it, and brings DESC in line with the given value.
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports DevExpress.XtraEditors

Public Class VTOTProcessor
    Inherits DefaultDataProcessor(Of VTOT)

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "VTOT"
        End Get
    End Property

    Friend Overrides ReadOnly Property BaseRecordCaption As String
        Get
            Return "Voucher"
        End Get
    End Property

    Public Overrides ReadOnly Property ParentTableName As String
        Get
            Return "PVCHR"
        End Get
    End Property

    Protected Overrides Function createParent(ByVal importRow As System.Data.DataRow) As System.Data.Objects.DataClasses.EntityObject
        ' The CInt and ToString round trip normalises the ID text, so "007" becomes 7 and then
        ' "7". Text that is not numeric throws here.
        Dim ID As Integer = CInt(importRow(ParentTable.IndexShortNames(0)))

        ' DirectCast throws if the returned object is not a PVCHR.
        Return DirectCast(CheckAndAddParentRecord(New List(Of String) From {ID.ToString}, Nothing), PVCHR)
    End Function

    Protected Overrides Function createParent(ByVal SourceRow As VTOT) As System.Collections.Generic.List(Of System.Data.Objects.DataClasses.EntityObject)
        Dim Result As New List(Of EntityObject)

        Result.Add(DirectCast(CheckAndAddParentRecord(New List(Of String) From {SourceRow.PVID.ToString}, Nothing), PVCHR))

        Return Result
    End Function

    Public Overrides Function AddOrUpdateParent(ByVal ID As System.Collections.Generic.List(Of String), ByVal DESC As String) As Object
        ' Only the first element of ID is used.
        Dim NewValue As Integer = CInt(ID(0))
        Dim m As PVCHR = Nothing

        ' First try the database context
        m = (From w As PVCHR In DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added).Select(Function(obj) obj.Entity).OfType(Of PVCHR)
                   Where w.PVID = NewValue).FirstOrDefault

        If m Is Nothing Then
            ' See if it alread exists in the database
            m = DB1Context.PVCHRs.FirstOrDefault(Function(w) w.PVID = NewValue)

            If m Is Nothing Then
                m = PVCHR.CreatePVCHR(NewValue)
                m.DESC = DESC
            Else
                If Not m.DESC = DESC Then
                    m.DESC = DESC
                End If
            End If

            ' Only a newly created PVCHR is detached, so only that one is added to the context.
            If m.EntityState = EntityState.Detached Then DB1Context.AddToPVCHRs(m)
        End If

        Return m
    End Function

End Class
