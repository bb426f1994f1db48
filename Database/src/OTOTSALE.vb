' Maps one OTOTSALE row of the ZALVIRIOModel model onto an Entity Framework EntityObject,
' identified by the composite key OPID, COLLECT_DATE and NETID. Scalar values live in private
' backing fields, and every setter wraps its write between ReportPropertyChanging and
' ReportPropertyChanged so the object context can track edits. The three key setters skip both
' reports when the value is unchanged, while the nullable LCA, RCPM and SAPM setters report on
' every assignment. Related OPR, NETWORK and PAYMENT_TYPE_SALES entities are reached through the
' RelationshipManager by relationship and role name rather than through fields, so those strings
' must match the model's association definitions.
Imports System
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="OTOTSALE"),  
 Serializable(),  
 DataContractAttribute(IsReference:=True)>  _
Partial Public Class OTOTSALE
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    #Region " Factory Method "
    
    ''' <summary>
    ''' Builds an entity with only the three key values set. Because it calls the parameterless
    ''' constructor, LCA and all RCPM and SAPM values come back as 0. For example, CreateOTOTSALE(7,
    ''' someDate, 3) yields key (7, someDate, 3), thirty-one zeroed numeric fields and no related
    ''' entities attached.
    ''' </summary>
    Public Shared Function CreateOTOTSALE(oPID As Global.System.Int32, cOLLECT_DATE As Global.System.DateTime, nETID As Global.System.Int32) As OTOTSALE
        Dim c As OTOTSALE = New OTOTSALE
        c.OPID = oPID
        c.COLLECT_DATE = cOLLECT_DATE
        c.NETID = nETID
        Return c
    End Function
    
    #End Region
    #Region " Primitive Properties "
    
    ''' <summary>
    ''' First of three key properties; together with COLLECT_DATE and NETID it forms the entity key,
    ''' so it is declared non-nullable and is one of the values the factory requires.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  
     DataMemberAttribute()>  _
    Public Property OPID() As Integer
        Get
            ' Returns the backing field directly; reads are not reported to the context.
            Return Me._OPID
        End Get
        Set
            ' Reporting only on a real change keeps an assignment of the current key value from
            ' signalling a key edit, which the object context rejects for a tracked entity.
            If (Me._OPID <> value) Then
                Me.ReportPropertyChanging("OPID")
                ' For a non-nullable Integer, SetValidValue returns the value unchanged. The
                ' Changing call must come before the write and the Changed call after it, so the
                ' context sees the old value first.
                Me._OPID = StructuralObject.SetValidValue(value, "OPID")
                Me.ReportPropertyChanged("OPID")
            End If
        End Set
    End Property
    Private _OPID As Integer
    
    ''' <summary>
    ''' Nullable decimal; Nothing is a legal value, but the constructor starts it at 0, so Nothing
    ''' appears only after an explicit assignment or when a loaded row supplies none.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property LCA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._LCA
        End Get
        Set
            ' Unlike the key setters, this one has no equality check, so assigning the same value
            ' still raises both notifications.
            Me.ReportPropertyChanging("LCA")
            ' SetValidValue does not reject Nothing for this nullable type, so clearing the value
            ' goes through without an error.
            Me._LCA = StructuralObject.SetValidValue(value, "LCA")
            Me.ReportPropertyChanged("LCA")
        End Set
    End Property
    ''' <summary>
    ''' Holds Nothing only until the parameterless constructor sets it to 0.
    ''' </summary>
    Private _LCA As Global.System.Nullable(Of Decimal)
    
    ''' <summary>
    ''' RCPM1 through RCPM15 are fifteen nullable integers with identical setters that differ only
    ''' in the name string passed to the notifications. Each string must match its property name
    ''' exactly, or change tracking cannot tie the report to the right member.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM1() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM1
        End Get
        Set
            Me.ReportPropertyChanging("RCPM1")
            Me._RCPM1 = StructuralObject.SetValidValue(value, "RCPM1")
            Me.ReportPropertyChanged("RCPM1")
        End Set
    End Property
    ''' <summary>
    ''' Backing field read by the getter; writing it directly would bypass the notifications, and
    ''' the change would not be tracked.
    ''' </summary>
    Private _RCPM1 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM2() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM2
        End Get
        Set
            Me.ReportPropertyChanging("RCPM2")
            Me._RCPM2 = StructuralObject.SetValidValue(value, "RCPM2")
            Me.ReportPropertyChanged("RCPM2")
        End Set
    End Property
    Private _RCPM2 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM3() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM3
        End Get
        Set
            Me.ReportPropertyChanging("RCPM3")
            Me._RCPM3 = StructuralObject.SetValidValue(value, "RCPM3")
            Me.ReportPropertyChanged("RCPM3")
        End Set
    End Property
    Private _RCPM3 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM4() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM4
        End Get
        Set
            Me.ReportPropertyChanging("RCPM4")
            Me._RCPM4 = StructuralObject.SetValidValue(value, "RCPM4")
            Me.ReportPropertyChanged("RCPM4")
        End Set
    End Property
    Private _RCPM4 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM5() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM5
        End Get
        Set
            Me.ReportPropertyChanging("RCPM5")
            Me._RCPM5 = StructuralObject.SetValidValue(value, "RCPM5")
            Me.ReportPropertyChanged("RCPM5")
        End Set
    End Property
    Private _RCPM5 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM6() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM6
        End Get
        Set
            Me.ReportPropertyChanging("RCPM6")
            Me._RCPM6 = StructuralObject.SetValidValue(value, "RCPM6")
            Me.ReportPropertyChanged("RCPM6")
        End Set
    End Property
    Private _RCPM6 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM7() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM7
        End Get
        Set
            Me.ReportPropertyChanging("RCPM7")
            Me._RCPM7 = StructuralObject.SetValidValue(value, "RCPM7")
            Me.ReportPropertyChanged("RCPM7")
        End Set
    End Property
    Private _RCPM7 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM8() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM8
        End Get
        Set
            Me.ReportPropertyChanging("RCPM8")
            Me._RCPM8 = StructuralObject.SetValidValue(value, "RCPM8")
            Me.ReportPropertyChanged("RCPM8")
        End Set
    End Property
    Private _RCPM8 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM9() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM9
        End Get
        Set
            Me.ReportPropertyChanging("RCPM9")
            Me._RCPM9 = StructuralObject.SetValidValue(value, "RCPM9")
            Me.ReportPropertyChanged("RCPM9")
        End Set
    End Property
    Private _RCPM9 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM10() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM10
        End Get
        Set
            Me.ReportPropertyChanging("RCPM10")
            Me._RCPM10 = StructuralObject.SetValidValue(value, "RCPM10")
            Me.ReportPropertyChanged("RCPM10")
        End Set
    End Property
    Private _RCPM10 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM11() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM11
        End Get
        Set
            Me.ReportPropertyChanging("RCPM11")
            Me._RCPM11 = StructuralObject.SetValidValue(value, "RCPM11")
            Me.ReportPropertyChanged("RCPM11")
        End Set
    End Property
    Private _RCPM11 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM12() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM12
        End Get
        Set
            Me.ReportPropertyChanging("RCPM12")
            Me._RCPM12 = StructuralObject.SetValidValue(value, "RCPM12")
            Me.ReportPropertyChanged("RCPM12")
        End Set
    End Property
    Private _RCPM12 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM13() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM13
        End Get
        Set
            Me.ReportPropertyChanging("RCPM13")
            Me._RCPM13 = StructuralObject.SetValidValue(value, "RCPM13")
            Me.ReportPropertyChanged("RCPM13")
        End Set
    End Property
    Private _RCPM13 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM14() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM14
        End Get
        Set
            Me.ReportPropertyChanging("RCPM14")
            Me._RCPM14 = StructuralObject.SetValidValue(value, "RCPM14")
            Me.ReportPropertyChanged("RCPM14")
        End Set
    End Property
    Private _RCPM14 As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property RCPM15() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RCPM15
        End Get
        Set
            Me.ReportPropertyChanging("RCPM15")
            Me._RCPM15 = StructuralObject.SetValidValue(value, "RCPM15")
            Me.ReportPropertyChanged("RCPM15")
        End Set
    End Property
    Private _RCPM15 As Global.System.Nullable(Of Integer)
    
    ''' <summary>
    ''' SAPM1 through SAPM15 follow the same setter pattern as the RCPM series but hold nullable
    ''' decimals; nothing in this class relates the two series or computes one from the other.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM1() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM1
        End Get
        Set
            Me.ReportPropertyChanging("SAPM1")
            Me._SAPM1 = StructuralObject.SetValidValue(value, "SAPM1")
            Me.ReportPropertyChanged("SAPM1")
        End Set
    End Property
    Private _SAPM1 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM2() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM2
        End Get
        Set
            Me.ReportPropertyChanging("SAPM2")
            Me._SAPM2 = StructuralObject.SetValidValue(value, "SAPM2")
            Me.ReportPropertyChanged("SAPM2")
        End Set
    End Property
    Private _SAPM2 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM3() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM3
        End Get
        Set
            Me.ReportPropertyChanging("SAPM3")
            Me._SAPM3 = StructuralObject.SetValidValue(value, "SAPM3")
            Me.ReportPropertyChanged("SAPM3")
        End Set
    End Property
    Private _SAPM3 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM4() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM4
        End Get
        Set
            Me.ReportPropertyChanging("SAPM4")
            Me._SAPM4 = StructuralObject.SetValidValue(value, "SAPM4")
            Me.ReportPropertyChanged("SAPM4")
        End Set
    End Property
    Private _SAPM4 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM5() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM5
        End Get
        Set
            Me.ReportPropertyChanging("SAPM5")
            Me._SAPM5 = StructuralObject.SetValidValue(value, "SAPM5")
            Me.ReportPropertyChanged("SAPM5")
        End Set
    End Property
    Private _SAPM5 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM6() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM6
        End Get
        Set
            Me.ReportPropertyChanging("SAPM6")
            Me._SAPM6 = StructuralObject.SetValidValue(value, "SAPM6")
            Me.ReportPropertyChanged("SAPM6")
        End Set
    End Property
    Private _SAPM6 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM7() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM7
        End Get
        Set
            Me.ReportPropertyChanging("SAPM7")
            Me._SAPM7 = StructuralObject.SetValidValue(value, "SAPM7")
            Me.ReportPropertyChanged("SAPM7")
        End Set
    End Property
    Private _SAPM7 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM8() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM8
        End Get
        Set
            Me.ReportPropertyChanging("SAPM8")
            Me._SAPM8 = StructuralObject.SetValidValue(value, "SAPM8")
            Me.ReportPropertyChanged("SAPM8")
        End Set
    End Property
    Private _SAPM8 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM9() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM9
        End Get
        Set
            Me.ReportPropertyChanging("SAPM9")
            Me._SAPM9 = StructuralObject.SetValidValue(value, "SAPM9")
            Me.ReportPropertyChanged("SAPM9")
        End Set
    End Property
    Private _SAPM9 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM10() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM10
        End Get
        Set
            Me.ReportPropertyChanging("SAPM10")
            Me._SAPM10 = StructuralObject.SetValidValue(value, "SAPM10")
            Me.ReportPropertyChanged("SAPM10")
        End Set
    End Property
    Private _SAPM10 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM11() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM11
        End Get
        Set
            Me.ReportPropertyChanging("SAPM11")
            Me._SAPM11 = StructuralObject.SetValidValue(value, "SAPM11")
            Me.ReportPropertyChanged("SAPM11")
        End Set
    End Property
    Private _SAPM11 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM12() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM12
        End Get
        Set
            Me.ReportPropertyChanging("SAPM12")
            Me._SAPM12 = StructuralObject.SetValidValue(value, "SAPM12")
            Me.ReportPropertyChanged("SAPM12")
        End Set
    End Property
    Private _SAPM12 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM13() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM13
        End Get
        Set
            Me.ReportPropertyChanging("SAPM13")
            Me._SAPM13 = StructuralObject.SetValidValue(value, "SAPM13")
            Me.ReportPropertyChanged("SAPM13")
        End Set
    End Property
    Private _SAPM13 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM14() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM14
        End Get
        Set
            Me.ReportPropertyChanging("SAPM14")
            Me._SAPM14 = StructuralObject.SetValidValue(value, "SAPM14")
            Me.ReportPropertyChanged("SAPM14")
        End Set
    End Property
    Private _SAPM14 As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property SAPM15() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SAPM15
        End Get
        Set
            Me.ReportPropertyChanging("SAPM15")
            Me._SAPM15 = StructuralObject.SetValidValue(value, "SAPM15")
            Me.ReportPropertyChanged("SAPM15")
        End Set
    End Property
    Private _SAPM15 As Global.System.Nullable(Of Decimal)
    
    ''' <summary>
    ''' Date part of the composite key. Date is a value type, so an unset value is DateTime.MinValue
    ''' rather than Nothing; CreateOTOTSALE sets it explicitly.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  
     DataMemberAttribute()>  _
    Public Property COLLECT_DATE() As Date
        Get
            Return Me._COLLECT_DATE
        End Get
        Set
            ' The <> comparison on Date compares full ticks, so 10:00:00 and 10:00:01 on the same
            ' day count as different values and are reported as a key change.
            If (Me._COLLECT_DATE <> value) Then
                Me.ReportPropertyChanging("COLLECT_DATE")
                Me._COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                Me.ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    Private _COLLECT_DATE As Date
    
    ''' <summary>
    ''' Third key part, set through the same guarded setter as OPID.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  
     DataMemberAttribute()>  _
    Public Property NETID() As Integer
        Get
            Return Me._NETID
        End Get
        Set
            If (Me._NETID <> value) Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Integer
    
    #End Region
    #Region " Navigation Properties "
    
    ''' <summary>
    ''' Navigation to the related OPR entity. DataMember includes it in data-contract serialization,
    ''' where IsReference:=True on the class keeps shared or cyclic references intact. XmlIgnore and
    ''' SoapIgnore leave it out of XML and SOAP serialization.
    ''' </summary>
    <DataMemberAttribute(),  
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OPR_OTOTSALES", "OPR"),  
     XmlIgnoreAttribute(),  
     SoapIgnoreAttribute()>  _
    Public Property OPR() As OPR
        Get
            ' Looks up the EntityReference for the OPR role of OPR_OTOTSALES on every call and
            ' returns its Value, which is Nothing when no OPR is related.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of OPR)("ZALVIRIOModel.OPR_OTOTSALES", "OPR").Value
        End Get
        Set
            ' Assigning through Value relates this entity to the given OPR; assigning Nothing
            ' removes the relationship.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of OPR)("ZALVIRIOModel.OPR_OTOTSALES", "OPR").Value = value
        End Set
    End Property
    
    ''' <summary>
    ''' Exposes the EntityReference itself so callers can load or inspect it; Browsable(false) hides
    ''' it from designer property grids.
    ''' </summary>
    <global.System.ComponentModel.BrowsableAttribute(false),  
     DataMemberAttribute()>  _
    Public Property OPRReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of OPR)
        Get
            ' Returns the manager's own EntityReference, so calling Load on it makes the loaded
            ' OPR visible through the OPR property above.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of OPR)("ZALVIRIOModel.OPR_OTOTSALES", "OPR")
        End Get
        Set
            ' A Nothing assignment is ignored and the existing reference stays in place; this
            ' setter can install a reference but cannot remove one.
            If (Not (value) Is Nothing) Then
                ' InitializeRelatedReference attaches a supplied EntityReference, such as one
                ' produced by data-contract deserialization, to this entity's relationship
                ' manager.
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of OPR)("ZALVIRIOModel.OPR_OTOTSALES", "OPR", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Follows the same pattern as OPR, under relationship OTOTSALES__NETWORK with role NETWORK.
    ''' </summary>
    <DataMemberAttribute(),  
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OTOTSALES__NETWORK", "NETWORK"),  
     XmlIgnoreAttribute(),  
     SoapIgnoreAttribute()>  _
    Public Property NETWORK() As NETWORK
        Get
            ' Value is Nothing when no NETWORK is related to this entity.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.OTOTSALES__NETWORK", "NETWORK").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.OTOTSALES__NETWORK", "NETWORK").Value = value
        End Set
    End Property
    
    <global.System.ComponentModel.BrowsableAttribute(false),  
     DataMemberAttribute()>  _
    Public Property NETWORKReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of NETWORK)
        Get
            ' Same lookup as the NETWORK getter but without taking Value, so the reference can be
            ' loaded or its EntityKey inspected before the related entity is fetched.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.OTOTSALES__NETWORK", "NETWORK")
        End Get
        Set
            ' Same rule as OPRReference: Nothing leaves the current reference untouched.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.OTOTSALES__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The PAYMENT_TYPE_SALES role lives under relationship OPR_OTOTSALES1. The string must match
    ''' that name exactly, even though it shares its prefix with the OPR association above.
    ''' </summary>
    <DataMemberAttribute(),  
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OPR_OTOTSALES1", "PAYMENT_TYPE_SALES"),  
     XmlIgnoreAttribute(),  
     SoapIgnoreAttribute()>  _
    Public Property PAYMENT_TYPE_SALES() As PAYMENT_TYPE_SALES
        Get
            ' Each access repeats the lookup by name, so the result reflects the relationship's
            ' current state.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.OPR_OTOTSALES1", "PAYMENT_TYPE_SALES").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.OPR_OTOTSALES1", "PAYMENT_TYPE_SALES").Value = value
        End Set
    End Property
    
    <global.System.ComponentModel.BrowsableAttribute(false),  
     DataMemberAttribute()>  _
    Public Property PAYMENT_TYPE_SALESReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of PAYMENT_TYPE_SALES)
        Get
            ' Returns the PAYMENT_TYPE_SALES reference for loading or inspection, as the other
            ' Reference properties do.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.OPR_OTOTSALES1", "PAYMENT_TYPE_SALES")
        End Get
        Set
            ' As with the other reference setters, Nothing is ignored rather than clearing the
            ' relationship.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.OPR_OTOTSALES1", "PAYMENT_TYPE_SALES", value)
            End If
        End Set
    End Property
    
    #End Region
    
End Class
