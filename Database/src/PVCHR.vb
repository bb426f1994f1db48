' Maps one row of the PVCHR table in the ZALVIRIOModel entity model onto an Entity Framework
' entity keyed by the single integer column PVID. It has one nullable text column, DESC, and a
' collection of related VTOT entities that the relationship manager reads through the
' FK_VTOT_PVCHR association.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<Serializable()>
<DataContractAttribute(IsReference:=True)> _
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="PVCHR")>
Public Class PVCHR
    Inherits EntityObject
#Region "Factory Method"

    ''' <summary>
    ''' Create a new PVCHR object.
    ''' </summary>
    ''' <param name="pVID">Initial value of the PVID property.</param>
    Public Shared Function CreatePVCHR(ByVal pVID As Integer) As PVCHR
        ' Only the key is required; DESC starts as Nothing, which the nullable column allows.
        Dim newPVCHR As New PVCHR()
        newPVCHR.PVID = pVID
        Return newPVCHR
    End Function

#End Region
#Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMember()>
    Public Property PVID As Integer
        Get
            Return _PVID
        End Get
        Set(ByVal value As Integer)
            ' The equality check keeps a repeated assignment of the same key from sending change
            ' notices, which on a tracked entity would otherwise reach the framework's key-change
            ' check.
            If _PVID <> value Then
                ReportPropertyChanging("PVID")
                _PVID = StructuralObject.SetValidValue(value, "PVID")
                ReportPropertyChanged("PVID")
            End If
        End Set
    End Property
    Private _PVID As Integer

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()>
    Public Property DESC As String
        Get
            Return _DESC
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("DESC")
            ' The True argument marks the string as nullable, so Nothing is stored rather than
            ' rejected.
            _DESC = StructuralObject.SetValidValue(value, True, "DESC")
            ReportPropertyChanged("DESC")
        End Set
    End Property
    Private _DESC As String

#End Region
#Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnore(), SoapIgnore()> _
    <DataMember(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_VTOT_PVCHR", "VTOT")>
    Public Property VTOTs As EntityCollection(Of VTOT)
        Get
            ' Returns the live EntityCollection held by the relationship manager; adding or
            ' removing VTOT items there changes the relationship itself.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of VTOT)("ZALVIRIOModel.FK_VTOT_PVCHR", "VTOT")
        End Get
        Set(ByVal value As EntityCollection(Of VTOT))
            ' A Nothing value is ignored, so the collection stays as it was; a non-Nothing value
            ' is installed as the related collection, as happens when a serializer restores the
            ' DataMember.
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of VTOT)("ZALVIRIOModel.FK_VTOT_PVCHR", "VTOT", value)
            End If
        End Set
    End Property

#End Region
End Class
