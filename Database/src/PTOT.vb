' Maps one row of the PTOT table in the ZALVIRIOModel entity model onto an Entity Framework entity
' object that an object context can track, load and save. Rows are identified by a composite key
' of five columns: COLLECT_DATE, DID, PLU, TPID and NETID. Every scalar setter tells the base
' EntityObject about the change before and after storing the value, so the change tracker can
' record the edit for a later save. Navigation properties do not hold their own state; they read
' and write the relationship manager, which links each row to one PLU and to two NETWORK entities
' through separate associations.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="PTOT"), Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class PTOT
    Inherits EntityObject
#Region "Factory Method"

    '''<summary>
    ''' Create a new PTOT object.
    '''</summary>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    '''<param name="dID">Initial value of the DID property.</param>
    '''<param name="pLU">Initial value of the PLU property.</param>
    '''<param name="tPID">Initial value of the TPID property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreatePTOT(cOLLECT_DATE As Date, dID As Integer, pLU As Long, tPID As Integer, nETID As Integer) As PTOT
        ' Sets only the five key columns, so a caller gets a row whose identity is complete; PA,
        ' PI, PWG and FA keep their field initial value of 0 until assigned.
        Dim newPTOT As New PTOT()
        newPTOT.COLLECT_DATE = cOLLECT_DATE
        newPTOT.DID = dID
        newPTOT.PLU = pLU
        newPTOT.TPID = tPID
        newPTOT.NETID = nETID
        Return newPTOT
    End Function

#End Region
#Region "Primitive Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property COLLECT_DATE() As Date
        Get
            Return _COLLECT_DATE
        End Get
        Set(value As Date)
            ' Skipping equal values matters for key columns: assigning the same key again to a
            ' tracked entity never reaches ReportPropertyChanging, so it cannot trigger the
            ' framework's refusal to change an attached entity's key.
            If _COLLECT_DATE <> value Then
                ' Changing notice goes out before the field changes and the changed notice after
                ' it, so the tracker sees the old and new values in that order; on an entity
                ' already attached to a context, a real key change here raises an exception in the
                ' Entity Framework.
                ReportPropertyChanging("COLLECT_DATE")
                ' For a value type such as Date, SetValidValue hands the value back unchanged, so
                ' the field simply takes the new value.
                _COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    Private _COLLECT_DATE As Date

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property DID() As Integer
        Get
            Return _DID
        End Get
        Set(value As Integer)
            ' Same guard as the other key columns: setting DID to 7 when it already holds 7 raises
            ' no notifications at all.
            If _DID <> value Then
                ReportPropertyChanging("DID")
                _DID = StructuralObject.SetValidValue(value, "DID")
                ReportPropertyChanged("DID")
            End If
        End Set
    End Property
    Private _DID As Integer

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property PLU() As Long
        Get
            Return _PLU
        End Get
        Set(value As Long)
            ' PLU is a Long key column; the scalar keeps the name PLU, which is why the navigation
            ' to the related PLU entity below is named PLU1.
            If _PLU <> value Then
                ReportPropertyChanging("PLU")
                _PLU = StructuralObject.SetValidValue(value, "PLU")
                ReportPropertyChanged("PLU")
            End If
        End Set
    End Property
    Private _PLU As Long

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property TPID() As Integer
        Get
            Return _TPID
        End Get
        Set(value As Integer)
            ' Key column guard, matching the other four key setters.
            If _TPID <> value Then
                ReportPropertyChanging("TPID")
                _TPID = StructuralObject.SetValidValue(value, "TPID")
                ReportPropertyChanged("TPID")
            End If
        End Set
    End Property
    Private _TPID As Integer

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property PA() As Nullable(Of Decimal)
        Get
            Return _PA
        End Get
        Set(value As Nullable(Of Decimal))
            ' Unlike the key setters, the nullable value setters carry no equality check, so the
            ' tracker is notified on every assignment, including one that stores the value already
            ' held.
            ReportPropertyChanging("PA")
            _PA = StructuralObject.SetValidValue(value, "PA")
            ReportPropertyChanged("PA")
        End Set
    End Property
    ''' <summary>
    ''' Starts at 0 rather than Nothing, so a new instance reports 0 for PA until it is assigned or
    ''' loaded; the same holds for PI, PWG and FA.
    ''' </summary>
    Private _PA As Nullable(Of Decimal) = 0

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property PI() As Nullable(Of Integer)
        Get
            Return _PI
        End Get
        Set(value As Nullable(Of Integer))
            ReportPropertyChanging("PI")
            ' Nothing is an accepted value here because the column is declared nullable;
            ' SetValidValue passes a Nullable value through as given.
            _PI = StructuralObject.SetValidValue(value, "PI")
            ReportPropertyChanged("PI")
        End Set
    End Property
    Private _PI As Nullable(Of Integer) = 0

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property PWG() As Nullable(Of Decimal)
        Get
            Return _PWG
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("PWG")
            _PWG = StructuralObject.SetValidValue(value, "PWG")
            ReportPropertyChanged("PWG")
        End Set
    End Property
    Private _PWG As Nullable(Of Decimal) = 0

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property FA() As Nullable(Of Decimal)
        Get
            Return _FA
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("FA")
            _FA = StructuralObject.SetValidValue(value, "FA")
            ReportPropertyChanged("FA")
        End Set
    End Property
    Private _FA As Nullable(Of Decimal) = 0

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property NETID() As Integer
        Get
            Return _NETID
        End Get
        Set(value As Integer)
            ' NETID is both part of the key and, by its name, the column the network associations
            ' point at, so changing it on a tracked entity follows the same key rules as the other
            ' key columns.
            If _NETID <> value Then
                ReportPropertyChanging("NETID")
                _NETID = StructuralObject.SetValidValue(value, "NETID")
                ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Integer

