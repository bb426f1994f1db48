' Maps the ACTOT entity of the ZALVIRIOModel conceptual model onto an Entity Framework
' EntityObject, keyed by COLLECT_DATE, NETID and ACID together. Every scalar setter wraps its
' field write in ReportPropertyChanging and ReportPropertyChanged, so the object context's change
' tracker and any PropertyChanged listeners see the edit. The three key setters skip both calls
' when the value is unchanged. CreateACTOT fills the key through those same setters. NETWORK and
' NETWORKReference reach the related NETWORK row through the relationship manager rather than a
' stored field.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="ACTOT")>
<Serializable()>
<DataContract(IsReference:=True)>
Public Partial Class ACTOT
    Inherits EntityObject
#Region "Factory Method"

    ''' <summary>
    ''' Create a new ACTOT object.
    ''' </summary>
    ''' <param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    ''' <param name="nETID">Initial value of the NETID property.</param>
    ''' <param name="aCID">Initial value of the ACID property.</param>
    Public Overloads Shared Function CreateACTOT(cOLLECT_DATE As Date, nETID As Int32, aCID As String) As ACTOT
        ' Assigning through the properties rather than the fields runs each setter's check, so a
        ' Nothing aCID fails here just as a direct assignment would. ACN, VAL and ABAL keep their
        ' field defaults.
        Dim _ACTOT As New ACTOT()
        _ACTOT.COLLECT_DATE = cOLLECT_DATE
        _ACTOT.NETID = nETID
        _ACTOT.ACID = aCID
        Return _ACTOT
    End Function

#End Region
#Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property COLLECT_DATE() As Date
        Get
            Return _COLLECT_DATE
        End Get
        Set(ByVal value As Date)
            ' Only a different date triggers notification. On a new instance the field holds
            ' Date's default, so assigning that same default raises nothing.
            If _COLLECT_DATE <> value Then
                ReportPropertyChanging("COLLECT_DATE")
                _COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    Private _COLLECT_DATE As Date

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property NETID() As Int32
        Get
            Return _NETID
        End Get
        Set(ByVal value As Int32)
            If _NETID <> value Then
                ReportPropertyChanging("NETID")
                _NETID = StructuralObject.SetValidValue(value, "NETID")
                ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Int32

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property ACID() As String
        Get
            Return _ACID
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so String.Equals is used. While
            ' ACID is still Nothing, the block always runs, so the non-null check applies.
            If _ACID Is Nothing OrElse Not String.Equals(_ACID, value) Then
                ReportPropertyChanging("ACID")
                ' Example: with ACID already "A7", assigning "A7" skips this block. Assigning
                ' Nothing reaches it because String.Equals("A7", Nothing) is False, and the False
                ' nullability argument then rejects it.
                _ACID = StructuralObject.SetValidValue(value, False, "ACID")
                ReportPropertyChanged("ACID")
            End If
        End Set
    End Property
    Private _ACID As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property ACN() As String
        Get
            Return _ACN
        End Get
        Set(ByVal value As String)
            ' Non-key setters have no equality guard, so assigning the value already held still
            ' raises both notifications.
            ReportPropertyChanging("ACN")
            ' True marks ACN as nullable, so Nothing is accepted here, unlike for ACID.
            _ACN = StructuralObject.SetValidValue(value, True, "ACN")
            ReportPropertyChanged("ACN")
        End Set
    End Property
    Private _ACN As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property VAL() As Nullable(Of Decimal)
        Get
            Return _VAL
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ReportPropertyChanging("VAL")
            _VAL = StructuralObject.SetValidValue(value, "VAL")
            ReportPropertyChanged("VAL")
        End Set
    End Property
    ''' <summary>
    ''' The initializer makes a new ACTOT report VAL as 0 rather than Nothing until a value is
    ''' assigned; ABAL starts the same way.
    ''' </summary>
    Private _VAL As Nullable(Of Decimal) = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property ABAL() As Nullable(Of Decimal)
        Get
            Return _ABAL
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ReportPropertyChanging("ABAL")
            _ABAL = StructuralObject.SetValidValue(value, "ABAL")
            ReportPropertyChanged("ABAL")
        End Set
    End Property
    Private _ABAL As Nullable(Of Decimal) = 0

#End Region
#Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnore()>
    <SoapIgnore()>
    <DataMember()>
    <EdmRelationshipNavigationProperty("ZALVIRIOModel", "ACTOT__NETWORK", "NETWORK")>
    Public Property NETWORK() As NETWORK
        Get
            ' Each read goes through the relationship manager. Value is the NETWORK attached
            ' through the ACTOT__NETWORK association, or Nothing when none is related or loaded.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.
                GetRelatedReference(Of NETWORK)("ZALVIRIOModel.ACTOT__NETWORK", "NETWORK").Value
        End Get
        Set(ByVal value As NETWORK)
            ' Setting Value re-points the association to the given NETWORK, or removes the link
            ' when Nothing is given.
            CType(Me, IEntityWithRelationships).RelationshipManager.
                GetRelatedReference(Of NETWORK)("ZALVIRIOModel.ACTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the EntityReference object itself, which callers use to load or inspect the
    ''' relationship. Browsable(False) hides it from designers and property grids.
    ''' </summary>
    <Browsable(False)>
    <DataMember()>
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.ACTOT__NETWORK", "NETWORK")
        End Get
        Set(ByVal value As EntityReference(Of NETWORK))
            ' A Nothing assignment is ignored and the existing reference stays in place; only a
            ' real reference is passed to InitializeRelatedReference.
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.ACTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property

#End Region
End Class
