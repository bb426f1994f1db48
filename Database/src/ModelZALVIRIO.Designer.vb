Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.ComponentModel

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<Serializable(), _
 EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="OFTOT"), _
 DataContract(IsReference:=true)> _
Public Class OFTOT
    Inherits EntityObject
    '''<summary>
    '''Create a new OFTOT object.
    '''</summary>
    '''<param name="oFID">Initial value of OFID.</param>
    '''<param name="cOLLECT_DATE">Initial value of COLLECT_DATE.</param>
    '''<param name="nETID">Initial value of NETID.</param>
	Overloads Shared Function CreateOFTOT(ByVal oFID As Long, ByVal cOLLECT_DATE As Date, ByVal nETID As Integer) As OFTOT
		Dim oOFTOT As New OFTOT
		oOFTOT.OFID = oFID
		oOFTOT.COLLECT_DATE = cOLLECT_DATE
		oOFTOT.NETID = nETID
		Return oOFTOT
	End Function
	Private _OFID As Long
	Private _COST As Nullable(Of Decimal) = 0D
	Private _CNT As Nullable(Of Integer) = 0
	Private _VAL As Nullable(Of Decimal) = 0D
	Private _COLLECT_DATE As Date
	Private _NETID As Integer
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property OFID() As Long
        Get
            Return _OFID
        End Get
        Set(ByVal value As Long)
            If _OFID <> value Then
                ReportPropertyChanging("OFID")
                _OFID = StructuralObject.SetValidValue(value, "OFID")
                ReportPropertyChanged("OFID")
            End If
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property COST() As Nullable(Of Decimal)
        Get
            Return _COST
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ReportPropertyChanging("COST")
            _COST = StructuralObject.SetValidValue(value, "COST")
            ReportPropertyChanged("COST")
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property CNT() As Nullable(Of Integer)
        Get
            Return _CNT
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ReportPropertyChanging("CNT")
            _CNT = StructuralObject.SetValidValue(value, "CNT")
            ReportPropertyChanged("CNT")
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property VAL() As Nullable(Of Decimal)
        Get
            Return _VAL
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ReportPropertyChanging("VAL")
            _VAL = StructuralObject.SetValidValue(value, "VAL")
            ReportPropertyChanged("VAL")
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property COLLECT_DATE() As Date
        Get
            Return _COLLECT_DATE
        End Get
        Set(ByVal value As Date)
            If _COLLECT_DATE <> value Then
                ReportPropertyChanging("COLLECT_DATE")
                _COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property NETID() As Integer
        Get
            Return _NETID
        End Get
        Set(ByVal value As Integer)
            If _NETID <> value Then
                ReportPropertyChanging("NETID")
                _NETID = StructuralObject.SetValidValue(value, "NETID")
                ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(), _
     SoapIgnore(), _
     DataMember(), _
     EdmRelationshipNavigationProperty("ZALVIRIOModel", "FK_OFTOT_MM", "MM")> _
    Public Property MM() As MM
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of MM)("ZALVIRIOModel.FK_OFTOT_MM", "MM").Value
        End Get
        Set(ByVal value As MM)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of MM)("ZALVIRIOModel.FK_OFTOT_MM", "MM").Value = value
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false), _
     DataMemberAttribute()> _
    Public Property MMReference() As EntityReference(Of MM)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of MM)("ZALVIRIOModel.FK_OFTOT_MM", "MM")
        End Get
        Set(ByVal value As EntityReference(Of MM))
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of MM)("ZALVIRIOModel.FK_OFTOT_MM", "MM", value)
            End If
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(), _
     SoapIgnore(), _
     DataMember(), _
     EdmRelationshipNavigationProperty("ZALVIRIOModel", "FK_OFTOT_NETWORK", "NETWORK")> _
    Public Property NETWORK() As NETWORK
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_OFTOT_NETWORK", "NETWORK").Value
        End Get
        Set(ByVal value As NETWORK)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_OFTOT_NETWORK", "NETWORK").Value = value
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false), _
     DataMemberAttribute()> _
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_OFTOT_NETWORK", "NETWORK")
        End Get
        Set(ByVal value As EntityReference(Of NETWORK))
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_OFTOT_NETWORK", "NETWORK", value)
            End If
        End Set
    End Property
End Class
'''<summary>
'''No Metadata Documentation available.
'''</summary>
<Serializable(), _
 EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="OPR"), _
 DataContract(IsReference:=true)> _
Public Class OPR
    Inherits EntityObject
    '''<summary>
    '''Create a new OPR object.
    '''</summary>
    '''<param name="oPID">Initial value of OPID.</param>
	Overloads Shared Function CreateOPR(ByVal oPID As Integer) As OPR
		Dim oOPR As New OPR
		oOPR.OPID = oPID
		Return oOPR
    End Function
    Private _OPID As Integer
    Private _ONM As String
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property OPID() As Integer
        Get
            Return _OPID
        End Get
        Set(ByVal value As Integer)
            If _OPID <> value Then
                ReportPropertyChanging("OPID")
                _OPID = StructuralObject.SetValidValue(value, "OPID")
                ReportPropertyChanged("OPID")
            End If
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property ONM() As String
        Get
            Return _ONM
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("ONM")
            _ONM = StructuralObject.SetValidValue(value, true, "ONM")
            ReportPropertyChanged("ONM")
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(), _
     SoapIgnore(), _
     DataMember(), _
     EdmRelationshipNavigationProperty("ZALVIRIOModel", "OPR_OTOT", "OTOT")> _
    Public Property OTOTs() As EntityCollection(Of OTOT)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OTOT)("ZALVIRIOModel.OPR_OTOT", "OTOT")
        End Get
        Set(ByVal value As EntityCollection(Of OTOT))
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OTOT)("ZALVIRIOModel.OPR_OTOT", "OTOT", value)
            End If
        End Set
    End Property
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(), _
     SoapIgnore(), _
     DataMember(), _
     EdmRelationshipNavigationProperty("ZALVIRIOModel", "OPR_OTOTSALES", "OTOTSALE")> _
    Public Property OTOTSALES() As EntityCollection(Of OTOTSALE)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OTOTSALE)("ZALVIRIOModel.OPR_OTOTSALES", "OTOTSALE")
        End Get
        Set(ByVal value As EntityCollection(Of OTOTSALE))
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OTOTSALE)("ZALVIRIOModel.OPR_OTOTSALES", "OTOTSALE", value)
            End If
        End Set
    End Property
End Class
