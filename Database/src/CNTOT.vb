' Maps the CNTOT entity of ZALVIRIOModel onto an Entity Framework EntityObject whose key combines
' four properties: COLLECT_DATE, NETID, CNID and ORID. CreateCNTOT sets exactly those four through
' their setters. All other scalars are nullable and start from field initializers: the counts and
' decimal amounts at 0, ACID at the string "0", and the remaining strings at Nothing. Every scalar
' setter reports the change to the change tracker around its field write, and the four key setters
' skip that for an unchanged value. NETWORK and NETWORKReference reach the related NETWORK through
' the FK_CNTOT_NETWORK association held by the relationship manager.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="CNTOT")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class CNTOT
    Inherits EntityObject
#Region "Factory Method"

    ''' <summary>
    ''' Create a new CNTOT object.
    ''' </summary>
    ''' <param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    ''' <param name="nETID">Initial value of the NETID property.</param>
    ''' <param name="cNID">Initial value of the CNID property.</param>
    ''' <param name="oRID">Initial value of the ORID property.</param>
    Public Overloads Shared Function CreateCNTOT(cOLLECT_DATE As Date, nETID As Int32, cNID As String, oRID As String) As CNTOT
        ' Setting the key parts through their setters means a Nothing cNID or oRID fails here with
        ' the same non-null check as a direct assignment. None of the four assignments depends on
        ' another, so their order does not matter.
        Dim _CNTOT As New CNTOT()
        _CNTOT.COLLECT_DATE = cOLLECT_DATE
        _CNTOT.NETID = nETID
        _CNTOT.CNID = cNID
        _CNTOT.ORID = oRID
        Return _CNTOT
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
            ' Like NETID, the date key notifies only when it actually changes, using a plain Date
            ' comparison.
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
            ' NETID is one key part among four, so changing it alone still gives the row a
            ' different identity.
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
    Public Property CNID() As String
        Get
            Return _CNID
        End Get
        Set(ByVal value As String)
            ' Nothing and "" compare equal in VB, so String.Equals is used. While CNID is still
            ' Nothing, the block always runs, so the non-null check applies. ORID behaves the
            ' same way.
            If _CNID Is Nothing OrElse Not String.Equals(_CNID, value) Then
                ReportPropertyChanging("CNID")
                ' Example: a fresh CNTOT has CNID Nothing, so assigning "C1" runs this block and
                ' stores it. Assigning "C1" again makes the whole condition False, and nothing is
                ' reported.
                _CNID = StructuralObject.SetValidValue(value, False, "CNID")
                ReportPropertyChanged("CNID")
            End If
        End Set
    End Property
    Private _CNID As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property ACID() As String
        Get
            Return _ACID
        End Get
        Set(ByVal value As String)
            ' ACID is nullable here and not part of the key, so Nothing is accepted and replaces
            ' the initial value.
            ReportPropertyChanging("ACID")
            _ACID = StructuralObject.SetValidValue(value, True, "ACID")
            ReportPropertyChanged("ACID")
        End Set
    End Property
    ''' <summary>
    ''' New instances start with the string "0" rather than Nothing, so reading ACID before any
    ''' assignment returns that string.
    ''' </summary>
    Private _ACID As String = "0"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property ACNM() As String
        Get
            Return _ACNM
        End Get
        Set(ByVal value As String)
            ' ACNM and CNN are optional strings that accept Nothing and notify on every
            ' assignment, even for an equal value.
            ReportPropertyChanging("ACNM")
            _ACNM = StructuralObject.SetValidValue(value, True, "ACNM")
            ReportPropertyChanged("ACNM")
        End Set
    End Property
    Private _ACNM As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property [CDATE]() As String
        Get
            ' CDate is a VB conversion keyword, hence the brackets. The value is held as text, and
            ' nothing here parses or checks it as a date.
            Return _CDATE
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("CDATE")
            _CDATE = StructuralObject.SetValidValue(value, True, "CDATE")
            ReportPropertyChanged("CDATE")
        End Set
    End Property
    Private _CDATE As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property CNN() As String
        Get
            Return _CNN
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("CNN")
            _CNN = StructuralObject.SetValidValue(value, True, "CNN")
            ReportPropertyChanged("CNN")
        End Set
    End Property
    Private _CNN As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property L1TXT() As String
        Get
            Return _L1TXT
        End Get
        Set(ByVal value As String)
            ' L1TXT, L2TXT and L3TXT share one pattern: optional strings that accept Nothing and
            ' always notify.
            ReportPropertyChanging("L1TXT")
            _L1TXT = StructuralObject.SetValidValue(value, True, "L1TXT")
            ReportPropertyChanged("L1TXT")
        End Set
    End Property
    Private _L1TXT As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property L2TXT() As String
        Get
            Return _L2TXT
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("L2TXT")
            _L2TXT = StructuralObject.SetValidValue(value, True, "L2TXT")
            ReportPropertyChanged("L2TXT")
        End Set
    End Property
    Private _L2TXT As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property L3TXT() As String
        Get
            Return _L3TXT
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("L3TXT")
            _L3TXT = StructuralObject.SetValidValue(value, True, "L3TXT")
            ReportPropertyChanged("L3TXT")
        End Set
    End Property
    Private _L3TXT As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property ORID() As String
        Get
            Return _ORID
        End Get
        Set(ByVal value As String)
            ' Example: with ORID "R2", assigning "" runs this block because String.Equals("R2",
            ' "") is False. The empty string is then stored, since the non-null check allows it.
            If _ORID Is Nothing OrElse Not String.Equals(_ORID, value) Then
                ReportPropertyChanging("ORID")
                _ORID = StructuralObject.SetValidValue(value, False, "ORID")
                ReportPropertyChanged("ORID")
            End If
        End Set
    End Property
    Private _ORID As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property L1CNT() As Nullable(Of Int32)
        Get
            Return _L1CNT
        End Get
        Set(ByVal value As Nullable(Of Int32))
            ReportPropertyChanging("L1CNT")
            _L1CNT = StructuralObject.SetValidValue(value, "L1CNT")
            ReportPropertyChanged("L1CNT")
        End Set
    End Property
    ''' <summary>
    ''' The count fields start at 0 rather than Nothing. Assigning Nothing later is still allowed
    ''' because the property is nullable.
    ''' </summary>
    Private _L1CNT As Nullable(Of Int32) = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property L2CNT() As Nullable(Of Int32)
        Get
            Return _L2CNT
        End Get
        Set(ByVal value As Nullable(Of Int32))
            ReportPropertyChanging("L2CNT")
            _L2CNT = StructuralObject.SetValidValue(value, "L2CNT")
            ReportPropertyChanged("L2CNT")
        End Set
    End Property
    Private _L2CNT As Nullable(Of Int32) = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property L3CNT() As Nullable(Of Int32)
        Get
            Return _L3CNT
        End Get
        Set(ByVal value As Nullable(Of Int32))
            ReportPropertyChanging("L3CNT")
            _L3CNT = StructuralObject.SetValidValue(value, "L3CNT")
            ReportPropertyChanged("L3CNT")
        End Set
    End Property
    Private _L3CNT As Nullable(Of Int32) = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property CNPK() As Nullable(Of Int32)
        Get
            Return _CNPK
        End Get
        Set(ByVal value As Nullable(Of Int32))
            ReportPropertyChanging("CNPK")
            _CNPK = StructuralObject.SetValidValue(value, "CNPK")
            ReportPropertyChanged("CNPK")
        End Set
    End Property
    Private _CNPK As Nullable(Of Int32) = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property CNPR() As Nullable(Of Decimal)
        Get
            Return _CNPR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ReportPropertyChanging("CNPR")
            _CNPR = StructuralObject.SetValidValue(value, "CNPR")
            ReportPropertyChanged("CNPR")
        End Set
    End Property
    ''' <summary>
    ''' The decimal amounts CNPR, CNWG and CNTR also start at 0, so a new row reads 0 for each until
    ''' one is set.
    ''' </summary>
    Private _CNPR As Nullable(Of Decimal) = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property CNWG() As Nullable(Of Decimal)
        Get
            Return _CNWG
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ReportPropertyChanging("CNWG")
            _CNWG = StructuralObject.SetValidValue(value, "CNWG")
            ReportPropertyChanged("CNWG")
        End Set
    End Property
    Private _CNWG As Nullable(Of Decimal) = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property CNTR() As Nullable(Of Decimal)
        Get
            Return _CNTR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ReportPropertyChanging("CNTR")
            _CNTR = StructuralObject.SetValidValue(value, "CNTR")
            ReportPropertyChanged("CNTR")
        End Set
    End Property
    Private _CNTR As Nullable(Of Decimal) = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property CNIT() As Nullable(Of Int32)
        Get
            Return _CNIT
        End Get
        Set(ByVal value As Nullable(Of Int32))
            ReportPropertyChanging("CNIT")
            _CNIT = StructuralObject.SetValidValue(value, "CNIT")
            ReportPropertyChanged("CNIT")
        End Set
    End Property
    ''' <summary>
    ''' CNIT follows the same pattern as the other counts, with a 0 default and a nullable setter.
    ''' </summary>
    Private _CNIT As Nullable(Of Int32) = 0

