' Maps one row as an Entity Framework entity whose key is the pair ID and ROLE. The factory builds
' an instance and assigns both key parts. Each setter reports the change to the change tracker
' before and after it stores the value. ROLE1 and ROLE1Reference reach the related ROLE entity
' through the relationship manager, with the same association and end names in every call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization



<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="SECURED_FUNCTIONS_IN_ROLE")>  _
<Serializable()>  _
<DataContractAttribute(IsReference:=true)>  _
Public Class SECURED_FUNCTIONS_IN_ROLE
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new SECURED_FUNCTIONS_IN_ROLE object.
    '''</summary>
    '''<param name="id">Initial value of the ID property.</param>
    '''<param name="rOLE">Initial value of the ROLE property.</param>
    Public Shared Function CreateSECURED_FUNCTIONS_IN_ROLE(id As Integer, rOLE As String) As SECURED_FUNCTIONS_IN_ROLE
        Dim newFunctionInRole As SECURED_FUNCTIONS_IN_ROLE = New SECURED_FUNCTIONS_IN_ROLE()
        newFunctionInRole.ID = id
        newFunctionInRole.ROLE = rOLE
        Return newFunctionInRole
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set
            ' Assigning the value the key already holds reports nothing. For example, the factory
            ' called with id 0 leaves _ID at its default 0 and raises no change notification.
            If (Me._ID <> value) Then
                Me.ReportPropertyChanging("ID")
                Me._ID = StructuralObject.SetValidValue(value, "ID")
                Me.ReportPropertyChanged("ID")
            End If
        End Set
    End Property
    Private _ID As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property ROLE() As String
        Get
            Return Me._ROLE
        End Get
        Set
            ' VB string comparison treats Nothing and "" as equal. So assigning "" while _ROLE is
            ' still Nothing skips the whole setter, and the field stays Nothing.
            If (Me._ROLE <> value) Then
                Me.ReportPropertyChanging("ROLE")
                ' False marks the column non-nullable, so SetValidValue throws a
                ' ConstraintException for Nothing. For example, "abc" changed to Nothing passes
                ' the guard and then throws here.
                Me._ROLE = StructuralObject.SetValidValue(value, false, "ROLE")
                Me.ReportPropertyChanged("ROLE")
            End If
        End Set
    End Property
    Private _ROLE As String
    
    #End Region
    
    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_SECURED_FUNCTIONS_IN_ROLE_ROLE", "ROLE")>  _
    Public Property ROLE1() As ROLE
        Get
            ' Reads the Value of the same EntityReference that ROLE1Reference returns. The
            ' association and end strings must match the model, or the relationship manager throws
            ' at run time.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of ROLE)("ZALVIRIOModel.FK_SECURED_FUNCTIONS_IN_ROLE_ROLE", "ROLE").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of ROLE)("ZALVIRIOModel.FK_SECURED_FUNCTIONS_IN_ROLE_ROLE", "ROLE").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property ROLE1Reference() As EntityReference(Of ROLE)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of ROLE)("ZALVIRIOModel.FK_SECURED_FUNCTIONS_IN_ROLE_ROLE", "ROLE")
        End Get
        Set
            ' A Nothing assignment is ignored and the current reference stays. Any other reference
            ' object is attached through InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of ROLE)("ZALVIRIOModel.FK_SECURED_FUNCTIONS_IN_ROLE_ROLE", "ROLE", value)
            End If
        End Set
    End Property
    
    #End Region
    
End Class
