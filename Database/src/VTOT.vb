' Entity Framework entity whose key combines COLLECT_DATE, PVID and NETID, with two count columns,
' VICNT and VRCNT, and links to one NETWORK and one PVCHR entity. Each scalar setter reports the
' change to the entity's change tracking before and after storing the value, and key setters do so
' only when the value differs. Navigation properties hold no fields of their own. They read and
' write through the relationship manager, using the FK_VTOT_NETWORK and FK_VTOT_PVCHR relationship
' names from the model.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.Data.EntityClient
Imports System.Data.Objects.DataClasses

'''<summary>
''' There are no comments for VTOT in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="VTOT")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class VTOT
    Inherits EntityObject
    
    ''' <summary>
    ''' Backing fields; in the shown code only the property setters write them, so every change
    ''' passes through the tracking calls.
    ''' </summary>
    Private _COLLECT_DATE As Date
    Private _PVID As Integer
    Private _VICNT As Integer
    Private _VRCNT As Integer
    Private _NETID As Integer

    '''<summary>
    '''Create a new VTOT object.
    '''</summary>
    Public Shared Function CreateVTOT(cOLLECT_DATE As Date, pVID As Integer, vICNT As Integer, vRCNT As Integer, nETID As Integer) As VTOT
        ' Builds a detached entity with all five non-nullable scalars set through their
        ' properties; NETWORK and PVCHR are left unrelated.
        Dim vTOT As New VTOT()
        vTOT.COLLECT_DATE = cOLLECT_DATE
        vTOT.PVID = pVID
        vTOT.VICNT = vICNT
        vTOT.VRCNT = vRCNT
        vTOT.NETID = nETID
        Return vTOT
    End Function

    ''' <summary>
    ''' There are no comments for Property COLLECT_DATE in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()> _
    Public Property COLLECT_DATE() As Date
        Get
            Return Me._COLLECT_DATE
        End Get
        Set(ByVal value As Date)
            ' Reassigning the same date sends no change notification; a different value is
            ' reported around the store.
            If Me._COLLECT_DATE <> value Then
                Me.ReportPropertyChanging("COLLECT_DATE")
                ' The value passes through StructuralObject.SetValidValue, the framework's check
                ' before a scalar is stored.
                Me._COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                Me.ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for Property PVID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()> _
    Public Property PVID() As Integer
        Get
            Return Me._PVID
        End Get
        Set(ByVal value As Integer)
            If Me._PVID <> value Then
                Me.ReportPropertyChanging("PVID")
                Me._PVID = StructuralObject.SetValidValue(value, "PVID")
                Me.ReportPropertyChanged("PVID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for Property VICNT in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMemberAttribute()> _
    Public Property VICNT() As Integer
        Get
            Return Me._VICNT
        End Get
        Set(ByVal value As Integer)
            ' Unlike the key properties there is no equality check, so even an unchanged count is
            ' reported as a change.
            Me.ReportPropertyChanging("VICNT")
            Me._VICNT = StructuralObject.SetValidValue(value, "VICNT")
            Me.ReportPropertyChanged("VICNT")
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for Property VRCNT in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMemberAttribute()> _
    Public Property VRCNT() As Integer
        Get
            Return Me._VRCNT
        End Get
        Set(ByVal value As Integer)
            Me.ReportPropertyChanging("VRCNT")
            Me._VRCNT = StructuralObject.SetValidValue(value, "VRCNT")
            Me.ReportPropertyChanged("VRCNT")
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for Property NETID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()> _
    Public Property NETID() As Integer
        Get
            Return Me._NETID
        End Get
        Set(ByVal value As Integer)
            If Me._NETID <> value Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property

#Region "Navigation Properties"

    ''' <summary>
    ''' XmlIgnore and SoapIgnore keep the related NETWORK out of XML and SOAP serialization, while
    ''' DataMember keeps it in data contract serialization.
    ''' </summary>
    <XmlIgnoreAttribute(), SoapIgnore(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_VTOT_NETWORK", "NETWORK"), DataMemberAttribute()> _
    Public Property NETWORK() As NETWORK
        Get
            ' Reads the Value of the reference for this relationship; it is Nothing when no
            ' NETWORK is related or loaded.
            Return CType(CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_VTOT_NETWORK", "NETWORK").Value, NETWORK)
        End Get
        Set(ByVal value As NETWORK)
            ' Setting Value relates this entity to the given NETWORK; assigning Nothing clears the
            ' link.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_VTOT_NETWORK", "NETWORK").Value = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the reference object itself, hidden from designers by Browsable(False), for loading
    ''' or inspecting the relationship.
    ''' </summary>
    <BrowsableAttribute(False), DataMemberAttribute()> _
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_VTOT_NETWORK", "NETWORK")
        End Get
        Set(ByVal value As EntityReference(Of NETWORK))
            ' A Nothing reference is ignored and the current one stays; otherwise the given
            ' reference is attached to this entity through InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_VTOT_NETWORK", "NETWORK", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), SoapIgnore(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_VTOT_PVCHR", "PVCHR"), DataMemberAttribute()> _
    Public Property PVCHR() As PVCHR
        Get
            ' Same pattern as NETWORK, through the FK_VTOT_PVCHR relationship; Nothing is returned
            ' when no PVCHR is related or loaded.
            Return CType(CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PVCHR)("ZALVIRIOModel.FK_VTOT_PVCHR", "PVCHR").Value, PVCHR)
        End Get
        Set(ByVal value As PVCHR)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PVCHR)("ZALVIRIOModel.FK_VTOT_PVCHR", "PVCHR").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), DataMemberAttribute()> _
    Public Property PVCHRReference() As EntityReference(Of PVCHR)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PVCHR)("ZALVIRIOModel.FK_VTOT_PVCHR", "PVCHR")
        End Get
        Set(ByVal value As EntityReference(Of PVCHR))
            ' Same rule as NETWORKReference: Nothing leaves the current reference in place.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of PVCHR)("ZALVIRIOModel.FK_VTOT_PVCHR", "PVCHR", value)
            End If
        End Set
    End Property

#End Region

End Class
