' Import and merge processing for DTOT records, where each record is also linked to a DEPT parent.
' Both createParent overloads get or create that parent through CheckAndAddParentRecord. The key
' is the department id, taken from the import row or from the existing record's DID.
' AddOrUpdateParent delegates to AddOrUpdateDepartment.
Imports System.Data.Objects.DataClasses
Public Class DTOTProcessor
    Inherits DefaultDataProcessor(Of DTOT)


    Protected Overrides Function createParent(ByVal importRow As DataRow) As EntityObject
        'Get or create department parent record
        Dim deptID As Integer = CInt(importRow.Item(ParentTable.IndexShortNames(0)))
        Return CType(CheckAndAddParentRecord(New List(Of String)({CStr(deptID)}), Nothing), DEPT)
    End Function

    Protected Overrides Function createParent(ByVal SourceRow As DTOT) As List(Of EntityObject)
        'Get or create department parent record
        Dim parents As New List(Of EntityObject)
        parents.Add(CType(CheckAndAddParentRecord(New List(Of String)({SourceRow.DID.ToString}), Nothing), DEPT))
        Return parents
    End Function

    Protected Overrides Function isCopiedColumn(name As String) As Boolean
        ' HDID is overwritten by addRow instead of being added to the running total.
        Return name = "HDID"
    End Function

    Public Overrides Function AddOrUpdateParent(ByVal ID As List(Of String), ByVal DESC As String) As Object
        Return AddOrUpdateDepartment(ID, DESC)
    End Function

    Friend Overrides ReadOnly Property BaseRecordCaption As String
        Get
            Return "Department"
        End Get
    End Property

    Public Overrides ReadOnly Property TableName As String
        Get
            Return "DTOT"
        End Get
    End Property

    Public Overrides ReadOnly Property ParentTableName As String
        Get
            Return "DEPT"
        End Get
    End Property

End Class
