' Maps one row of the ZALVIRIOModel entity PLUTOT onto an Entity Framework EntityObject, so an
' ObjectContext can track, query and save it and the DataContract serializer can carry it. Six key
' properties identify the row, and CreatePLUTOT sets them in one call. Every other scalar is
' nullable and starts at zero, or at an empty string for DESC. Each scalar setter stores its value
' between ReportPropertyChanging and ReportPropertyChanged so the change tracker sees both the old
' and the new value, and key setters skip both calls when the value is unchanged. Two navigation
' properties reach the related PLU and NETWORK entities through the RelationshipManager, by
' relationship and role name.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="PLUTOT")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class PLUTOT
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new PLUTOT object.
    '''</summary>
    '''<param name="dID">Initial value of the DID property.</param>
    '''<param name="pLU">Initial value of the PLU property.</param>
    '''<param name="qU">Initial value of the QU property.</param>
    '''<param name="uOM">Initial value of the UOM property.</param>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreatePLUTOT(dID As Global.System.Int32, pLU As Global.System.Int64, qU As Global.System.Int32, uOM As Global.System.Int32, cOLLECT_DATE As Global.System.DateTime, nETID As Global.System.Int32) As PLUTOT
        ' Sets exactly the six members whose EdmScalarPropertyAttribute has EntityKeyProperty
        ' true. The nullable scalars keep their field initializers, so a new entity reads 0 in
        ' each numeric column and "" in DESC until they are assigned. The new object belongs to no
        ' context here, so these setters run without any change tracker behind them.
        Dim entity As New PLUTOT()
        ' Passing 0 for DID leaves the field at its default of 0, and the equality guard in the
        ' setter skips both report calls; the stored value is the same either way.
        entity.DID = dID
        entity.PLU = pLU
        entity.QU = qU
        entity.UOM = uOM
        ' _COLLECT_DATE starts at DateTime.MinValue, so any other date passes the setter's guard
        ' and is stored.
        entity.COLLECT_DATE = cOLLECT_DATE
        entity.NETID = nETID
        Return entity
    End Function

    #End Region

    #Region "Primitive Properties"
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property DID() As Global.System.Int32
        Get
            Return _DID
        End Get
        Set
            ' Key setters compare before reporting. Assigning DID 7 when it already holds 7 raises
            ' no change events, so reassigning a key its current value never reaches the change
            ' tracker, which rejects edits to key members of entities it tracks.
            If (_DID <> Value)
                ' ReportPropertyChanging must come before the store and ReportPropertyChanged
                ' after it, with the same member name both times. The tracker captures the
                ' original value on the first call and pairs it with the second, and a missing or
                ' reordered call makes it throw.
                ReportPropertyChanging("DID")
                ' For an Int32 there is no null to reject, so SetValidValue hands back Value and
                ' the stored value equals what was assigned.
                _DID = StructuralObject.SetValidValue(Value, "DID")
                ReportPropertyChanged("DID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No initializer, so _DID is 0 until the factory or a caller sets it.
    ''' </summary>
    Private _DID As Global.System.Int32
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property PLU() As Global.System.Int64
        Get
            Return _PLU
        End Get
        Set
            ' Same guard as DID, but on Int64. PLU is the only key stored as Int64, so an Int32
            ' argument is widened, never truncated.
            If (_PLU <> Value)
                ReportPropertyChanging("PLU")
                _PLU = StructuralObject.SetValidValue(Value, "PLU")
                ReportPropertyChanged("PLU")
            End If
        End Set
    End Property
    Private _PLU As Global.System.Int64
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property CAGX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _CAGX
        End Get
        Set
            ' Non-key setters report without comparing. Assigning the value already held, such as
            ' 0 to a fresh entity's CAGX, still goes through both report calls, so the tracker can
            ' record the column as modified.
            ReportPropertyChanging("CAGX")
            ' The Nullable(Of Decimal) overload of SetValidValue lets Nothing through, which
            ' matches IsNullable true on the attribute, and returns the value to store.
            _CAGX = StructuralObject.SetValidValue(Value, "CAGX")
            ReportPropertyChanged("CAGX")
        End Set
    End Property
    ''' <summary>
    ''' The initializer writes the field directly, so no change events fire for it, and a new
    ''' instance reads 0 rather than Nothing. Leaving the column null needs an explicit Nothing
    ''' assignment. Every nullable numeric field in this class has the same zero initializer.
    ''' </summary>
    Private _CAGX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property CWIGX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _CWIGX
        End Get
        Set
            ' The name string passed to both report calls and to SetValidValue must equal the
            ' property name, because the tracker looks the member up in the model by that name.
            ReportPropertyChanging("CWIGX")
            _CWIGX = StructuralObject.SetValidValue(Value, "CWIGX")
            ReportPropertyChanged("CWIGX")
        End Set
    End Property
    Private _CWIGX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property DESC() As Global.System.String
        Get
            Return _DESC
        End Get
        Set
            ReportPropertyChanging("DESC")
            ' The true argument selects the string overload that accepts Nothing, matching
            ' IsNullable true, so DESC can be cleared. The key strings in PRTOT pass false here
            ' instead.
            _DESC = StructuralObject.SetValidValue(Value, true, "DESC")
            ReportPropertyChanged("DESC")
        End Set
    End Property
    ''' <summary>
    ''' DESC starts as an empty string, so reading it before any assignment returns "" rather than
    ''' Nothing.
    ''' </summary>
    Private _DESC As Global.System.String = ""
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property OAX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _OAX
        End Get
        Set
            ' OAX and the Decimal setters after it keep the same order: changing, store, changed.
            ' Storing before ReportPropertyChanging would let the tracker capture the new value as
            ' the original.
            ReportPropertyChanging("OAX")
            _OAX = StructuralObject.SetValidValue(Value, "OAX")
            ReportPropertyChanged("OAX")
        End Set
    End Property
    Private _OAX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property OCX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _OCX
        End Get
        Set
            ' Reading OCX never touches the tracker; only the setter reports.
            ReportPropertyChanging("OCX")
            _OCX = StructuralObject.SetValidValue(Value, "OCX")
            ReportPropertyChanged("OCX")
        End Set
    End Property
    Private _OCX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property OWIX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _OWIX
        End Get
        Set
            ' OWIX behaves like CAGX: even an equal value is reported as a change.
            ReportPropertyChanging("OWIX")
            _OWIX = StructuralObject.SetValidValue(Value, "OWIX")
            ReportPropertyChanged("OWIX")
        End Set
    End Property
    Private _OWIX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property PPAGX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _PPAGX
        End Get
        Set
            ' PPAGX and PPWIGX each report under their own name, so one can be modified while the
            ' other stays unchanged.
            ReportPropertyChanging("PPAGX")
            _PPAGX = StructuralObject.SetValidValue(Value, "PPAGX")
            ReportPropertyChanged("PPAGX")
        End Set
    End Property
    Private _PPAGX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property PPWIGX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _PPWIGX
        End Get
        Set
            ReportPropertyChanging("PPWIGX")
            _PPWIGX = StructuralObject.SetValidValue(Value, "PPWIGX")
            ReportPropertyChanged("PPWIGX")
        End Set
    End Property
    Private _PPWIGX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property PAX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _PAX
        End Get
        Set
            ' PAX accepts Nothing through SetValidValue and reports unconditionally, like the
            ' other nullable Decimal members.
            ReportPropertyChanging("PAX")
            _PAX = StructuralObject.SetValidValue(Value, "PAX")
            ReportPropertyChanged("PAX")
        End Set
    End Property
    Private _PAX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property PWIGX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _PWIGX
        End Get
        Set
            ReportPropertyChanging("PWIGX")
            _PWIGX = StructuralObject.SetValidValue(Value, "PWIGX")
            ReportPropertyChanged("PWIGX")
        End Set
    End Property
    Private _PWIGX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property PTC() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _PTC
        End Get
        Set
            ' PTC is a nullable Int32 rather than a Decimal. The nullable integer overload of
            ' SetValidValue likewise accepts Nothing.
            ReportPropertyChanging("PTC")
            _PTC = StructuralObject.SetValidValue(Value, "PTC")
            ReportPropertyChanged("PTC")
        End Set
    End Property
    Private _PTC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property QU() As Global.System.Int32
        Get
            Return _QU
        End Get
        Set
            ' QU is the third key member. Assigning 3 over 3 is a no-op, while 3 over 4 reports a
            ' key change, which the tracker may refuse for an attached entity.
            If (_QU <> Value)
                ReportPropertyChanging("QU")
                _QU = StructuralObject.SetValidValue(Value, "QU")
                ReportPropertyChanged("QU")
            End If
        End Set
    End Property
    Private _QU As Global.System.Int32
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property RFA() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _RFA
        End Get
        Set
            ' RFA, RA, RTCX and RWIGX follow the unconditional nullable Decimal pattern.
            ReportPropertyChanging("RFA")
            _RFA = StructuralObject.SetValidValue(Value, "RFA")
            ReportPropertyChanged("RFA")
        End Set
    End Property
    Private _RFA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property RFC() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _RFC
        End Get
        Set
            ' RFC, like PTC and TCGX, is a nullable Int32 with a zero initializer.
            ReportPropertyChanging("RFC")
            _RFC = StructuralObject.SetValidValue(Value, "RFC")
            ReportPropertyChanged("RFC")
        End Set
    End Property
    Private _RFC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property RA() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _RA
        End Get
        Set
            ReportPropertyChanging("RA")
            _RA = StructuralObject.SetValidValue(Value, "RA")
            ReportPropertyChanged("RA")
        End Set
    End Property
    Private _RA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property RTCX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _RTCX
        End Get
        Set
            ReportPropertyChanging("RTCX")
            _RTCX = StructuralObject.SetValidValue(Value, "RTCX")
            ReportPropertyChanged("RTCX")
        End Set
    End Property
    Private _RTCX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property RWIGX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _RWIGX
        End Get
        Set
            ReportPropertyChanging("RWIGX")
            _RWIGX = StructuralObject.SetValidValue(Value, "RWIGX")
            ReportPropertyChanged("RWIGX")
        End Set
    End Property
    Private _RWIGX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property SAGX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _SAGX
        End Get
        Set
            ' SAGX and SWIGX report each assignment whether or not the value differs.
            ReportPropertyChanging("SAGX")
            _SAGX = StructuralObject.SetValidValue(Value, "SAGX")
            ReportPropertyChanged("SAGX")
        End Set
    End Property
    Private _SAGX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property SWIGX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _SWIGX
        End Get
        Set
            ReportPropertyChanging("SWIGX")
            _SWIGX = StructuralObject.SetValidValue(Value, "SWIGX")
            ReportPropertyChanged("SWIGX")
        End Set
    End Property
    Private _SWIGX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property FAX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _FAX
        End Get
        Set
            ReportPropertyChanging("FAX")
            _FAX = StructuralObject.SetValidValue(Value, "FAX")
            ReportPropertyChanged("FAX")
        End Set
    End Property
    Private _FAX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property TCGX() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _TCGX
        End Get
        Set
            ' TCGX, a nullable Int32, is reported even when reassigned its current value.
            ReportPropertyChanging("TCGX")
            _TCGX = StructuralObject.SetValidValue(Value, "TCGX")
            ReportPropertyChanged("TCGX")
        End Set
    End Property
    Private _TCGX As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property UOM() As Global.System.Int32
        Get
            Return _UOM
        End Get
        Set
            ' UOM is the fourth key member, guarded like DID, so an unchanged value raises
            ' nothing.
            If (_UOM <> Value)
                ReportPropertyChanging("UOM")
                _UOM = StructuralObject.SetValidValue(Value, "UOM")
                ReportPropertyChanged("UOM")
            End If
        End Set
    End Property
    Private _UOM As Global.System.Int32
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property COLLECT_DATE() As Global.System.DateTime
        Get
            Return _COLLECT_DATE
        End Get
        Set
            ' DateTime inequality compares ticks only and ignores Kind. Assigning the same tick
            ' count with a different Kind is therefore skipped, and the Kind already stored stays.
            If (_COLLECT_DATE <> Value)
                ReportPropertyChanging("COLLECT_DATE")
                _COLLECT_DATE = StructuralObject.SetValidValue(Value, "COLLECT_DATE")
                ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    ''' <summary>
    ''' _COLLECT_DATE stays at DateTime.MinValue until it is assigned.
    ''' </summary>
    Private _COLLECT_DATE As Global.System.DateTime
    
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
            ' NETID is the last of the six key members. DID, PLU, QU, UOM, COLLECT_DATE and NETID
            ' together must be unique among PLUTOT entities tracked by one context, or attaching
            ' the second entity fails.
            If (_NETID <> Value)
                ReportPropertyChanging("NETID")
                _NETID = StructuralObject.SetValidValue(Value, "NETID")
                ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Global.System.Int32
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property RAX() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _RAX
        End Get
        Set
            ' RAX sits after the key members but is an ordinary nullable Decimal with an
            ' unconditional setter.
            ReportPropertyChanging("RAX")
            _RAX = StructuralObject.SetValidValue(Value, "RAX")
            ReportPropertyChanged("RAX")
        End Set
    End Property
    Private _RAX As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PLU_PLUTOT", "PLU")> _
    Public Property PLU1() As PLU
        Get
            ' The relationship string is the attribute's namespace and relationship name joined by
            ' a dot, and the role matches the attribute's target role. GetRelatedReference
            ' resolves both against the model, and Value is Nothing when no PLU is currently
            ' related or loaded.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLU)("ZALVIRIOModel.PLU_PLUTOT", "PLU").Value
        End Get
        Set
            ' Assigning through Value relates this entity to the given PLU, and assigning Nothing
            ' removes the relation. When a context tracks the entity, the change is recorded for
            ' the next save.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLU)("ZALVIRIOModel.PLU_PLUTOT", "PLU").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property PLU1Reference() As EntityReference(Of PLU)
        Get
            ' Returns the EntityReference itself, so callers can call Load or read EntityKey
            ' without going through Value. It uses the same relationship and role names as PLU1,
            ' so both members work on the same relation.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLU)("ZALVIRIOModel.PLU_PLUTOT", "PLU")
        End Get
        Set
            ' A Nothing assignment is ignored and leaves the current reference in place.
            ' InitializeRelatedReference hooks up a reference that arrives through serialization,
            ' which the DataMember attribute on this property allows.
            If (Not (value) Is Nothing)
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of PLU)("ZALVIRIOModel.PLU_PLUTOT", "PLU", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PLUTOT__NETWORK", "NETWORK")> _
    Public Property NETWORK() As NETWORK
        Get
            ' NETWORK uses relationship PLUTOT__NETWORK. This string, and the same string in the
            ' three calls below, must change together with the attribute above the property.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PLUTOT__NETWORK", "NETWORK").Value
        End Get
        Set
            ' Setting Nothing detaches this PLUTOT from its NETWORK; setting an entity relates it.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PLUTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            ' Gives access to the reference for explicit Load calls or EntityKey inspection.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.PLUTOT__NETWORK", "NETWORK")
        End Get
        Set
            ' Non-Nothing references are handed to InitializeRelatedReference, as in
            ' PLU1Reference.
            If (Not (value) Is Nothing)
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.PLUTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property

    #End Region

End Class
