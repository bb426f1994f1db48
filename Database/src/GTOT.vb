' Maps one Entity Framework entity. It is keyed by a date and an integer, has thirty nullable
' numeric columns, and links to NETWORK through the GTOT__NETWORK association. Each scalar setter
' calls ReportPropertyChanging and ReportPropertyChanged around the field write so the
' ObjectContext change tracker sees the edit. The two key setters make those calls only when the
' value actually differs. The constructor starts every nullable column at zero and CreateGTOT then
' fills the keys, so new rows carry zeros rather than Nothing unless a caller clears them. The
' reference and navigation properties both go through the RelationshipManager with the same
' association and role names.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' One row of daily totals for one network. COLLECT_DATE and NETID together form the key. The
''' EdmEntityType namespace and name must match the ZALVIRIOModel conceptual model, or the context
''' cannot map this class.
''' </summary>
<EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="GTOT")>
<Serializable()>
<DataContract(IsReference:=True)>
Public Class GTOT
    Inherits EntityObject

    ''' <summary>
    ''' Backing field for a key column. The constructor sets only the nullable fields, so this keeps
    ''' Date's default value until CreateGTOT or a caller assigns it.
    ''' </summary>
    Private _COLLECT_DATE As Date
    ''' <summary>
    ''' Nullable backing fields like this one start at zero in the constructor, not Nothing. They
    ''' hold Nothing only when a caller or a loaded row assigns it.
    ''' </summary>
    Private _MRDA As Nullable(Of Decimal)
    Private _MRDC As Nullable(Of Integer)
    Private _NSC As Nullable(Of Integer)
    Private _OAG As Nullable(Of Decimal)
    Private _OC As Nullable(Of Integer)
    Private _SURC As Nullable(Of Decimal)
    Private _PPAG As Nullable(Of Decimal)
    Private _RC As Nullable(Of Integer)
    Private _RDSA As Nullable(Of Decimal)
    Private _RFA As Nullable(Of Decimal)
    Private _RFC As Nullable(Of Integer)
    Private _RA As Nullable(Of Decimal)
    Private _RTC As Nullable(Of Integer)
    Private _SA As Nullable(Of Decimal)
    Private _SAG As Nullable(Of Decimal)
    ''' <summary>
    ''' SATR0 through SATR9 are ten separate Decimal columns, each with its own property. No array
    ''' or index ties them together, so code that needs all ten must name each one.
    ''' </summary>
    Private _SATR0 As Nullable(Of Decimal)
    Private _SATR1 As Nullable(Of Decimal)
    Private _SATR2 As Nullable(Of Decimal)
    Private _SATR3 As Nullable(Of Decimal)
    Private _SATR4 As Nullable(Of Decimal)
    Private _SATR5 As Nullable(Of Decimal)
    Private _SATR6 As Nullable(Of Decimal)
    Private _SATR7 As Nullable(Of Decimal)
    Private _SATR8 As Nullable(Of Decimal)
    Private _SATR9 As Nullable(Of Decimal)
    Private _TCG As Nullable(Of Integer)
    Private _VA As Nullable(Of Decimal)
    Private _VC As Nullable(Of Integer)
    Private _CAG As Nullable(Of Decimal)
    ''' <summary>
    ''' Second key field. Like _COLLECT_DATE it is not touched by the constructor, so it starts at
    ''' 0.
    ''' </summary>
    Private _NETID As Integer
    Private _ROAL As Nullable(Of Decimal)

    ''' <summary>
    ''' EntityKeyProperty makes this column half of the composite key with NETID. IsNullable False
    ''' matches the non-nullable Date type.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property COLLECT_DATE As Date
        Get
            Return Me._COLLECT_DATE
        End Get
        Set(ByVal value As Date)
            ' Once an ObjectContext tracks the entity, ReportPropertyChanging on a key property
            ' throws. This guard keeps a reassignment of the same date from reaching it; assigning
            ' a different date to a tracked entity still fails.
            If (Me._COLLECT_DATE <> value) Then
                Me.ReportPropertyChanging("COLLECT_DATE")
                ' The value passes through the Entity Framework helper before storage. The name
                ' string must match the model's property name exactly.
                Me._COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                Me.ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsNullable True lets the column hold Nothing, and the Nullable(Of Decimal) type carries that
    ''' through to the class.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property MRDA As Nullable(Of Decimal)
        Get
            Return Me._MRDA
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Non-key setters have no equality check, so every assignment, even of the current
            ' value, raises both notifications. The change tracker uses the Changing call to
            ' capture the old value before the write and the Changed call after it, so the pair
            ' must bracket the field assignment.
            Me.ReportPropertyChanging("MRDA")
            Me._MRDA = StructuralObject.SetValidValue(value, "MRDA")
            Me.ReportPropertyChanged("MRDA")
        End Set
    End Property

    ''' <summary>
    ''' Integer columns such as this one use Nullable(Of Integer) and start at 0, while decimal
    ''' columns start at Decimal.Zero. Both kinds accept Nothing.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property MRDC As Nullable(Of Integer)
        Get
            Return Me._MRDC
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("MRDC")
            Me._MRDC = StructuralObject.SetValidValue(value, "MRDC")
            Me.ReportPropertyChanged("MRDC")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property NSC As Nullable(Of Integer)
        Get
            Return Me._NSC
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("NSC")
            Me._NSC = StructuralObject.SetValidValue(value, "NSC")
            Me.ReportPropertyChanged("NSC")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property OAG As Nullable(Of Decimal)
        Get
            Return Me._OAG
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("OAG")
            Me._OAG = StructuralObject.SetValidValue(value, "OAG")
            Me.ReportPropertyChanged("OAG")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property OC As Nullable(Of Integer)
        Get
            Return Me._OC
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("OC")
            Me._OC = StructuralObject.SetValidValue(value, "OC")
            Me.ReportPropertyChanged("OC")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SURC As Nullable(Of Decimal)
        Get
            Return Me._SURC
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SURC")
            Me._SURC = StructuralObject.SetValidValue(value, "SURC")
            Me.ReportPropertyChanged("SURC")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property PPAG As Nullable(Of Decimal)
        Get
            Return Me._PPAG
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("PPAG")
            Me._PPAG = StructuralObject.SetValidValue(value, "PPAG")
            Me.ReportPropertyChanged("PPAG")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property RC As Nullable(Of Integer)
        Get
            Return Me._RC
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("RC")
            Me._RC = StructuralObject.SetValidValue(value, "RC")
            Me.ReportPropertyChanged("RC")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property RDSA As Nullable(Of Decimal)
        Get
            Return Me._RDSA
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("RDSA")
            Me._RDSA = StructuralObject.SetValidValue(value, "RDSA")
            Me.ReportPropertyChanged("RDSA")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property RFA As Nullable(Of Decimal)
        Get
            Return Me._RFA
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("RFA")
            Me._RFA = StructuralObject.SetValidValue(value, "RFA")
            Me.ReportPropertyChanged("RFA")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property RFC As Nullable(Of Integer)
        Get
            Return Me._RFC
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("RFC")
            Me._RFC = StructuralObject.SetValidValue(value, "RFC")
            Me.ReportPropertyChanged("RFC")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property RA As Nullable(Of Decimal)
        Get
            Return Me._RA
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("RA")
            Me._RA = StructuralObject.SetValidValue(value, "RA")
            Me.ReportPropertyChanged("RA")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property RTC As Nullable(Of Integer)
        Get
            Return Me._RTC
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("RTC")
            Me._RTC = StructuralObject.SetValidValue(value, "RTC")
            Me.ReportPropertyChanged("RTC")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SA As Nullable(Of Decimal)
        Get
            Return Me._SA
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SA")
            Me._SA = StructuralObject.SetValidValue(value, "SA")
            Me.ReportPropertyChanged("SA")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SAG As Nullable(Of Decimal)
        Get
            Return Me._SAG
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SAG")
            Me._SAG = StructuralObject.SetValidValue(value, "SAG")
            Me.ReportPropertyChanged("SAG")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR0 As Nullable(Of Decimal)
        Get
            Return Me._SATR0
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR0")
            Me._SATR0 = StructuralObject.SetValidValue(value, "SATR0")
            Me.ReportPropertyChanged("SATR0")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR1 As Nullable(Of Decimal)
        Get
            Return Me._SATR1
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR1")
            Me._SATR1 = StructuralObject.SetValidValue(value, "SATR1")
            Me.ReportPropertyChanged("SATR1")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR2 As Nullable(Of Decimal)
        Get
            Return Me._SATR2
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR2")
            Me._SATR2 = StructuralObject.SetValidValue(value, "SATR2")
            Me.ReportPropertyChanged("SATR2")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR3 As Nullable(Of Decimal)
        Get
            Return Me._SATR3
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR3")
            Me._SATR3 = StructuralObject.SetValidValue(value, "SATR3")
            Me.ReportPropertyChanged("SATR3")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR4 As Nullable(Of Decimal)
        Get
            Return Me._SATR4
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR4")
            Me._SATR4 = StructuralObject.SetValidValue(value, "SATR4")
            Me.ReportPropertyChanged("SATR4")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR5 As Nullable(Of Decimal)
        Get
            Return Me._SATR5
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR5")
            Me._SATR5 = StructuralObject.SetValidValue(value, "SATR5")
            Me.ReportPropertyChanged("SATR5")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR6 As Nullable(Of Decimal)
        Get
            Return Me._SATR6
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR6")
            Me._SATR6 = StructuralObject.SetValidValue(value, "SATR6")
            Me.ReportPropertyChanged("SATR6")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR7 As Nullable(Of Decimal)
        Get
            Return Me._SATR7
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR7")
            Me._SATR7 = StructuralObject.SetValidValue(value, "SATR7")
            Me.ReportPropertyChanged("SATR7")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR8 As Nullable(Of Decimal)
        Get
            Return Me._SATR8
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR8")
            Me._SATR8 = StructuralObject.SetValidValue(value, "SATR8")
            Me.ReportPropertyChanged("SATR8")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property SATR9 As Nullable(Of Decimal)
        Get
            Return Me._SATR9
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("SATR9")
            Me._SATR9 = StructuralObject.SetValidValue(value, "SATR9")
            Me.ReportPropertyChanged("SATR9")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property TCG As Nullable(Of Integer)
        Get
            Return Me._TCG
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("TCG")
            Me._TCG = StructuralObject.SetValidValue(value, "TCG")
            Me.ReportPropertyChanged("TCG")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property VA As Nullable(Of Decimal)
        Get
            Return Me._VA
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("VA")
            Me._VA = StructuralObject.SetValidValue(value, "VA")
            Me.ReportPropertyChanged("VA")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property VC As Nullable(Of Integer)
        Get
            Return Me._VC
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("VC")
            Me._VC = StructuralObject.SetValidValue(value, "VC")
            Me.ReportPropertyChanged("VC")
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property CAG As Nullable(Of Decimal)
        Get
            Return Me._CAG
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("CAG")
            Me._CAG = StructuralObject.SetValidValue(value, "CAG")
            Me.ReportPropertyChanged("CAG")
        End Set
    End Property

    ''' <summary>
    ''' Same guarded pattern as COLLECT_DATE. On a new instance the field already holds 0, so
    ''' assigning 0 reports nothing.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property NETID As Integer
        Get
            Return Me._NETID
        End Get
        Set(ByVal value As Integer)
            ' Example: CreateGTOT(d, 0) skips both notifications here because _NETID is already 0,
            ' while CreateGTOT(d, 7) raises both.
            If (Me._NETID <> value) Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property ROAL As Nullable(Of Decimal)
        Get
            Return Me._ROAL
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("ROAL")
            Me._ROAL = StructuralObject.SetValidValue(value, "ROAL")
            Me.ReportPropertyChanged("ROAL")
        End Set
    End Property

    ''' <summary>
    ''' Browsable False hides the raw EntityReference from property grids and designers. DataMember
    ''' still includes the reference object in data contract serialization.
    ''' </summary>
    <BrowsableAttribute(False), DataMember()>
    Public Property NETWORKReference As EntityReference(Of NETWORK)
        Get
            ' The association name is namespace-qualified here, while the navigation attribute
            ' further down gives namespace and name separately. Both forms, and the role name
            ' NETWORK, must match the model or the lookup fails.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.GTOT__NETWORK", "NETWORK")
        End Get
        Set(ByVal value As EntityReference(Of NETWORK))
            ' A Nothing argument is ignored, leaving the current reference in place.
            ' InitializeRelatedReference is meant for attaching a reference to an entity that has
            ' none yet, such as after deserialization.
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.GTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore and SoapIgnore keep the related NETWORK out of XML and SOAP serialization, while
    ''' DataMember keeps it in data contract serialization. There, the class-level IsReference
    ''' setting lets a shared or cyclic reference be written once.
    ''' </summary>
    <XmlIgnore()>
    <SoapIgnore()>
    <DataMember()>
    <EdmRelationshipNavigationProperty("ZALVIRIOModel", "GTOT__NETWORK", "NETWORK")>
    Public Property NETWORK As NETWORK
        Get
            ' Returns Value of the same EntityReference that NETWORKReference exposes. It is
            ' therefore Nothing whenever the related row has not been loaded or attached, not only
            ' when none exists.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.GTOT__NETWORK", "NETWORK").Value
        End Get
        Set(ByVal value As NETWORK)
            ' Setting Value on the reference updates the relationship held by the
            ' RelationshipManager, and assigning Nothing clears it.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.GTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property

    '''<summary>
    '''Create a new GTOT object.
    '''</summary>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreateGTOT(ByVal cOLLECT_DATE As Date, ByVal nETID As Integer) As GTOT
        ' Construction runs first, so every nullable column is already zero; only the two key
        ' properties are then set, through their setters.
        Dim newTotal As New GTOT()
        ' The new instance is not yet attached to a context, so these key assignments are not
        ' subject to the tracked-key restriction.
        newTotal.COLLECT_DATE = cOLLECT_DATE
        newTotal.NETID = nETID
        Return newTotal
    End Function

    Public Sub New()
        MyBase.New
        ' Writes go straight to the backing fields instead of the property setters, so building an
        ' instance raises no change notifications.
        Me._MRDA = Decimal.Zero
        Me._MRDC = 0
        Me._NSC = 0
        Me._OAG = Decimal.Zero
        Me._OC = 0
        Me._SURC = Decimal.Zero
        Me._PPAG = Decimal.Zero
        Me._RC = 0
        Me._RDSA = Decimal.Zero
        Me._RFA = Decimal.Zero
        Me._RFC = 0
        Me._RA = Decimal.Zero
        Me._RTC = 0
        Me._SA = Decimal.Zero
        Me._SAG = Decimal.Zero
        Me._SATR0 = Decimal.Zero
        Me._SATR1 = Decimal.Zero
        Me._SATR2 = Decimal.Zero
        Me._SATR3 = Decimal.Zero
        Me._SATR4 = Decimal.Zero
        Me._SATR5 = Decimal.Zero
        Me._SATR6 = Decimal.Zero
        Me._SATR7 = Decimal.Zero
        Me._SATR8 = Decimal.Zero
        Me._SATR9 = Decimal.Zero
        Me._TCG = 0
        Me._VA = Decimal.Zero
        Me._VC = 0
        Me._CAG = Decimal.Zero
        ' All thirty nullable fields are set in this block, while the two key fields keep their
        ' type defaults.
        Me._ROAL = Decimal.Zero
    End Sub
End Class
