' Maps a store row as an Entity Framework entity keyed on a Long ID. It has a required NAME, a
' non-nullable BAND number and optional contact and address strings. The factory fills only ID and
' NAME, so every other column keeps its field default until something assigns it. Each setter
' brackets its write with change-tracking notifications and passes the value through
' SetValidValue, whose nullability flag matches the column attribute. NETWORKs exposes the related
' NETWORK rows through the relationship manager.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization



<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="STORE")>  _
<Serializable()>  _
<DataContractAttribute(IsReference:=true)>  _
Public Class STORE
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new STORE object.
    '''</summary>
    '''<param name="id">Initial value of the ID property.</param>
    '''<param name="nAME">Initial value of the NAME property.</param>
    Public Shared Function CreateSTORE(id As Long, nAME As String) As STORE
        Dim newStore As STORE = New STORE()
        newStore.ID = id
        newStore.NAME = nAME
        Return newStore
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property ID() As Long
        Get
            Return Me._ID
        End Get
        Set
            ' Only the key setter compares before it reports. Reassigning the same ID leaves the
            ' entity's change state untouched.
            If (Me._ID <> value) Then
                Me.ReportPropertyChanging("ID")
                Me._ID = StructuralObject.SetValidValue(value, "ID")
                Me.ReportPropertyChanged("ID")
            End If
        End Set
    End Property
    Private _ID As Long
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property NAME() As String
        Get
            Return Me._NAME
        End Get
        Set
            ' Non-key setters have no equality check. Assigning the same text again still reports
            ' a change, so the tracker can mark NAME as modified.
            Me.ReportPropertyChanging("NAME")
            ' False makes SetValidValue throw a ConstraintException for Nothing. CreateSTORE with
            ' nAME set to Nothing therefore throws after ID has already been set on the new
            ' object, and no object is returned.
            Me._NAME = StructuralObject.SetValidValue(value, false, "NAME")
            Me.ReportPropertyChanged("NAME")
        End Set
    End Property
    Private _NAME As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property TEL() As String
        Get
            Return Me._TEL
        End Get
        Set
            Me.ReportPropertyChanging("TEL")
            ' True lets Nothing through, matching IsNullable:=true. FAX, EMAIL, CONTACT_NAME, the
            ' four address lines and POSTCODE follow the same pattern.
            Me._TEL = StructuralObject.SetValidValue(value, true, "TEL")
            Me.ReportPropertyChanged("TEL")
        End Set
    End Property
    Private _TEL As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property FAX() As String
        Get
            Return Me._FAX
        End Get
        Set
            Me.ReportPropertyChanging("FAX")
            Me._FAX = StructuralObject.SetValidValue(value, true, "FAX")
            Me.ReportPropertyChanged("FAX")
        End Set
    End Property
    Private _FAX As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property EMAIL() As String
        Get
            Return Me._EMAIL
        End Get
        Set
            Me.ReportPropertyChanging("EMAIL")
            Me._EMAIL = StructuralObject.SetValidValue(value, true, "EMAIL")
            Me.ReportPropertyChanged("EMAIL")
        End Set
    End Property
    Private _EMAIL As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property BAND() As Integer
        Get
            Return Me._BAND
        End Get
        Set
            Me.ReportPropertyChanging("BAND")
            ' For an Integer, this overload returns the value as given, so any Integer, negatives
            ' included, is stored. The type itself keeps the column from holding Nothing.
            Me._BAND = StructuralObject.SetValidValue(value, "BAND")
            Me.ReportPropertyChanged("BAND")
        End Set
    End Property
    ''' <summary>
    ''' Starts at 0 because CreateSTORE does not assign BAND. A store built only by the factory
    ''' carries BAND = 0.
    ''' </summary>
    Private _BAND As Integer = 0
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property CONTACT_NAME() As String
        Get
            Return Me._CONTACT_NAME
        End Get
        Set
            Me.ReportPropertyChanging("CONTACT_NAME")
            Me._CONTACT_NAME = StructuralObject.SetValidValue(value, true, "CONTACT_NAME")
            Me.ReportPropertyChanged("CONTACT_NAME")
        End Set
    End Property
    Private _CONTACT_NAME As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property ADDRESS_LINE_1() As String
        Get
            Return Me._ADDRESS_LINE_1
        End Get
        Set
            Me.ReportPropertyChanging("ADDRESS_LINE_1")
            ' With nullability true, SetValidValue neither checks nor changes the text. An empty
            ' string and Nothing are both stored exactly as given.
            Me._ADDRESS_LINE_1 = StructuralObject.SetValidValue(value, true, "ADDRESS_LINE_1")
            Me.ReportPropertyChanged("ADDRESS_LINE_1")
        End Set
    End Property
    Private _ADDRESS_LINE_1 As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property ADDRESS_LINE_2() As String
        Get
            Return Me._ADDRESS_LINE_2
        End Get
        Set
            Me.ReportPropertyChanging("ADDRESS_LINE_2")
            Me._ADDRESS_LINE_2 = StructuralObject.SetValidValue(value, true, "ADDRESS_LINE_2")
            Me.ReportPropertyChanged("ADDRESS_LINE_2")
        End Set
    End Property
    Private _ADDRESS_LINE_2 As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property ADDRESS_LINE_3() As String
        Get
            Return Me._ADDRESS_LINE_3
        End Get
        Set
            Me.ReportPropertyChanging("ADDRESS_LINE_3")
            Me._ADDRESS_LINE_3 = StructuralObject.SetValidValue(value, true, "ADDRESS_LINE_3")
            Me.ReportPropertyChanged("ADDRESS_LINE_3")
        End Set
    End Property
    Private _ADDRESS_LINE_3 As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property ADDRESS_LINE_4() As String
        Get
            Return Me._ADDRESS_LINE_4
        End Get
        Set
            Me.ReportPropertyChanging("ADDRESS_LINE_4")
            Me._ADDRESS_LINE_4 = StructuralObject.SetValidValue(value, true, "ADDRESS_LINE_4")
            Me.ReportPropertyChanged("ADDRESS_LINE_4")
        End Set
    End Property
    Private _ADDRESS_LINE_4 As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property POSTCODE() As String
        Get
            Return Me._POSTCODE
        End Get
        Set
            Me.ReportPropertyChanging("POSTCODE")
            ' No format or length check happens here. Any string or Nothing reaches the field
            ' unchanged.
            Me._POSTCODE = StructuralObject.SetValidValue(value, true, "POSTCODE")
            Me.ReportPropertyChanged("POSTCODE")
        End Set
    End Property
    Private _POSTCODE As String
    
    #End Region
    
    #Region "Navigation Properties"
    
    ''' <summary>
    ''' XmlIgnore and SoapIgnore keep the XML and SOAP serializers from following the link into
    ''' related rows. DataMember lets the data contract serializer include them. IsReference:=true
    ''' on the class writes a shared object once and refers back to it, instead of repeating it.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_NETWORK_STORE", "NETWORK")>  _
    Public Property NETWORKs() As EntityCollection(Of NETWORK)
        Get
            ' Returns the collection the relationship manager holds for this association, creating
            ' it on first access. Adding a NETWORK to it relates that NETWORK to this store.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of NETWORK)("ZALVIRIOModel.FK_NETWORK_STORE", "NETWORK")
        End Get
        Set
            ' Nothing is ignored, so the current collection stays. A non-Nothing collection, such
            ' as one rebuilt by deserialization, is attached through InitializeRelatedCollection.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of NETWORK)("ZALVIRIOModel.FK_NETWORK_STORE", "NETWORK", value)
            End If
        End Set
    End Property
    
    #End Region
    
End Class
