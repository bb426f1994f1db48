' Maps a totals row as an Entity Framework entity with a three-part key: COLLECT_DATE, TXID and
' NETID, all set by the factory. TR, SA and SAG are nullable decimals that start at 0 rather than
' Nothing. Each setter notifies the change tracker before and after it writes, and only the key
' setters skip the notification when the value is unchanged. TAX uses the association shared with
' TAX.TAXTOTs. Two NETWORK references use two separate associations, and each has a matching
' Reference property for the underlying EntityReference.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization



<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="TAXTOT")>  _
<Serializable()>  _
<DataContractAttribute(IsReference:=true)>  _
Public Class TAXTOT
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new TAXTOT object.
    '''</summary>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    '''<param name="tXID">Initial value of the TXID property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreateTAXTOT(cOLLECT_DATE As Date, tXID As Integer, nETID As Integer) As TAXTOT
        Dim newTaxTotal As TAXTOT = New TAXTOT()
        ' All three key parts are assigned here. Two totals with the same date, TXID and NETID
        ' would have the same entity key.
        newTaxTotal.COLLECT_DATE = cOLLECT_DATE
        newTaxTotal.TXID = tXID
        newTaxTotal.NETID = nETID
        Return newTaxTotal
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property COLLECT_DATE() As Date
        Get
            Return Me._COLLECT_DATE
        End Get
        Set
            ' A new Date field holds Date.MinValue. Passing that value to the factory fails this
            ' guard and reports no change.
            If (Me._COLLECT_DATE <> value) Then
                Me.ReportPropertyChanging("COLLECT_DATE")
                Me._COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                Me.ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    Private _COLLECT_DATE As Date
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property TXID() As Integer
        Get
            Return Me._TXID
        End Get
        Set
            ' Same guard as COLLECT_DATE. Passing 0 to the factory leaves the field at 0 without a
            ' notification.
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
    Public Property TR() As Nullable(Of Decimal)
        Get
            Return Me._TR
        End Get
        Set
            Me.ReportPropertyChanging("TR")
            ' For a nullable Decimal, SetValidValue returns the value unchanged. Assigning Nothing
            ' is accepted and clears the starting 0.
            Me._TR = StructuralObject.SetValidValue(value, "TR")
            Me.ReportPropertyChanged("TR")
        End Set
    End Property
    ''' <summary>
    ''' Starts at 0D, so a new TAXTOT reads TR = 0 until something assigns Nothing or another
    ''' amount. SA and SAG below follow the same rule.
    ''' </summary>
    Private _TR As Nullable(Of Decimal) = 0D
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
    Public Property SA() As Nullable(Of Decimal)
        Get
            Return Me._SA
        End Get
        Set
            Me.ReportPropertyChanging("SA")
            ' No guard here, so even assigning the current amount reports a change.
            Me._SA = StructuralObject.SetValidValue(value, "SA")
            Me.ReportPropertyChanged("SA")
        End Set
    End Property
    Private _SA As Nullable(Of Decimal) = 0D
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <DataMemberAttribute()>  _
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
    Private _SAG As Nullable(Of Decimal) = 0D
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property NETID() As Integer
        Get
            Return Me._NETID
        End Get
        Set
            ' NETID is a key part, so its setter keeps the same-value guard. Assigning its current
            ' value reports nothing.
            If (Me._NETID <> value) Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Integer
    
    #End Region
    
    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TAX_TAXTOT", "TAX")>  _
    Public Property TAX() As TAX
        Get
            ' Returns Nothing when the reference holds no TAX entity.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of TAX)("ZALVIRIOModel.TAX_TAXTOT", "TAX").Value
        End Get
        Set
            ' Assigning a TAX also puts this row in that TAX's TAXTOTs collection, because both
            ' properties name the TAX_TAXTOT association.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of TAX)("ZALVIRIOModel.TAX_TAXTOT", "TAX").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property TAXReference() As EntityReference(Of TAX)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of TAX)("ZALVIRIOModel.TAX_TAXTOT", "TAX")
        End Get
        Set
            ' Ignoring Nothing keeps the current reference object. Anything else goes to
            ' InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of TAX)("ZALVIRIOModel.TAX_TAXTOT", "TAX", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TAXTOT__NETWORK", "NETWORK")>  _
    Public Property NETWORK() As NETWORK
        Get
            ' TAXTOT__NETWORK and TAXTOT__NETWORK1 are different associations to the NETWORK type.
            ' NETWORK and NETWORK_1 can therefore point at two different NETWORK rows, and each is
            ' tracked on its own.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TAXTOT__NETWORK", "NETWORK").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TAXTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TAXTOT__NETWORK", "NETWORK")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.TAXTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TAXTOT__NETWORK1", "NETWORK")>  _
    Public Property NETWORK_1() As NETWORK
        Get
            ' Only the association name differs from the NETWORK property. Exchanging the two
            ' strings would swap which relationship each property reads and writes.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TAXTOT__NETWORK1", "NETWORK").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TAXTOT__NETWORK1", "NETWORK").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property NETWORK_1Reference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TAXTOT__NETWORK1", "NETWORK")
        End Get
        Set
            ' Follows the same Nothing rule as NETWORKReference, but for the TAXTOT__NETWORK1
            ' association.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.TAXTOT__NETWORK1", "NETWORK", value)
            End If
        End Set
    End Property
    
    #End Region
    
End Class