#End Region
#Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnore()>
    <SoapIgnore()>
    <DataMember()>
    <EdmRelationshipNavigationProperty("ZALVIRIOModel", "FK_CNTOT_NETWORK", "NETWORK")>
    Public Property NETWORK() As NETWORK
        Get
            ' Follows the FK_CNTOT_NETWORK association, not the ACTOT__NETWORK one. Value is
            ' Nothing when no NETWORK is attached.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.
                GetRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_CNTOT_NETWORK", "NETWORK").Value
        End Get
        Set(ByVal value As NETWORK)
            ' Assigning replaces the related NETWORK for this row, and assigning Nothing removes
            ' the link.
            CType(Me, IEntityWithRelationships).RelationshipManager.
                GetRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_CNTOT_NETWORK", "NETWORK").Value = value
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) keeps the raw EntityReference out of designers, while DataMember still
    ''' includes it in serialization.
    ''' </summary>
    <Browsable(False)>
    <DataMember()>
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_CNTOT_NETWORK", "NETWORK")
        End Get
        Set(ByVal value As EntityReference(Of NETWORK))
            ' A Nothing reference is ignored, so the existing link stays as it was.
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.FK_CNTOT_NETWORK", "NETWORK", value)
            End If
        End Set
    End Property

#End Region
End Class
