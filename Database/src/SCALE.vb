' Maps one row of the SCALE table in the ZALVIRIOModel entity model onto an Entity Framework
' entity keyed by the pair MID and NETID. It holds the device's description, address, platform and
' version text, several integer ports and flags, two optional byte-array records, a serial number
' and a ping time. Each setter sends change notices to the base EntityObject around the store, so
' the object context can track edits for a later save. Navigation properties read and write the
' relationship manager: two separate associations to NETWORK, SCALE__NETWORK and SCALE__NETWORK1,
' and a collection of IMDB_RECORDS through FK_BLOB_SCALE. Objects are meant to come from
' CreateSCALE or from the context, since a bare New SCALE leaves the non-nullable string columns
' at Nothing.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="SCALE"), Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class SCALE
    Inherits EntityObject
#Region "Factory Method"

    ''' <summary>
    ''' Create a new SCALE object.
    ''' </summary>
    ''' <param name="mID">Initial value of the MID property.</param>
    ''' <param name="nETID">Initial value of the NETID property.</param>
    ''' <param name="dESC">Initial value of the DESC property.</param>
    ''' <param name="iPAD">Initial value of the IPAD property.</param>
    ''' <param name="iSC">Initial value of the ISC property.</param>
    ''' <param name="pLATFORM">Initial value of the PLATFORM property.</param>
    ''' <param name="vERSION">Initial value of the VERSION property.</param>
    ''' <param name="oNLINE">Initial value of the ONLINE property.</param>
    Public Shared Function CreateSCALE(mID As Integer, nETID As Integer, dESC As String, iPAD As String, iSC As Integer, pLATFORM As String, vERSION As String, oNLINE As Integer) As SCALE
        ' Sets the two key columns and every non-nullable column that has no field initializer;
        ' DESC, IPAD, PLATFORM and VERSION must not be Nothing, or their setters reject them. The
        ' port and flag columns are left at their initial 0.
        Dim newSCALE As New SCALE()
        newSCALE.MID = mID
        newSCALE.NETID = nETID
        newSCALE.DESC = dESC
        newSCALE.IPAD = iPAD
        newSCALE.ISC = iSC
        newSCALE.PLATFORM = pLATFORM
        newSCALE.VERSION = vERSION
        newSCALE.ONLINE = oNLINE
        Return newSCALE
    End Function

#End Region
#Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property MID() As Integer
        Get
            Return _MID
        End Get
        Set(value As Integer)
            ' Only the two key setters carry this equality check; assigning the current MID again
            ' sends no notices, which keeps a tracked entity clear of the framework's key-change
            ' check.
            If _MID <> value Then
                ReportPropertyChanging("MID")
                _MID = StructuralObject.SetValidValue(value, "MID")
                ReportPropertyChanged("MID")
            End If
        End Set
    End Property
    Private _MID As Integer

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property NETID() As Integer
        Get
            Return _NETID
        End Get
        Set(value As Integer)
            ' NETID is the second half of the key, so changing it alters the row's identity just
            ' as MID does.
            If _NETID <> value Then
                ReportPropertyChanging("NETID")
                _NETID = StructuralObject.SetValidValue(value, "NETID")
                ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Integer

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property DESC() As String
        Get
            Return _DESC
        End Get
        Set(value As String)
            ReportPropertyChanging("DESC")
            ' False marks DESC as non-nullable, so SetValidValue rejects Nothing; IPAD, PLATFORM
            ' and VERSION follow the same rule.
            _DESC = StructuralObject.SetValidValue(value, False, "DESC")
            ReportPropertyChanged("DESC")
        End Set
    End Property
    Private _DESC As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property IPAD() As String
        Get
            Return _IPAD
        End Get
        Set(value As String)
            ReportPropertyChanging("IPAD")
            _IPAD = StructuralObject.SetValidValue(value, False, "IPAD")
            ReportPropertyChanged("IPAD")
        End Set
    End Property
    Private _IPAD As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property ISC() As Integer
        Get
            Return _ISC
        End Get
        Set(value As Integer)
            ' Non-key setters notify on every assignment, so even storing the value already held
            ' is reported to the tracker as a change.
            ReportPropertyChanging("ISC")
            _ISC = StructuralObject.SetValidValue(value, "ISC")
            ReportPropertyChanged("ISC")
        End Set
    End Property
    Private _ISC As Integer

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property PORT() As Integer
        Get
            Return _PORT
        End Get
        Set(value As Integer)
            ReportPropertyChanging("PORT")
            ' PORT is not set by the factory, so it keeps its initial 0 until assigned or loaded;
            ' SERVICE_PORT, REMOTE_PORT, TRANSACTION_PORT and PORT_FORWARDED behave the same way.
            _PORT = StructuralObject.SetValidValue(value, "PORT")
            ReportPropertyChanged("PORT")
        End Set
    End Property
    ''' <summary>
    ''' The explicit 0 matches the Integer default; the column is non-nullable, so a new row carries
    ''' 0 rather than a missing value.
    ''' </summary>
    Private _PORT As Integer = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property SERVICE_PORT() As Integer
        Get
            Return _SERVICE_PORT
        End Get
        Set(value As Integer)
            ReportPropertyChanging("SERVICE_PORT")
            _SERVICE_PORT = StructuralObject.SetValidValue(value, "SERVICE_PORT")
            ReportPropertyChanged("SERVICE_PORT")
        End Set
    End Property
    Private _SERVICE_PORT As Integer = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property REMOTE_PORT() As Integer
        Get
            Return _REMOTE_PORT
        End Get
        Set(value As Integer)
            ReportPropertyChanging("REMOTE_PORT")
            _REMOTE_PORT = StructuralObject.SetValidValue(value, "REMOTE_PORT")
            ReportPropertyChanged("REMOTE_PORT")
        End Set
    End Property
    Private _REMOTE_PORT As Integer = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property TRANSACTION_PORT() As Integer
        Get
            Return _TRANSACTION_PORT
        End Get
        Set(value As Integer)
            ReportPropertyChanging("TRANSACTION_PORT")
            _TRANSACTION_PORT = StructuralObject.SetValidValue(value, "TRANSACTION_PORT")
            ReportPropertyChanged("TRANSACTION_PORT")
        End Set
    End Property
    Private _TRANSACTION_PORT As Integer = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property MACHINE_RECORD() As Byte()
        Get
            ' Reads go through GetValidValue rather than returning the field directly, in the same
            ' way as SCALE_SETTINGS_RECORD.
            Return StructuralObject.GetValidValue(_MACHINE_RECORD)
        End Get
        Set(value As Byte())
            ReportPropertyChanging("MACHINE_RECORD")
            ' True allows Nothing, so a scale may carry no machine record at all.
            _MACHINE_RECORD = StructuralObject.SetValidValue(value, True, "MACHINE_RECORD")
            ReportPropertyChanged("MACHINE_RECORD")
        End Set
    End Property
    Private _MACHINE_RECORD As Byte()

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property MAC_ADDRESS() As String
        Get
            Return _MAC_ADDRESS
        End Get
        Set(value As String)
            ReportPropertyChanging("MAC_ADDRESS")
            ' Nullable text: Nothing is stored as is, unlike the non-nullable DESC, IPAD, PLATFORM
            ' and VERSION.
            _MAC_ADDRESS = StructuralObject.SetValidValue(value, True, "MAC_ADDRESS")
            ReportPropertyChanged("MAC_ADDRESS")
        End Set
    End Property
    Private _MAC_ADDRESS As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property PLATFORM() As String
        Get
            Return _PLATFORM
        End Get
        Set(value As String)
            ReportPropertyChanging("PLATFORM")
            _PLATFORM = StructuralObject.SetValidValue(value, False, "PLATFORM")
            ReportPropertyChanged("PLATFORM")
        End Set
    End Property
    Private _PLATFORM As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property SCALE_SETTINGS_RECORD() As Byte()
        Get
            Return StructuralObject.GetValidValue(_SCALE_SETTINGS_RECORD)
        End Get
        Set(value As Byte())
            ReportPropertyChanging("SCALE_SETTINGS_RECORD")
            _SCALE_SETTINGS_RECORD = StructuralObject.SetValidValue(value, True, "SCALE_SETTINGS_RECORD")
            ReportPropertyChanged("SCALE_SETTINGS_RECORD")
        End Set
    End Property
    Private _SCALE_SETTINGS_RECORD As Byte()

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property SERIAL_NUMBER() As String
        Get
            Return _SERIAL_NUMBER
        End Get
        Set(value As String)
            ReportPropertyChanging("SERIAL_NUMBER")
            _SERIAL_NUMBER = StructuralObject.SetValidValue(value, True, "SERIAL_NUMBER")
            ReportPropertyChanged("SERIAL_NUMBER")
        End Set
    End Property
    Private _SERIAL_NUMBER As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property PHYSICAL_MID() As Nullable(Of Integer)
        Get
            Return _PHYSICAL_MID
        End Get
        Set(value As Nullable(Of Integer))
            ReportPropertyChanging("PHYSICAL_MID")
            _PHYSICAL_MID = StructuralObject.SetValidValue(value, "PHYSICAL_MID")
            ReportPropertyChanged("PHYSICAL_MID")
        End Set
    End Property
    ''' <summary>
    ''' No initializer, so a new instance reports Nothing here until a value is assigned or loaded.
    ''' </summary>
    Private _PHYSICAL_MID As Nullable(Of Integer)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property DISABLED_BY_DETECT() As Integer
        Get
            ' The getter is public but the setter is Private, so outside code can read this flag
            ' but cannot assign it; a new instance reports 0.
            Return _DISABLED_BY_DETECT
        End Get
        Private Set(value As Integer)
            ReportPropertyChanging("DISABLED_BY_DETECT")
            _DISABLED_BY_DETECT = StructuralObject.SetValidValue(value, "DISABLED_BY_DETECT")
            ReportPropertyChanged("DISABLED_BY_DETECT")
        End Set
    End Property
    Private _DISABLED_BY_DETECT As Integer = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property PORT_FORWARDED() As Integer
        Get
            Return _PORT_FORWARDED
        End Get
        Set(value As Integer)
            ReportPropertyChanging("PORT_FORWARDED")
            _PORT_FORWARDED = StructuralObject.SetValidValue(value, "PORT_FORWARDED")
            ReportPropertyChanged("PORT_FORWARDED")
        End Set
    End Property
    Private _PORT_FORWARDED As Integer = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property VERSION() As String
        Get
            Return _VERSION
        End Get
        Set(value As String)
            ReportPropertyChanging("VERSION")
            ' Non-nullable like PLATFORM: the factory must receive a non-Nothing version string,
            ' or this setter rejects it.
            _VERSION = StructuralObject.SetValidValue(value, False, "VERSION")
            ReportPropertyChanged("VERSION")
        End Set
    End Property
    Private _VERSION As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property ONLINE() As Integer
        Get
            Return _ONLINE
        End Get
        Set(value As Integer)
            ReportPropertyChanging("ONLINE")
            ' ONLINE is required by the factory but carries no initializer, so an instance built
            ' with New SCALE reports 0 until it is assigned.
            _ONLINE = StructuralObject.SetValidValue(value, "ONLINE")
            ReportPropertyChanged("ONLINE")
        End Set
    End Property
    Private _ONLINE As Integer

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property PING_TIMESTAMP() As Nullable(Of Date)
        Get
            Return _PING_TIMESTAMP
        End Get
        Set(value As Nullable(Of Date))
            ReportPropertyChanging("PING_TIMESTAMP")
            ' Nullable Date: Nothing is accepted and stored as given.
            _PING_TIMESTAMP = StructuralObject.SetValidValue(value, "PING_TIMESTAMP")
            ReportPropertyChanged("PING_TIMESTAMP")
        End Set
    End Property
    Private _PING_TIMESTAMP As Nullable(Of Date)

