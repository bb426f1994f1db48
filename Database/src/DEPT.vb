' Maps the DEPT entity of ZALVIRIOModel onto an Entity Framework EntityObject, keyed by the Int32
' DID and carrying a required DESC. Besides its two scalars, it exposes two collection navigation
' properties, DTOTs and PLUs. Both are served by the relationship manager under the DEPT_DTOT and
' DEPT_PLU associations rather than stored in fields.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="DEPT")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class DEPT
    Inherits EntityObject
#Region "Factory Method"

    ''' <summary>
    ''' Create a new DEPT object.
    ''' </summary>
    ''' <param name="dID">Initial value of the DID property.</param>
    ''' <param name="dESC">Initial value of the DESC property.</param>
    Public Overloads Shared Function CreateDEPT(dID As Int32, dESC As String) As DEPT
        ' Both values pass through their setters, so a Nothing dESC is rejected at creation.
        Dim _DEPT As New DEPT()
        _DEPT.DID = dID
        _DEPT.DESC = dESC
        Return _DEPT
    End Function

#End Region
#Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property DID() As Int32
        Get
            Return _DID
        End Get
        Set(ByVal value As Int32)
            ' An unchanged DID is skipped, whereas DESC below notifies on every assignment.
            If _DID <> value Then
                ReportPropertyChanging("DID")
                _DID = StructuralObject.SetValidValue(value, "DID")
                ReportPropertyChanged("DID")
            End If
        End Set
    End Property
    Private _DID As Int32

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=False)>
    <DataMember()>
    Public Property DESC() As String
        Get
            Return _DESC
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("DESC")
            _DESC = StructuralObject.SetValidValue(value, False, "DESC")
            ReportPropertyChanged("DESC")
        End Set
        End Property
    Private _DESC As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <DataMember()>
    <EdmRelationshipNavigationProperty("ZALVIRIOModel", "DEPT_DTOT", "DTOT")>
    <XmlIgnore()>
    <SoapIgnore()>
    Public Property DTOTs() As EntityCollection(Of DTOT)
        Get
            ' The relationship manager returns the collection it holds for DEPT_DTOT, so Add and
            ' Remove on the result change which DTOT rows are related to this DEPT.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.
                GetRelatedCollection(Of DTOT)("ZALVIRIOModel.DEPT_DTOT", "DTOT")
        End Get
        Set(ByVal value As EntityCollection(Of DTOT))
            ' Nothing is ignored; only a real collection is passed to InitializeRelatedCollection.
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.
                    InitializeRelatedCollection(Of DTOT)("ZALVIRIOModel.DEPT_DTOT", "DTOT", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <DataMember()>
    <EdmRelationshipNavigationProperty("ZALVIRIOModel", "DEPT_PLU", "PLU")>
    <XmlIgnore()>
    <SoapIgnore()>
    Public Property PLUs() As EntityCollection(Of PLU)
        Get
            ' Same pattern as DTOTs, over the DEPT_PLU association.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.
                GetRelatedCollection(Of PLU)("ZALVIRIOModel.DEPT_PLU", "PLU")
        End Get
        Set(ByVal value As EntityCollection(Of PLU))
            ' As with DTOTs, a Nothing assignment leaves the existing PLU collection in place.
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.
                    InitializeRelatedCollection(Of PLU)("ZALVIRIOModel.DEPT_PLU", "PLU", value)
            End If
        End Set
    End Property

#End Region
End Class