#End Region
#Region "Navigation Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(), SoapIgnore()> _
    <DataMember(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PLU_PTOT", "PLU")> _
    Public Property PLU1() As PLU
        Get
            ' Reads the related PLU through the PLU_PTOT association, target role PLU; Value is
            ' Nothing when no related entity is attached or loaded.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLU)("ZALVIRIOModel.PLU_PTOT", "PLU").Value
        End Get
        Set(value As PLU)
            ' Assigning an entity, or Nothing, changes the relationship through the same reference
            ' object the getter reads, so the change goes through the relationship manager rather
            ' than a field of this class.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLU)("ZALVIRIOModel.PLU_PTOT", "PLU").Value = value
        End Set
    End Property

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(False), DataMemberAttribute()> _
    Public Property PLU1Reference() As EntityReference(Of PLU)
        Get
            ' Exposes the reference object itself so callers can load it or inspect it, not just
            ' read the related entity; Browsable(False) hides it from property grids.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLU)("ZALVIRIOModel.PLU_PTOT", "PLU")
        End Get
        Set(value As EntityReference(Of PLU))
            ' The reference is only initialized when a non-Nothing value arrives, which is the
            ' path a serializer takes when it restores a DataMember; a Nothing value leaves the
            ' existing reference untouched.
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of PLU)("ZALVIRIOModel.PLU_PTOT", "PLU", value)
            End If
        End Set
    End Property

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(), SoapIgnore()> _
    <DataMember(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PTOT__NETWORK", "NETWORK")> _
    Public Property NETWORK() As NETWORK
        Get
            ' Reads the NETWORK linked through the PTOT__NETWORK association; NETWORK_1 uses a
            ' separate association to the same entity type, so the two links are tracked
            ' independently.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PTOT__NETWORK", "NETWORK").Value
        End Get
        Set(value As NETWORK)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(False), DataMemberAttribute()> _
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PTOT__NETWORK", "NETWORK")
        End Get
        Set(value As EntityReference(Of NETWORK))
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.PTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(), SoapIgnore()> _
    <DataMember(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PTOT__NETWORK1", "NETWORK")> _
    Public Property NETWORK_1() As NETWORK
        Get
            ' Uses PTOT__NETWORK1, not PTOT__NETWORK; both have target role NETWORK, so only the
            ' association name tells the two links apart.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PTOT__NETWORK1", "NETWORK").Value
        End Get
        Set(value As NETWORK)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PTOT__NETWORK1", "NETWORK").Value = value
        End Set
    End Property

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(False), DataMemberAttribute()> _
    Public Property NETWORK_1Reference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PTOT__NETWORK1", "NETWORK")
        End Get
        Set(value As EntityReference(Of NETWORK))
            If (Not value Is Nothing) Then
                ' Same null guard as the other reference setters: only a non-Nothing reference
                ' gets installed.
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.PTOT__NETWORK1", "NETWORK", value)
            End If
        End Set
    End Property

#End Region

End Class