#End Region
#Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnore(), SoapIgnore()> _
    <DataMember(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "SCALE__NETWORK", "NETWORK")> _
    Public Property NETWORK() As NETWORK
        Get
            ' Reads the NETWORK linked through SCALE__NETWORK; Value is Nothing when no related
            ' entity is attached or loaded.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.SCALE__NETWORK", "NETWORK").Value
        End Get
        Set(value As NETWORK)
            ' Assigning an entity, or Nothing, rewrites this association through the relationship
            ' manager, so the change is tracked like a scalar edit.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.SCALE__NETWORK", "NETWORK").Value = value
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(False), DataMemberAttribute()> _
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.SCALE__NETWORK", "NETWORK")
        End Get
        Set(value As EntityReference(Of NETWORK))
            ' The reference is only installed for a non-Nothing value, as happens when a
            ' serializer restores this DataMember; Nothing leaves it unchanged.
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.SCALE__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnore(), SoapIgnore()> _
    <DataMember(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "SCALE__NETWORK1", "NETWORK")> _
    Public Property NETWORK_1() As NETWORK
        Get
            ' Uses SCALE__NETWORK1, a separate association with the same target role and type, so
            ' NETWORK and NETWORK_1 may point at different networks.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.SCALE__NETWORK1", "NETWORK").Value
        End Get
        Set(value As NETWORK)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.SCALE__NETWORK1", "NETWORK").Value = value
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(False), DataMemberAttribute()> _
    Public Property NETWORK_1Reference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.SCALE__NETWORK1", "NETWORK")
        End Get
        Set(value As EntityReference(Of NETWORK))
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.SCALE__NETWORK1", "NETWORK", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnore(), SoapIgnore()> _
    <DataMember(), _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_BLOB_SCALE", "IMDB_RECORDS")> _
    Public Property IMDB_RECORDS() As EntityCollection(Of IMDB_RECORDS)
        Get
            ' Returns the live collection of IMDB_RECORDS held by the relationship manager through
            ' FK_BLOB_SCALE; changing its contents changes which records belong to this scale.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of IMDB_RECORDS)("ZALVIRIOModel.FK_BLOB_SCALE", "IMDB_RECORDS")
        End Get
        Set(value As EntityCollection(Of IMDB_RECORDS))
            ' A Nothing value is ignored, so the existing collection stays in place; a non-Nothing
            ' collection replaces it.
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of IMDB_RECORDS)("ZALVIRIOModel.FK_BLOB_SCALE", "IMDB_RECORDS", value)
            End If
        End Set
    End Property

#End Region

End Class
