' Maps the ZALVIRIOModel entity PRTOT onto an Entity Framework EntityObject, with a five-member
' key of COLLECT_DATE, PKID, ACIDC, PRON and NETID that CreatePRTOT sets together. Key setters
' store only when the value differs, and the two string keys compare with String.Equals. Every
' scalar setter stores between ReportPropertyChanging and ReportPropertyChanged for the change
' tracker, and the nullable integer and decimal columns start at zero. Two separate relationships,
' PRTOT__NETWORK and PRTOT__NETWORK1, each lead to a NETWORK entity through the
' RelationshipManager, so one PRTOT can hold two different NETWORK references.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="PRTOT")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class PRTOT
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new PRTOT object.
    '''</summary>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    '''<param name="pKID">Initial value of the PKID property.</param>
    '''<param name="aCIDC">Initial value of the ACIDC property.</param>
    '''<param name="pRON">Initial value of the PRON property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreatePRTOT(cOLLECT_DATE As Global.System.DateTime, pKID As Global.System.Int32, aCIDC As Global.System.String, pRON As Global.System.String, nETID As Global.System.Int32) As PRTOT
        ' Only the five key members are set here. The nullable columns keep their zero
        ' initializers, while the string keys start as Nothing, so CreatePRTOT fails at once when
        ' aCIDC or pRON is Nothing.
        Dim entity As New PRTOT()
        ' The entity is not yet tracked and no setter depends on another, so the order of these
        ' assignments does not matter.
        entity.COLLECT_DATE = cOLLECT_DATE
        entity.PKID = pKID
        entity.ACIDC = aCIDC
        entity.PRON = pRON
        entity.NETID = nETID
        Return entity
    End Function

    #End Region

    #Region "Primitive Properties"
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property COLLECT_DATE() As Global.System.DateTime
        Get
            Return _COLLECT_DATE
        End Get
        Set
            ' As in PLUTOT.COLLECT_DATE, the inequality compares ticks and ignores Kind, so only a
            ' different tick count is reported.
            If (_COLLECT_DATE <> Value)
                ReportPropertyChanging("COLLECT_DATE")
                _COLLECT_DATE = StructuralObject.SetValidValue(Value, "COLLECT_DATE")
                ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    Private _COLLECT_DATE As Global.System.DateTime
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property PKID() As Global.System.Int32
        Get
            Return _PKID
        End Get
        Set
            ' Reassigning PKID its current value, say 12 over 12, raises nothing. Any other value
            ' goes through the tracker, which treats PKID as part of the entity key.
            If (_PKID <> Value)
                ReportPropertyChanging("PKID")
                _PKID = StructuralObject.SetValidValue(Value, "PKID")
                ReportPropertyChanged("PKID")
            End If
        End Set
    End Property
    Private _PKID As Global.System.Int32
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property ACIDC() As Global.System.String
        Get
            Return _ACIDC
        End Get
        Set
            ' VB string comparison treats Nothing and "" as equal, so String.Equals is used. While
            ' the field is still Nothing, the block always runs: SetValidValue with isNullable
            ' false rejects Nothing with an exception and stores "".
            If (_ACIDC Is Nothing OrElse Not String.Equals(_ACIDC, Value))
                ' For "AB" over "AB" the guard is false and nothing is reported. "ab" over "AB"
                ' counts as different, because String.Equals compares ordinally and is
                ' case-sensitive.
                ReportPropertyChanging("ACIDC")
                _ACIDC = StructuralObject.SetValidValue(Value, false, "ACIDC")
                ReportPropertyChanged("ACIDC")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No initializer, so _ACIDC starts as Nothing, unlike DESC in PLUTOT, which starts as "".
    ''' </summary>
    Private _ACIDC As Global.System.String
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property PKCL1() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _PKCL1
        End Get
        Set
            ' PKCL1, PKCL2 and PKCL3 are independent nullable Int32 columns. Each setter reports
            ' even when the value is unchanged.
            ReportPropertyChanging("PKCL1")
            _PKCL1 = StructuralObject.SetValidValue(Value, "PKCL1")
            ReportPropertyChanged("PKCL1")
        End Set
    End Property
    ''' <summary>
    ''' With the zero initializer, a new entity reads 0 here rather than Nothing.
    ''' </summary>
    Private _PKCL1 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property PKCL2() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _PKCL2
        End Get
        Set
            ' PKCL2 follows the same pattern as PKCL1.
            ReportPropertyChanging("PKCL2")
            _PKCL2 = StructuralObject.SetValidValue(Value, "PKCL2")
            ReportPropertyChanged("PKCL2")
        End Set
    End Property
    Private _PKCL2 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property PKCL3() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _PKCL3
        End Get
        Set
            ' PKCL3 follows the same pattern as PKCL1.
            ReportPropertyChanging("PKCL3")
            _PKCL3 = StructuralObject.SetValidValue(Value, "PKCL3")
            ReportPropertyChanged("PKCL3")
        End Set
    End Property
    Private _PKCL3 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property PRON() As Global.System.String
        Get
            Return _PRON
        End Get
        Set
            ' PRON uses the same comparison as ACIDC, so the block always runs while the field
            ' is still Nothing.
            If (_PRON Is Nothing OrElse Not String.Equals(_PRON, Value))
                ' ACIDC and PRON are both key members, so the tracker treats a change to either as
                ' a change to the entity key.
                ReportPropertyChanging("PRON")
                _PRON = StructuralObject.SetValidValue(Value, false, "PRON")
                ReportPropertyChanged("PRON")
            End If
        End Set
    End Property
    ''' <summary>
    ''' _PRON starts as Nothing, like _ACIDC.
    ''' </summary>
    Private _PRON As Global.System.String
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property SA() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _SA
        End Get
        Set
            ' SA, TNW, TTWI and TTT are nullable Decimal columns with unconditional setters, so
            ' each assignment marks the column changed, even for an equal value.
            ReportPropertyChanging("SA")
            _SA = StructuralObject.SetValidValue(Value, "SA")
            ReportPropertyChanged("SA")
        End Set
    End Property
    ''' <summary>
    ''' A new entity reads 0 here until SA is assigned, Nothing included.
    ''' </summary>
    Private _SA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property TNW() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _TNW
        End Get
        Set
            ReportPropertyChanging("TNW")
            ' The name string must match the property name for the tracker to find the member.
            _TNW = StructuralObject.SetValidValue(Value, "TNW")
            ReportPropertyChanged("TNW")
        End Set
    End Property
    Private _TNW As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property TTWI() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _TTWI
        End Get
        Set
            ReportPropertyChanging("TTWI")
            _TTWI = StructuralObject.SetValidValue(Value, "TTWI")
            ReportPropertyChanged("TTWI")
        End Set
    End Property
    Private _TTWI As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property TTT() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _TTT
        End Get
        Set
            ' TTT reports under its own name and does not affect TTWI or TNW.
            ReportPropertyChanging("TTT")
            _TTT = StructuralObject.SetValidValue(Value, "TTT")
            ReportPropertyChanged("TTT")
        End Set
    End Property
    Private _TTT As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property NETID() As Global.System.Int32
        Get
            Return _NETID
        End Get
        Set
            ' NETID completes the five-member key. Two PRTOT objects whose five key values all
            ' match cannot be tracked by one context at the same time.
            If (_NETID <> Value)
                ReportPropertyChanging("NETID")
                _NETID = StructuralObject.SetValidValue(Value, "NETID")
                ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Global.System.Int32
    
    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PRTOT__NETWORK", "NETWORK")> _
    Public Property NETWORK() As NETWORK
        Get
            ' NETWORK reads through relationship PRTOT__NETWORK, while NETWORK_1 below uses
            ' PRTOT__NETWORK1. The two can point at different NETWORK entities, and changing one
            ' leaves the other alone.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PRTOT__NETWORK", "NETWORK").Value
        End Get
        Set
            ' Assigning Nothing removes only the PRTOT__NETWORK relation.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PRTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            ' Returns the reference for PRTOT__NETWORK, not for PRTOT__NETWORK1.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PRTOT__NETWORK", "NETWORK")
        End Get
        Set
            ' A Nothing assignment is ignored; other values go to InitializeRelatedReference.
            If (Not (value) Is Nothing)
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.PRTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PRTOT__NETWORK1", "NETWORK")> _
    Public Property NETWORK_1() As NETWORK
        Get
            ' The relationship string PRTOT__NETWORK1 ends in "NETWORK1", while the property is
            ' NETWORK_1. The string must match the attribute, not the property name.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PRTOT__NETWORK1", "NETWORK").Value
        End Get
        Set
            ' Changes only the PRTOT__NETWORK1 relation.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PRTOT__NETWORK1", "NETWORK").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property NETWORK_1Reference() As EntityReference(Of NETWORK)
        Get
            ' Exposes the PRTOT__NETWORK1 reference for Load or EntityKey access.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PRTOT__NETWORK1", "NETWORK")
        End Get
        Set
            ' Same Nothing guard as NETWORKReference, applied to the second relationship.
            If (Not (value) Is Nothing)
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.PRTOT__NETWORK1", "NETWORK", value)
            End If
        End Set
    End Property

    #End Region

End Class
