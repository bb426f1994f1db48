' Maps a tax row as an Entity Framework entity keyed on the Integer TXID, with optional DESC text.
' CreateTAX sets only the key, and the setters report each change to the change tracker around the
' write. TAXTOTs exposes the TAXTOT rows at the other end of the TAX_TAXTOT association. The
' TAXTOT side of that association appears as the TAX reference on TAXTOT.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization



<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="TAX")>  _
<Serializable()>  _
<DataContractAttribute(IsReference:=true)>  _
Public Class TAX
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new TAX object.
    '''</summary>
    '''<param name="tXID">Initial value of the TXID property.</param>
    Public Shared Function CreateTAX(tXID As Integer) As TAX
        Dim newTax As TAX = New TAX()
        newTax.TXID = tXID
        Return newTax
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property TXID() As Integer
        Get
            Return Me._TXID
        End Get
        Set
            ' Same-value guard: CreateTAX(0) leaves _TXID at its default 0 and raises no
            ' notifications.
            If (Me._TXID <> value) Then
                Me.ReportPropertyChanging("TXID")
                Me._TXID = StructuralObject.SetValidValue(value, "TXID")
                Me.ReportPropertyChanged("TXID")
            End If
        End Set
    End Property
    Private _TXID As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property DESC() As String
        Get
            Return Me._DESC
        End Get
        Set
            Me.ReportPropertyChanging("DESC")
            ' True accepts Nothing. There is no equality guard, so every assignment reports a
            ' change even when DESC keeps its text.
            Me._DESC = StructuralObject.SetValidValue(value, true, "DESC")
            Me.ReportPropertyChanged("DESC")
        End Set
    End Property
    Private _DESC As String
    
    #End Region
    
    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TAX_TAXTOT", "TAXTOT")>  _
    Public Property TAXTOTs() As EntityCollection(Of TAXTOT)
        Get
            ' Names the same association as TAXTOT.TAX. Adding a TAXTOT here and setting that
            ' TAXTOT's TAX to this object describe one relationship, and each side reflects the
            ' other.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of TAXTOT)("ZALVIRIOModel.TAX_TAXTOT", "TAXTOT")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                ' Nothing leaves the existing collection in place. Any other collection is
                ' attached through InitializeRelatedCollection.
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of TAXTOT)("ZALVIRIOModel.TAX_TAXTOT", "TAXTOT", value)
            End If
        End Set
    End Property
    
    #End Region
    
End Class
