' Maps one row of the ROLE table in the ZALVIRIOModel entity model onto an Entity Framework entity
' keyed by a text ID. Its only other members are navigation collections kept by the relationship
' manager: the USER entities linked through the USER_IN_ROLE association, and the
' SECURED_FUNCTIONS_IN_ROLE rows linked through FK_SECURED_FUNCTIONS_IN_ROLE_ROLE. A role
' therefore gets its members and its secured functions through those collections rather than
' through fields of its own.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="ROLE"), Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class ROLE
    Inherits EntityObject
#Region "Factory Method"

    '''<summary>
    ''' Create a new ROLE object.
    '''</summary>
    '''<param name="id">Initial value of the ID property.</param>
    Public Shared Function CreateROLE(id As String) As ROLE
        ' The ID must not be Nothing, since the setter passes it to SetValidValue marked
        ' non-nullable.
        Dim newROLE As New ROLE()
        newROLE.ID = id
        Return newROLE
    End Function

#End Region
#Region "Primitive Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(value As String)
            ' The comparison uses Visual Basic string rules, so a value equal to the current ID
            ' skips both notifications and the validation call.
            If _ID <> value Then
                ReportPropertyChanging("ID")
                ' False marks the column as non-nullable, so assigning Nothing over an existing ID
                ' fails in SetValidValue instead of being stored.
                _ID = StructuralObject.SetValidValue(value, False, "ID")
                ReportPropertyChanged("ID")
            End If
        End Set
    End Property
    Private _ID As String

#End Region
#Region "Navigation Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(), SoapIgnore()> _
    <DataMember(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "USER_IN_ROLE", "USER")> _
    Public Property USERs() As EntityCollection(Of USER)
        Get
            ' The same USER_IN_ROLE association name appears from both ends, so a user added here
            ' is linked to this role through that single association.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of USER)("ZALVIRIOModel.USER_IN_ROLE", "USER")
        End Get
        Set(value As EntityCollection(Of USER))
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of USER)("ZALVIRIOModel.USER_IN_ROLE", "USER", value)
            End If
        End Set
    End Property

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(), SoapIgnore()> _
    <DataMember(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_SECURED_FUNCTIONS_IN_ROLE_ROLE", "SECURED_FUNCTIONS_IN_ROLE")> _
    Public Property SECURED_FUNCTIONS_IN_ROLE() As EntityCollection(Of SECURED_FUNCTIONS_IN_ROLE)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of SECURED_FUNCTIONS_IN_ROLE)("ZALVIRIOModel.FK_SECURED_FUNCTIONS_IN_ROLE_ROLE", "SECURED_FUNCTIONS_IN_ROLE")
        End Get
        Set(value As EntityCollection(Of SECURED_FUNCTIONS_IN_ROLE))
            ' As with USERs, a Nothing value leaves the current collection in place; only a
            ' non-Nothing collection is installed.
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of SECURED_FUNCTIONS_IN_ROLE)("ZALVIRIOModel.FK_SECURED_FUNCTIONS_IN_ROLE_ROLE", "SECURED_FUNCTIONS_IN_ROLE", value)
            End If
        End Set
    End Property

#End Region
End Class
