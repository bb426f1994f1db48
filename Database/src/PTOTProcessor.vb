' Imports PTOT totals whose parent is a PLU, reusing PLUProcessorBase's cached PLU lookup and
' creation.
Imports log4net
Imports System.Data.Objects.DataClasses

Public Class PTOTProcessor
    Inherits PLUProcessorBase(Of PTOT)

    ''' <summary>
    ''' Reads fixed DID and PLU column names rather than the parent table's index short names;
    ''' CInt/CLng normalise the values before they become the key.
    ''' </summary>
    Protected Overrides Function createParent(importRow As DataRow) As EntityObject
        Dim matchDid = CInt(importRow("DID"))
        Dim matchplu = CLng(importRow("PLU"))

        Return CType(CheckAndAddParentRecord(New List(Of String)({matchDid.ToString, matchplu.ToString}), Nothing), PLU)
    End Function


    ''' <summary>
    ''' Goes through the shared AddOrUpdatePLU, so caching and skeleton department creation work as
    ''' for PLUTOT imports.
    ''' </summary>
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
            Return "PTOT"
        End Get
    End Property
End Class
