' Maps one row of an Entity Framework ObjectContext model to a class. The row is keyed jointly by
' COLLECT_DATE, LGID and NETID, and it carries a set of nullable Decimal and Integer totals plus
' references to one related PLUGRP and one related NETWORK. Every scalar setter wraps its field
' write in ReportPropertyChanging and ReportPropertyChanged, which is how the owning context's
' change tracker learns that a property was edited. The navigation properties hold no fields of
' their own and read and write through the RelationshipManager inherited from EntityObject.
' CreateLGTOT fills in only the three key values and leaves every total at its initializer.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


''' <summary>
''' EdmEntityTypeAttribute ties the class to the LGTOT entity type of the conceptual model.
''' IsReference:=true makes the data-contract serializer write each object once and use references
''' after that, so cycles through the navigation properties do not recurse.
''' </summary>
<System.Serializable(),  _
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="LGTOT"),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class LGTOT
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new LGTOT object.
    '''</summary>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    '''<param name="lGID">Initial value of the LGID property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreateLGTOT(cOLLECT_DATE As Date, lGID As Integer, nETID As Integer) As LGTOT
        ' The three parameters are exactly the non-nullable key properties, so the returned object
        ' has a complete key. The totals keep their field initializers, so CreateLGTOT(d, 5, 2)
        ' yields CAG = 0 and RTC = 0 rather than Nothing.
        Dim result As New LGTOT()
        ' Assigning through the properties instead of the fields sends each value through
        ' SetValidValue and the change notifications. On a fresh object, LGID = 0 matches the
        ' default field value, so the equality guard skips that write and no change is reported.
        result.COLLECT_DATE = cOLLECT_DATE
        result.LGID = lGID
        result.NETID = nETID
        Return result
    End Function
    
    #End Region
    #Region "Primitive Properties"
    
    ''' <summary>
    ''' This is one of three key members; together with LGID and NETID it identifies the row.
    ''' IsNullable:=false matches the non-nullable Date type.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property COLLECT_DATE() As Date
        Get
            Return Me._COLLECT_DATE
        End Get
        Set
            ' Only the three key setters compare before writing. Assigning a key its current value
            ' therefore reports no change at all.
            If (Me._COLLECT_DATE <> value) Then
                ' Changing must come before the write and Changed after it, so the tracker sees
                ' the value both before and after the assignment. Reversing or dropping either
                ' call would break that bracket.
                Me.ReportPropertyChanging("COLLECT_DATE")
                ' For a non-nullable value type such as Date, SetValidValue returns the value as
                ' given. The property name string is what identifies the property to the context
                ' and must match the model.
                Me._COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                Me.ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This field stays at Date's default value until the property or CreateLGTOT sets it.
    ''' </summary>
    Private _COLLECT_DATE As Date
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property LGID() As Integer
        Get
            Return Me._LGID
        End Get
        Set
            If (Me._LGID <> value) Then
                Me.ReportPropertyChanging("LGID")
                Me._LGID = StructuralObject.SetValidValue(value, "LGID")
                Me.ReportPropertyChanged("LGID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The field starts at 0 until assigned, and it is the second part of the composite key.
    ''' </summary>
    Private _LGID As Integer
    
    ''' <summary>
    ''' Unlike the key properties, this and every other nullable total has no equality guard.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CAG() As Nullable(Of Decimal)
        Get
            Return Me._CAG
        End Get
        Set
            ' Every assignment reports a change, even one that rewrites the same value or Nothing.
            ' On a tracked object this notifies the tracker each time the setter runs.
            Me.ReportPropertyChanging("CAG")
            ' IsNullable:=true lets SetValidValue accept Nothing here, so a total can be cleared
            ' explicitly.
            Me._CAG = StructuralObject.SetValidValue(value, "CAG")
            Me.ReportPropertyChanged("CAG")
        End Set
    End Property
    ''' <summary>
    ''' The initializer gives a newly constructed object 0 instead of Nothing. A caller that needs
    ''' Nothing has to assign it.
    ''' </summary>
    Private _CAG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CWIG() As Nullable(Of Decimal)
        Get
            Return Me._CWIG
        End Get
        Set
            Me.ReportPropertyChanging("CWIG")
            Me._CWIG = StructuralObject.SetValidValue(value, "CWIG")
            Me.ReportPropertyChanged("CWIG")
        End Set
    End Property
    Private _CWIG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PPAG() As Nullable(Of Decimal)
        Get
            Return Me._PPAG
        End Get
        Set
            Me.ReportPropertyChanging("PPAG")
            Me._PPAG = StructuralObject.SetValidValue(value, "PPAG")
            Me.ReportPropertyChanged("PPAG")
        End Set
    End Property
    Private _PPAG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PPWIG() As Nullable(Of Decimal)
        Get
            Return Me._PPWIG
        End Get
        Set
            Me.ReportPropertyChanging("PPWIG")
            Me._PPWIG = StructuralObject.SetValidValue(value, "PPWIG")
            Me.ReportPropertyChanged("PPWIG")
        End Set
    End Property
    Private _PPWIG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RA() As Nullable(Of Decimal)
        Get
            Return Me._RA
        End Get
        Set
            Me.ReportPropertyChanging("RA")
            Me._RA = StructuralObject.SetValidValue(value, "RA")
            Me.ReportPropertyChanged("RA")
        End Set
    End Property
    Private _RA As Nullable(Of Decimal) = CType(0,Decimal)
    
    ''' <summary>
    ''' This is a nullable Integer rather than a Decimal, so fractional values cannot be stored
    ''' here. Like the other totals, it starts at 0.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RTC() As Nullable(Of Integer)
        Get
            Return Me._RTC
        End Get
        Set
            Me.ReportPropertyChanging("RTC")
            Me._RTC = StructuralObject.SetValidValue(value, "RTC")
            Me.ReportPropertyChanged("RTC")
        End Set
    End Property
    ''' <summary>
    ''' The CType(0,Integer) initializer means a new object reads RTC as 0 until it is assigned.
    ''' </summary>
    Private _RTC As Nullable(Of Integer) = CType(0,Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RWIG() As Nullable(Of Decimal)
        Get
            Return Me._RWIG
        End Get
        Set
            Me.ReportPropertyChanging("RWIG")
            Me._RWIG = StructuralObject.SetValidValue(value, "RWIG")
            Me.ReportPropertyChanged("RWIG")
        End Set
    End Property
    Private _RWIG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SAG() As Nullable(Of Decimal)
        Get
            Return Me._SAG
        End Get
        Set
            Me.ReportPropertyChanging("SAG")
            Me._SAG = StructuralObject.SetValidValue(value, "SAG")
            Me.ReportPropertyChanged("SAG")
        End Set
    End Property
    Private _SAG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SWIG() As Nullable(Of Decimal)
        Get
            Return Me._SWIG
        End Get
        Set
            Me.ReportPropertyChanging("SWIG")
            Me._SWIG = StructuralObject.SetValidValue(value, "SWIG")
            Me.ReportPropertyChanged("SWIG")
        End Set
    End Property
    Private _SWIG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property TCG() As Nullable(Of Integer)
        Get
            Return Me._TCG
        End Get
        Set
            Me.ReportPropertyChanging("TCG")
            Me._TCG = StructuralObject.SetValidValue(value, "TCG")
            Me.ReportPropertyChanged("TCG")
        End Set
    End Property
    Private _TCG As Nullable(Of Integer) = CType(0,Integer)
    
    ''' <summary>
    ''' NETID is the third key member and is declared after the totals. It follows the same guarded
    ''' setter pattern as COLLECT_DATE and LGID.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property NETID() As Integer
        Get
            Return Me._NETID
        End Get
        Set
            ' As with the other keys, writing the current value skips both notifications.
            If (Me._NETID <> value) Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Integer
    
    ''' <summary>
    ''' CIG, PIG, RIG and SIG are nullable Integers, while their neighbours in this group are
    ''' nullable Decimals, so numeric conversions differ between them.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CIG() As Nullable(Of Integer)
        Get
            Return Me._CIG
        End Get
        Set
            Me.ReportPropertyChanging("CIG")
            Me._CIG = StructuralObject.SetValidValue(value, "CIG")
            Me.ReportPropertyChanged("CIG")
        End Set
    End Property
    Private _CIG As Nullable(Of Integer) = CType(0,Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CWG() As Nullable(Of Decimal)
        Get
            Return Me._CWG
        End Get
        Set
            Me.ReportPropertyChanging("CWG")
            Me._CWG = StructuralObject.SetValidValue(value, "CWG")
            Me.ReportPropertyChanged("CWG")
        End Set
    End Property
    Private _CWG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PIG() As Nullable(Of Integer)
        Get
            Return Me._PIG
        End Get
        Set
            Me.ReportPropertyChanging("PIG")
            Me._PIG = StructuralObject.SetValidValue(value, "PIG")
            Me.ReportPropertyChanged("PIG")
        End Set
    End Property
    Private _PIG As Nullable(Of Integer) = CType(0,Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PWG() As Nullable(Of Decimal)
        Get
            Return Me._PWG
        End Get
        Set
            Me.ReportPropertyChanging("PWG")
            Me._PWG = StructuralObject.SetValidValue(value, "PWG")
            Me.ReportPropertyChanged("PWG")
        End Set
    End Property
    Private _PWG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RIG() As Nullable(Of Integer)
        Get
            Return Me._RIG
        End Get
        Set
            Me.ReportPropertyChanging("RIG")
            Me._RIG = StructuralObject.SetValidValue(value, "RIG")
            Me.ReportPropertyChanged("RIG")
        End Set
    End Property
    Private _RIG As Nullable(Of Integer) = CType(0,Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RWG() As Nullable(Of Decimal)
        Get
            Return Me._RWG
        End Get
        Set
            Me.ReportPropertyChanging("RWG")
            Me._RWG = StructuralObject.SetValidValue(value, "RWG")
            Me.ReportPropertyChanged("RWG")
        End Set
    End Property
    Private _RWG As Nullable(Of Decimal) = CType(0,Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SIG() As Nullable(Of Integer)
        Get
            Return Me._SIG
        End Get
        Set
            Me.ReportPropertyChanging("SIG")
            Me._SIG = StructuralObject.SetValidValue(value, "SIG")
            Me.ReportPropertyChanged("SIG")
        End Set
    End Property
    Private _SIG As Nullable(Of Integer) = CType(0,Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SWG() As Nullable(Of Decimal)
        Get
            Return Me._SWG
        End Get
        Set
            Me.ReportPropertyChanging("SWG")
            Me._SWG = StructuralObject.SetValidValue(value, "SWG")
            Me.ReportPropertyChanged("SWG")
        End Set
    End Property
    Private _SWG As Nullable(Of Decimal) = CType(0,Decimal)
    
    #End Region
    #Region "Navigation Properties"
    
    ''' <summary>
    ''' XmlIgnore and SoapIgnore keep the XML and SOAP serializers from following this reference.
    ''' DataMember still includes it in data-contract serialization, where IsReference handles any
    ''' cycles.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PLUGRP_LGTOT", "PLUGRP")>  _
    Public Property PLUGRP() As PLUGRP
        Get
            ' The related object is looked up by relationship name and target role on every read,
            ' not cached in a field. Value is Nothing when no related PLUGRP is present.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLUGRP)("ZALVIRIOModel.PLUGRP_LGTOT", "PLUGRP").Value
        End Get
        Set
            ' Writing Value changes the relationship held by the RelationshipManager. Assigning
            ' Nothing clears it.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLUGRP)("ZALVIRIOModel.PLUGRP_LGTOT", "PLUGRP").Value = value
        End Set
    End Property
    
    ''' <summary>
    ''' Browsable false hides the raw EntityReference from designer property grids, while the typed
    ''' PLUGRP property stays visible.
    ''' </summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property PLUGRPReference() As EntityReference(Of PLUGRP)
        Get
            ' This returns the same EntityReference object whose Value the PLUGRP property reads,
            ' so loading through it also makes PLUGRP non-Nothing.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLUGRP)("ZALVIRIOModel.PLUGRP_LGTOT", "PLUGRP")
        End Get
        Set
            ' Assigning Nothing is ignored here, so this setter cannot detach the relationship.
            ' InitializeRelatedReference attaches a reference object supplied from outside, for
            ' example one rebuilt by deserialization.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of PLUGRP)("ZALVIRIOModel.PLUGRP_LGTOT", "PLUGRP", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The relationship name here is LGTOT__NETWORK, with two underscores, unlike PLUGRP_LGTOT
    ''' above. The same strings are repeated in all four accessors and must stay identical to the
    ''' model.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "LGTOT__NETWORK", "NETWORK")>  _
    Public Property NETWORK() As NETWORK
        Get
            ' This returns Nothing when no related NETWORK is present, and the lookup runs on
            ' every read.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.LGTOT__NETWORK", "NETWORK").Value
        End Get
        Set
            ' Assigning here, like assigning PLUGRP, replaces or clears the single related NETWORK
            ' in the RelationshipManager.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.LGTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            ' This exposes the underlying EntityReference of NETWORK, which gives callers control
            ' over its loading that the typed property does not offer.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.LGTOT__NETWORK", "NETWORK")
        End Get
        Set
            ' As with PLUGRPReference, Nothing is silently skipped. Only a non-Nothing reference
            ' reaches InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.LGTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property
    
    #End Region
End Class
