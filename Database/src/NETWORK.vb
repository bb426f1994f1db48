' Maps the NETWORK entity of the ZALVIRIOModel Entity Framework model as an EntityObject, so that
' an ObjectContext can track, load and save it. Each scalar column lives in a private backing
' field, and each setter writes that field between ReportPropertyChanging and
' ReportPropertyChanged; the NETID setter does this only when the value differs. That pair of
' calls is how the context learns of edits. Related entities are held in no field at all: each
' navigation property asks the entity's RelationshipManager for the collection or reference of a
' named association. CreateNETWORK builds a new instance with only its key set.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' There are no comments for ZALVIRIOModel.NETWORK in the schema.
'''</summary>
<Serializable(),  _
 DataContractAttribute(IsReference:=true), _
 EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="NETWORK")>  _
Public Class NETWORK
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new NETWORK object.
    '''</summary>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreateNETWORK(nETID As Int32) As NETWORK
        ' The new entity is detached and stays so until it is added to or attached on a context,
        ' so this method makes no database call.
        Dim entity As NETWORK = New NETWORK()
        ' Only the key is set. COLLECT_TOTALS, ENABLED and DISABLED_BY_DETECT stay at 0 from their
        ' field initializers, and DESC, SCALE_TYPE, SCALE_PHASE, NETWORK_PARAMETERS and TIMESTAMP
        ' stay Nothing. Any other value must be assigned before the entity is saved.
        entity.NETID = nETID
        Return entity
    End Function

    #End Region

    #Region "Primitive Properties"
    
    '''<summary>
    ''' There are no comments for NETID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), _
     DataMemberAttribute()> _
    Public Property NETID() As Int32
        Get
            ' NETID is the entity key (EntityKeyProperty true): the value the context uses to tell
            ' this row apart from other tracked NETWORK entities.
            Return Me._NETID
        End Get
        Set
            ' Unlike the other scalar setters, this one skips the change calls when the value is
            ' the same. With NETID at 5, assigning 5 raises nothing, while assigning 7 runs the
            ' three lines below. This matters because the change tracker rejects a reported edit
            ' to the key of an entity it already tracks as unchanged or modified, so a redundant
            ' assignment would otherwise fail.
            If (Me._NETID <> Value) Then
                ' The Changing call has to come before the field is written, so the tracker can
                ' still read the old value and keep it as the original. The Changed call after the
                ' write marks the property modified. Swapping them would lose the original value.
                Me.ReportPropertyChanging("NETID")
                ' An Int32 has no null case to check, so SetValidValue returns the value unchanged
                ' here.
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Writing this field directly, instead of going through the property, skips both Report calls,
    ''' so the context never sees the change and does not save it.
    ''' </summary>
    Private _NETID As Int32
    
    '''<summary>
    ''' There are no comments for DESC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true), _
     DataMemberAttribute()> _
    Public Property DESC() As String
        Get
            ' Nothing here means the column is NULL.
            Return Me._DESC
        End Get
        Set
            ' There is no equality check, so every assignment is reported, even one that repeats
            ' the current text. The tracker then marks DESC as modified, and the next save can
            ' include it in an update.
            Me.ReportPropertyChanging("DESC")
            ' The True argument declares the column nullable, so Nothing is accepted and stored.
            ' Passing False would make SetValidValue reject Nothing with an exception.
            Me._DESC = StructuralObject.SetValidValue(value, true, "DESC")
            Me.ReportPropertyChanged("DESC")
        End Set
    End Property
    ''' <summary>
    ''' The field starts as Nothing, which matches the schema's IsNullable true.
    ''' </summary>
    Private _DESC As String
    
    '''<summary>
    ''' There are no comments for SCALE_TYPE in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true), _
     DataMemberAttribute()> _
    Public Property SCALE_TYPE() As String
        Get
            Return Me._SCALE_TYPE
        End Get
        Set
            Me.ReportPropertyChanging("SCALE_TYPE")
            ' The same nullable rule as DESC applies: Nothing passes through, and each assignment
            ' is reported whether or not the value changed.
            Me._SCALE_TYPE = StructuralObject.SetValidValue(value, true, "SCALE_TYPE")
            Me.ReportPropertyChanged("SCALE_TYPE")
        End Set
    End Property
    ''' <summary>
    ''' The field starts as Nothing until set.
    ''' </summary>
    Private _SCALE_TYPE As String
    
    '''<summary>
    ''' There are no comments for SCALE_PHASE in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true), _
     DataMemberAttribute()> _
    Public Property SCALE_PHASE() As String
        Get
            Return Me._SCALE_PHASE
        End Get
        Set
            Me.ReportPropertyChanging("SCALE_PHASE")
            ' An edit to SCALE_PHASE is seen by the context only because it sits between the two
            ' Report calls. Any new logic added to this setter has to stay inside that pair.
            Me._SCALE_PHASE = StructuralObject.SetValidValue(value, true, "SCALE_PHASE")
            Me.ReportPropertyChanged("SCALE_PHASE")
        End Set
    End Property
    Private _SCALE_PHASE As String
    
    '''<summary>
    ''' There are no comments for NETWORK_PARAMETERS in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true), _
     DataMemberAttribute()> _
    Public Property NETWORK_PARAMETERS() As Byte()
        Get
            ' Among the getters, only this one returns through StructuralObject.GetValidValue
            ' rather than handing back the field directly, which is the handling the framework
            ' provides for binary values.
            Return StructuralObject.GetValidValue(Me._NETWORK_PARAMETERS)
        End Get
        Set
            ' Changing bytes inside an array that is already assigned never runs this setter. Only
            ' assigning an array reference is reported to the tracker and saved as a change.
            Me.ReportPropertyChanging("NETWORK_PARAMETERS")
            ' True again allows Nothing, which stores NULL for the binary column.
            Me._NETWORK_PARAMETERS = StructuralObject.SetValidValue(value, true, "NETWORK_PARAMETERS")
            Me.ReportPropertyChanged("NETWORK_PARAMETERS")
        End Set
    End Property
    ''' <summary>
    ''' Holds the raw bytes of NETWORK_PARAMETERS. This class does not read or interpret their
    ''' layout.
    ''' </summary>
    Private _NETWORK_PARAMETERS As Byte()
    
    '''<summary>
    ''' There are no comments for COLLECT_TOTALS in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false), _
     DataMemberAttribute()> _
    Public Property COLLECT_TOTALS() As Int32
        Get
            ' COLLECT_TOTALS is non-nullable in the schema, so it always holds a number, never
            ' NULL.
            Return Me._COLLECT_TOTALS
        End Get
        Set
            Me.ReportPropertyChanging("COLLECT_TOTALS")
            ' As with the other setters apart from NETID, assigning the current value still raises
            ' both notifications and marks the column modified.
            Me._COLLECT_TOTALS = StructuralObject.SetValidValue(value, "COLLECT_TOTALS")
            Me.ReportPropertyChanged("COLLECT_TOTALS")
        End Set
    End Property
    ''' <summary>
    ''' The explicit 0 is what an Int32 field would hold anyway, so a new entity saves 0 here unless
    ''' it is assigned.
    ''' </summary>
    Private _COLLECT_TOTALS As Int32 = 0
    
    '''<summary>
    ''' There are no comments for ENABLED in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false), _
     DataMemberAttribute()> _
    Public Property ENABLED() As Int32
        Get
            ' ENABLED is an Int32, not a Boolean. Nothing in this class limits it to particular
            ' values, so any Int32 assigned is stored and saved.
            Return Me._ENABLED
        End Get
        Set
            Me.ReportPropertyChanging("ENABLED")
            ' A change is reported on every assignment, including one that repeats the current
            ' value.
            Me._ENABLED = StructuralObject.SetValidValue(value, "ENABLED")
            Me.ReportPropertyChanged("ENABLED")
        End Set
    End Property
    ''' <summary>
    ''' Starts at 0 for entities made by CreateNETWORK or the default constructor.
    ''' </summary>
    Private _ENABLED As Int32 = 0
    
    '''<summary>
    ''' There are no comments for TIMESTAMP in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true), _
     DataMemberAttribute()> _
    Public Property TIMESTAMP() As Global.System.Nullable(Of Date)
        Get
            ' HasValue is False when the column is NULL, so callers must check it before reading
            ' Value.
            Return Me._TIMESTAMP
        End Get
        Set
            Me.ReportPropertyChanging("TIMESTAMP")
            ' Nullable(Of Date) accepts Nothing, so assigning Nothing clears the timestamp and is
            ' reported like any other change.
            Me._TIMESTAMP = StructuralObject.SetValidValue(value, "TIMESTAMP")
            Me.ReportPropertyChanged("TIMESTAMP")
        End Set
    End Property
    ''' <summary>
    ''' Starts empty (no value) on a new entity.
    ''' </summary>
    Private _TIMESTAMP As Global.System.Nullable(Of Date)
    
    '''<summary>
    ''' There are no comments for DISABLED_BY_DETECT in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false), _
     DataMemberAttribute()> _
    Public Property DISABLED_BY_DETECT() As Int32
        Get
            ' DISABLED_BY_DETECT is a non-nullable Int32. This class applies no range check to it.
            Return Me._DISABLED_BY_DETECT
        End Get
        Set
            Me.ReportPropertyChanging("DISABLED_BY_DETECT")
            ' Reported on every assignment, so even rewriting the same number marks the column
            ' modified.
            Me._DISABLED_BY_DETECT = StructuralObject.SetValidValue(value, "DISABLED_BY_DETECT")
            Me.ReportPropertyChanged("DISABLED_BY_DETECT")
        End Set
    End Property
    ''' <summary>
    ''' Starts at 0 for new entities, independent of ENABLED. No code here keeps the two fields
    ''' consistent with each other.
    ''' </summary>
    Private _DISABLED_BY_DETECT As Int32 = 0

    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    ''' There are no comments for DTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "DTOT__NETWORK", "DTOT")>  _
    Public Property DTOTs() As EntityCollection(Of DTOT)
        Get
            ' The relationship and role strings must match the ZALVIRIOModel conceptual model
            ' exactly. A mismatch compiles fine and only fails when the property is first
            ' read. The same rule applies to every navigation property below.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of DTOT)("ZALVIRIOModel.DTOT__NETWORK", "DTOT")
        End Get
        Set
            	' A Nothing value is ignored, so assigning Nothing never detaches related DTOT
            	' rows. A non-null collection is handed to the relationship manager to become this
            	' entity's end of DTOT__NETWORK, which lets a DataContract deserializer restore
            	' the collection through this DataMember.
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of DTOT)("ZALVIRIOModel.DTOT__NETWORK", "DTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for GTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "GTOT__NETWORK", "GTOT")>  _
    Public Property GTOTs() As EntityCollection(Of GTOT)
        Get
            ' The collection is live. Adding a GTOT to it relates that GTOT to this network
            ' through GTOT__NETWORK, and removing one breaks that relationship on both sides in
            ' the context.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of GTOT)("ZALVIRIOModel.GTOT__NETWORK", "GTOT")
        End Get
        Set
            	' As with DTOTs, Nothing leaves the existing relationship untouched.
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of GTOT)("ZALVIRIOModel.GTOT__NETWORK", "GTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for HTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "HTOT__NETWORK", "HTOT")>  _
    Public Property HTOTs() As EntityCollection(Of HTOT)
        Get
            ' XmlIgnore and SoapIgnore keep this and the other navigation properties out of XML
            ' and SOAP serialization, while DataMember keeps them in DataContract serialization.
            ' IsReference true on the class lets those object graphs, which point back to this
            ' network, be written as references instead of repeating without end.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of HTOT)("ZALVIRIOModel.HTOT__NETWORK", "HTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of HTOT)("ZALVIRIOModel.HTOT__NETWORK", "HTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for LGTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "LGTOT__NETWORK", "LGTOT")>  _
    Public Property LGTOTs() As EntityCollection(Of LGTOT)
        Get
            ' Each association owns its own collection, so LGTOT rows appear here only through
            ' LGTOT__NETWORK.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of LGTOT)("ZALVIRIOModel.LGTOT__NETWORK", "LGTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of LGTOT)("ZALVIRIOModel.LGTOT__NETWORK", "LGTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for MCTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "MCTOT__NETWORK", "MCTOT")>  _
    Public Property MCTOTs() As EntityCollection(Of MCTOT)
        Get
            ' Membership is changed by adding to or removing from the returned collection. The
            ' setter below only initializes the collection and never replaces its contents.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of MCTOT)("ZALVIRIOModel.MCTOT__NETWORK", "MCTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of MCTOT)("ZALVIRIOModel.MCTOT__NETWORK", "MCTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for OTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OTOT__NETWORK", "OTOT")>  _
    Public Property OTOTs() As EntityCollection(Of OTOT)
        Get
            ' The association name and the role name passed here are separate strings, and both
            ' must match the model.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OTOT)("ZALVIRIOModel.OTOT__NETWORK", "OTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OTOT)("ZALVIRIOModel.OTOT__NETWORK", "OTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for OTOTSALE in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OTOTSALES__NETWORK", "OTOTSALE")>  _
    Public Property OTOTSALES() As EntityCollection(Of OTOTSALE)
        Get
            ' The association string uses the plural OTOTSALES__NETWORK while the role is the
            ' singular OTOTSALE. Both must be kept exactly as they stand.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OTOTSALE)("ZALVIRIOModel.OTOTSALES__NETWORK", "OTOTSALE")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OTOTSALE)("ZALVIRIOModel.OTOTSALES__NETWORK", "OTOTSALE", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for PLUTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PLUTOT__NETWORK", "PLUTOT")>  _
    Public Property PLUTOTs() As EntityCollection(Of PLUTOT)
        Get
            ' This returns the same related end on each read, so changes made through one read are
            ' visible through the next.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of PLUTOT)("ZALVIRIOModel.PLUTOT__NETWORK", "PLUTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of PLUTOT)("ZALVIRIOModel.PLUTOT__NETWORK", "PLUTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for PRTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PRTOT__NETWORK", "PRTOT")>  _
    Public Property PRTOTs() As EntityCollection(Of PRTOT)
        Get
            ' PRTOTs follows the PRTOT__NETWORK association. PRTOTs_1 further down follows a
            ' second, separate association to the same type.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of PRTOT)("ZALVIRIOModel.PRTOT__NETWORK", "PRTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of PRTOT)("ZALVIRIOModel.PRTOT__NETWORK", "PRTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for PTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PTOT__NETWORK", "PTOT")>  _
    Public Property PTOTs() As EntityCollection(Of PTOT)
        Get
            ' PTOTs uses PTOT__NETWORK; PTOTs_1 below uses PTOT__NETWORK1. The two collections are
            ' unrelated to each other.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of PTOT)("ZALVIRIOModel.PTOT__NETWORK", "PTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of PTOT)("ZALVIRIOModel.PTOT__NETWORK", "PTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for SCTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "SCTOT__NETWORK", "SCTOT")>  _
    Public Property SCTOTs() As EntityCollection(Of SCTOT)
        Get
            ' The SCTOT__NETWORK string names the association the context resolves to find these
            ' rows.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of SCTOT)("ZALVIRIOModel.SCTOT__NETWORK", "SCTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of SCTOT)("ZALVIRIOModel.SCTOT__NETWORK", "SCTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for TAXTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TAXTOT__NETWORK", "TAXTOT")>  _
    Public Property TAXTOTs() As EntityCollection(Of TAXTOT)
        Get
            ' TAXTOTs and TAXTOTs_1 below are two independent collections of TAXTOT rows.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of TAXTOT)("ZALVIRIOModel.TAXTOT__NETWORK", "TAXTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of TAXTOT)("ZALVIRIOModel.TAXTOT__NETWORK", "TAXTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for TRCTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TRCTOT__NETWORK", "TRCTOT")>  _
    Public Property TRCTOTs() As EntityCollection(Of TRCTOT)
        Get
            ' TRCTOT rows appear here only through TRCTOT__NETWORK, and in TRCTOTs_1 only through
            ' TRCTOT__NETWORK1.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of TRCTOT)("ZALVIRIOModel.TRCTOT__NETWORK", "TRCTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of TRCTOT)("ZALVIRIOModel.TRCTOT__NETWORK", "TRCTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for SCALE in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "SCALE__NETWORK", "SCALE")>  _
    Public Property SCALEs() As EntityCollection(Of SCALE)
        Get
            ' SCALEs follows SCALE__NETWORK. A SCALE related through SCALE__NETWORK1 shows up in
            ' SCALEs_1 instead.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of SCALE)("ZALVIRIOModel.SCALE__NETWORK", "SCALE")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of SCALE)("ZALVIRIOModel.SCALE__NETWORK", "SCALE", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for OFTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_OFTOT_NETWORK", "OFTOT")>  _
    Public Property OFTOTs() As EntityCollection(Of OFTOT)
        Get
            ' This association is named FK_OFTOT_NETWORK, unlike the __NETWORK names above. Only
            ' the exact string matters to the relationship manager, not the naming pattern.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OFTOT)("ZALVIRIOModel.FK_OFTOT_NETWORK", "OFTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OFTOT)("ZALVIRIOModel.FK_OFTOT_NETWORK", "OFTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for ACTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "ACTOT__NETWORK", "ACTOT")>  _
    Public Property ACTOTs() As EntityCollection(Of ACTOT)
        Get
            ' ACTOT rows are reached through ACTOT__NETWORK. Null assignments to the setter are
            ' ignored, as with the other collections.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of ACTOT)("ZALVIRIOModel.ACTOT__NETWORK", "ACTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of ACTOT)("ZALVIRIOModel.ACTOT__NETWORK", "ACTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for STORE in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_NETWORK_STORE", "STORE")>  _
    Public Property STORE() As STORE
        Get
            ' Returns the Value of the single FK_NETWORK_STORE reference, which is Nothing when no
            ' STORE is currently related to this network in the context.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of STORE)("ZALVIRIOModel.FK_NETWORK_STORE", "STORE").Value
        End Get
        Set
            	' There is no Nothing check here, unlike the collection setters. Assigning a STORE
            	' replaces any previously related store, and assigning Nothing removes the
            	' relationship.
            	CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of STORE)("ZALVIRIOModel.FK_NETWORK_STORE", "STORE").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for STORE in the schema.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property STOREReference() As EntityReference(Of STORE)
        Get
            ' Exposes the EntityReference itself, which is needed to call Load, test IsLoaded, or
            ' set EntityKey so a store can be related by key without fetching it.
            ' BrowsableAttribute false hides it from designer property grids.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of STORE)("ZALVIRIOModel.FK_NETWORK_STORE", "STORE")
        End Get
        Set
            	' Here Nothing is ignored, so clearing the store has to go through the STORE
            	' property instead.
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of STORE)("ZALVIRIOModel.FK_NETWORK_STORE", "STORE", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for PRTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PRTOT__NETWORK1", "PRTOT")>  _
    Public Property PRTOTs_1() As EntityCollection(Of PRTOT)
        Get
            ' PRTOT__NETWORK1 is a second association between the same two types. A PRTOT added
            ' here does not appear in PRTOTs, and the reverse also holds. The _1 on the property
            ' and the trailing 1 in the association string must stay paired.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of PRTOT)("ZALVIRIOModel.PRTOT__NETWORK1", "PRTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of PRTOT)("ZALVIRIOModel.PRTOT__NETWORK1", "PRTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for PTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PTOT__NETWORK1", "PTOT")>  _
    Public Property PTOTs_1() As EntityCollection(Of PTOT)
        Get
            ' Same pairing as PRTOTs_1: this collection reflects only PTOT__NETWORK1.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of PTOT)("ZALVIRIOModel.PTOT__NETWORK1", "PTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of PTOT)("ZALVIRIOModel.PTOT__NETWORK1", "PTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for SCALE in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "SCALE__NETWORK1", "SCALE")>  _
    Public Property SCALEs_1() As EntityCollection(Of SCALE)
        Get
            ' Only SCALE__NETWORK1 rows are reachable through this collection.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of SCALE)("ZALVIRIOModel.SCALE__NETWORK1", "SCALE")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of SCALE)("ZALVIRIOModel.SCALE__NETWORK1", "SCALE", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for TAXTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TAXTOT__NETWORK1", "TAXTOT")>  _
    Public Property TAXTOTs_1() As EntityCollection(Of TAXTOT)
        Get
            ' Only TAXTOT__NETWORK1 feeds this collection, independent of TAXTOTs.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of TAXTOT)("ZALVIRIOModel.TAXTOT__NETWORK1", "TAXTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of TAXTOT)("ZALVIRIOModel.TAXTOT__NETWORK1", "TAXTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for TRCTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TRCTOT__NETWORK1", "TRCTOT")>  _
    Public Property TRCTOTs_1() As EntityCollection(Of TRCTOT)
        Get
            ' Only TRCTOT__NETWORK1 rows are reachable through this collection.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of TRCTOT)("ZALVIRIOModel.TRCTOT__NETWORK1", "TRCTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of TRCTOT)("ZALVIRIOModel.TRCTOT__NETWORK1", "TRCTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for VTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_VTOT_NETWORK", "VTOT")>  _
    Public Property VTOTs() As EntityCollection(Of VTOT)
        Get
            ' The association string here is FK_VTOT_NETWORK. Like the other FK_ names, it must
            ' match the model exactly.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of VTOT)("ZALVIRIOModel.FK_VTOT_NETWORK", "VTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of VTOT)("ZALVIRIOModel.FK_VTOT_NETWORK", "VTOT", value)
            	End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for CNTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_CNTOT_NETWORK", "CNTOT")>  _
    Public Property CNTOTs() As EntityCollection(Of CNTOT)
        Get
            ' CNTOT rows come through FK_CNTOT_NETWORK. A Nothing assignment to the setter leaves
            ' the existing collection in place.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of CNTOT)("ZALVIRIOModel.FK_CNTOT_NETWORK", "CNTOT")
        End Get
        Set
            	If (Not (value) Is Nothing) Then
                	CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of CNTOT)("ZALVIRIOModel.FK_CNTOT_NETWORK", "CNTOT", value)
            	End If
        End Set
    End Property

    #End Region
End Class
