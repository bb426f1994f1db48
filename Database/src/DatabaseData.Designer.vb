Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

'''<summary>
'''There are no comments for TRCTOT in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="TRCTOT")>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
Public Class TRCTOT
    Inherits EntityObject
    '''<summary>
    '''Create a new TRCTOT object.
    '''</summary>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    '''<param name="dID">Initial value of the DID property.</param>
    '''<param name="pLU">Initial value of the PLU property.</param>
    '''<param name="gTIN">Initial value of the GTIN property.</param>
    '''<param name="tRID">Initial value of the TRID property.</param>
    '''<param name="tSID">Initial value of the TSID property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreateTRCTOT(cOLLECT_DATE As Date, dID As Integer, pLU As Long, gTIN As Long, tRID As String, tSID As Integer, nETID As Integer) As TRCTOT
        Dim newTrctot As New TRCTOT
        newTrctot.COLLECT_DATE = cOLLECT_DATE
        newTrctot.DID = dID
        newTrctot.PLU = pLU
        newTrctot.GTIN = gTIN
        newTrctot.TRID = tRID
        newTrctot.TSID = tSID
        newTrctot.NETID = nETID
        Return newTrctot
    End Function
    ''' <summary>
    ''' There are no comments for Property COLLECT_DATE in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property COLLECT_DATE() As Date
        Get
            Return _COLLECT_DATE
        End Get
        Set(value As Date)
            If (_COLLECT_DATE <> value) Then
                ReportPropertyChanging("COLLECT_DATE")
                _COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    Private _COLLECT_DATE As Date
    ''' <summary>
    ''' There are no comments for Property DID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property DID() As Integer
        Get
            Return _DID
        End Get
        Set(value As Integer)
            If (_DID <> value) Then
                ReportPropertyChanging("DID")
                _DID = StructuralObject.SetValidValue(value, "DID")
                ReportPropertyChanged("DID")
            End If
        End Set
    End Property
    Private _DID As Integer
    ''' <summary>
    ''' There are no comments for Property PLU in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property PLU() As Long
        Get
            Return _PLU
        End Get
        Set(value As Long)
            If (_PLU <> value) Then
                ReportPropertyChanging("PLU")
                _PLU = StructuralObject.SetValidValue(value, "PLU")
                ReportPropertyChanged("PLU")
            End If
        End Set
    End Property
    Private _PLU As Long
    ''' <summary>
    ''' There are no comments for Property GTIN in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property GTIN() As Long
        Get
            Return _GTIN
        End Get
        Set(value As Long)
            If (_GTIN <> value) Then
                ReportPropertyChanging("GTIN")
                _GTIN = StructuralObject.SetValidValue(value, "GTIN")
                ReportPropertyChanged("GTIN")
            End If
        End Set
    End Property
    Private _GTIN As Long
    ''' <summary>
    ''' There are no comments for Property TRID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property TRID() As String
        Get
            Return _TRID
        End Get
        Set(value As String)
            If (_TRID <> value) Then
                ReportPropertyChanging("TRID")
                _TRID = StructuralObject.SetValidValue(value, False, "TRID")
                ReportPropertyChanged("TRID")
            End If
        End Set
    End Property
    Private _TRID As String
    ''' <summary>
    ''' There are no comments for Property TSID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property TSID() As Integer
        Get
            Return _TSID
        End Get
        Set(value As Integer)
            If (_TSID <> value) Then
                ReportPropertyChanging("TSID")
                _TSID = StructuralObject.SetValidValue(value, "TSID")
                ReportPropertyChanged("TSID")
            End If
        End Set
    End Property
    Private _TSID As Integer
    ''' <summary>
    ''' There are no comments for Property CWT in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property CWT() As Nullable(Of Decimal)
        Get
            Return _CWT
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("CWT")
            _CWT = StructuralObject.SetValidValue(value, "CWT")
            ReportPropertyChanged("CWT")
        End Set
    End Property
    Private _CWT As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property DTC in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property DTC() As Nullable(Of Date)
        Get
            Return _DTC
        End Get
        Set(value As Nullable(Of Date))
            ReportPropertyChanging("DTC")
            _DTC = StructuralObject.SetValidValue(value, "DTC")
            ReportPropertyChanged("DTC")
        End Set
    End Property
    Private _DTC As Nullable(Of Date)
    ''' <summary>
    ''' There are no comments for Property DTFP in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property DTFP() As Nullable(Of Date)
        Get
            Return _DTFP
        End Get
        Set(value As Nullable(Of Date))
            ReportPropertyChanging("DTFP")
            _DTFP = StructuralObject.SetValidValue(value, "DTFP")
            ReportPropertyChanged("DTFP")
        End Set
    End Property
    Private _DTFP As Nullable(Of Date)
    ''' <summary>
    ''' There are no comments for Property DTLP in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property DTLP() As Nullable(Of Date)
        Get
            Return _DTLP
        End Get
        Set(value As Nullable(Of Date))
            ReportPropertyChanging("DTLP")
            _DTLP = StructuralObject.SetValidValue(value, "DTLP")
            ReportPropertyChanged("DTLP")
        End Set
    End Property
    Private _DTLP As Nullable(Of Date)
    ''' <summary>
    ''' There are no comments for Property DTE in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property DTE() As Nullable(Of Date)
        Get
            Return _DTE
        End Get
        Set(value As Nullable(Of Date))
            ReportPropertyChanging("DTE")
            _DTE = StructuralObject.SetValidValue(value, "DTE")
            ReportPropertyChanged("DTE")
        End Set
    End Property
    Private _DTE As Nullable(Of Date)
    ''' <summary>
    ''' There are no comments for Property DTSL in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property DTSL() As Nullable(Of Date)
        Get
            Return _DTSL
        End Get
        Set(value As Nullable(Of Date))
            ReportPropertyChanging("DTSL")
            _DTSL = StructuralObject.SetValidValue(value, "DTSL")
            ReportPropertyChanged("DTSL")
        End Set
    End Property
    Private _DTSL As Nullable(Of Date)
    ''' <summary>
    ''' There are no comments for Property DTS in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property DTS() As Nullable(Of Date)
        Get
            Return _DTS
        End Get
        Set(value As Nullable(Of Date))
            ReportPropertyChanging("DTS")
            _DTS = StructuralObject.SetValidValue(value, "DTS")
            ReportPropertyChanged("DTS")
        End Set
    End Property
    Private _DTS As Nullable(Of Date)
    ''' <summary>
    ''' There are no comments for Property PTL in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property PTL() As Nullable(Of Decimal)
        Get
            Return _PTL
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("PTL")
            _PTL = StructuralObject.SetValidValue(value, "PTL")
            ReportPropertyChanged("PTL")
        End Set
    End Property
    Private _PTL As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property PPW in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property PPW() As Nullable(Of Decimal)
        Get
            Return _PPW
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("PPW")
            _PPW = StructuralObject.SetValidValue(value, "PPW")
            ReportPropertyChanged("PPW")
        End Set
    End Property
    Private _PPW As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property PMRW in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property PMRW() As Nullable(Of Decimal)
        Get
            Return _PMRW
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("PMRW")
            _PMRW = StructuralObject.SetValidValue(value, "PMRW")
            ReportPropertyChanged("PMRW")
        End Set
    End Property
    Private _PMRW As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property PMW in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property PMW() As Nullable(Of Decimal)
        Get
            Return _PMW
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("PMW")
            _PMW = StructuralObject.SetValidValue(value, "PMW")
            ReportPropertyChanged("PMW")
        End Set
    End Property
    Private _PMW As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property RQTY in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property RQTY() As Nullable(Of Decimal)
        Get
            Return _RQTY
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("RQTY")
            _RQTY = StructuralObject.SetValidValue(value, "RQTY")
            ReportPropertyChanged("RQTY")
        End Set
    End Property
    Private _RQTY As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property RP in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property RP() As Nullable(Of Integer)
        Get
            Return _RP
        End Get
        Set(value As Nullable(Of Integer))
            ReportPropertyChanging("RP")
            _RP = StructuralObject.SetValidValue(value, "RP")
            ReportPropertyChanged("RP")
        End Set
    End Property
    Private _RP As Nullable(Of Integer) = 0
    ''' <summary>
    ''' There are no comments for Property RA in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property RA() As Nullable(Of Decimal)
        Get
            Return _RA
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("RA")
            _RA = StructuralObject.SetValidValue(value, "RA")
            ReportPropertyChanged("RA")
        End Set
    End Property
    Private _RA As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property RWIG in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property RWIG() As Nullable(Of Decimal)
        Get
            Return _RWIG
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("RWIG")
            _RWIG = StructuralObject.SetValidValue(value, "RWIG")
            ReportPropertyChanged("RWIG")
        End Set
    End Property
    Private _RWIG As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property RTTC in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property RTTC() As Nullable(Of Integer)
        Get
            Return _RTTC
        End Get
        Set(value As Nullable(Of Integer))
            ReportPropertyChanging("RTTC")
            _RTTC = StructuralObject.SetValidValue(value, "RTTC")
            ReportPropertyChanged("RTTC")
        End Set
    End Property
    Private _RTTC As Nullable(Of Integer) = 0
    ''' <summary>
    ''' There are no comments for Property RWG in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property RWG() As Nullable(Of Decimal)
        Get
            Return _RWG
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("RWG")
            _RWG = StructuralObject.SetValidValue(value, "RWG")
            ReportPropertyChanged("RWG")
        End Set
    End Property
    Private _RWG As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property RW in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property RW() As Nullable(Of Integer)
        Get
            Return _RW
        End Get
        Set(value As Nullable(Of Integer))
            ReportPropertyChanging("RW")
            _RW = StructuralObject.SetValidValue(value, "RW")
            ReportPropertyChanged("RW")
        End Set
    End Property
    Private _RW As Nullable(Of Integer) = 0
    ''' <summary>
    ''' There are no comments for Property SWG in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property SWG() As Nullable(Of Decimal)
        Get
            Return _SWG
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("SWG")
            _SWG = StructuralObject.SetValidValue(value, "SWG")
            ReportPropertyChanged("SWG")
        End Set
    End Property
    Private _SWG As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property TTA in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property TTA() As Nullable(Of Decimal)
        Get
            Return _TTA
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("TTA")
            _TTA = StructuralObject.SetValidValue(value, "TTA")
            ReportPropertyChanged("TTA")
        End Set
    End Property
    Private _TTA As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property TTWI in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property TTWI() As Nullable(Of Decimal)
        Get
            Return _TTWI
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("TTWI")
            _TTWI = StructuralObject.SetValidValue(value, "TTWI")
            ReportPropertyChanged("TTWI")
        End Set
    End Property
    Private _TTWI As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property KEYS in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property KEYS() As String
        Get
            Return _KEYS
        End Get
        Set(value As String)
            ReportPropertyChanging("KEYS")
            _KEYS = StructuralObject.SetValidValue(value, True, "KEYS")
            ReportPropertyChanged("KEYS")
        End Set
    End Property
    Private _KEYS As String = ""
    ''' <summary>
    ''' There are no comments for Property TTM in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property TTM() As Nullable(Of Integer)
        Get
            Return _TTM
        End Get
        Set(value As Nullable(Of Integer))
            ReportPropertyChanging("TTM")
            _TTM = StructuralObject.SetValidValue(value, "TTM")
            ReportPropertyChanged("TTM")
        End Set
    End Property
    Private _TTM As Nullable(Of Integer) = 0
    ''' <summary>
    ''' There are no comments for Property TWL in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property TWL() As Nullable(Of Decimal)
        Get
            Return _TWL
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("TWL")
            _TWL = StructuralObject.SetValidValue(value, "TWL")
            ReportPropertyChanged("TWL")
        End Set
    End Property
    Private _TWL As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property TWU in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property TWU() As Nullable(Of Decimal)
        Get
            Return _TWU
        End Get
        Set(value As Nullable(Of Decimal))
            ReportPropertyChanging("TWU")
            _TWU = StructuralObject.SetValidValue(value, "TWU")
            ReportPropertyChanged("TWU")
        End Set
    End Property
    Private _TWU As Nullable(Of Decimal) = 0
    ''' <summary>
    ''' There are no comments for Property TC in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property TC() As Nullable(Of Integer)
        Get
            Return _TC
        End Get
        Set(value As Nullable(Of Integer))
            ReportPropertyChanging("TC")
            _TC = StructuralObject.SetValidValue(value, "TC")
            ReportPropertyChanged("TC")
        End Set
    End Property
    Private _TC As Nullable(Of Integer) = 0
    ''' <summary>
    ''' There are no comments for Property NETID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property NETID() As Integer
        Get
            Return _NETID
        End Get
        Set(value As Integer)
            If (_NETID <> value) Then
                ReportPropertyChanging("NETID")
                _NETID = StructuralObject.SetValidValue(value, "NETID")
                ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Integer
    ''' <summary>
    ''' There are no comments for NETWORK in the schema.
    ''' </summary>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <DataMemberAttribute()>
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TRCTOT__NETWORK", "NETWORK")>
    Public Property NETWORK() As NETWORK
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TRCTOT__NETWORK", "NETWORK").Value
        End Get
        Set(value As NETWORK)
            DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TRCTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property
    ''' <summary>
    ''' There are no comments for NETWORK in the schema.
    ''' </summary>
    <BrowsableAttribute(False)>
    <DataMemberAttribute()>
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TRCTOT__NETWORK", "NETWORK")
        End Get
        Set(value As EntityReference(Of NETWORK))
            If (value IsNot Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.TRCTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' There are no comments for NETWORK in the schema.
    ''' </summary>
    <DataMemberAttribute()>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "TRCTOT__NETWORK1", "NETWORK")>
    Public Property NETWORK_1() As NETWORK
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TRCTOT__NETWORK1", "NETWORK").Value
        End Get
        Set(value As NETWORK)
            DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TRCTOT__NETWORK1", "NETWORK").Value = value
        End Set
    End Property
    ''' <summary>
    ''' There are no comments for NETWORK in the schema.
    ''' </summary>
    <DataMemberAttribute()>
    <BrowsableAttribute(False)>
    Public Property NETWORK_1Reference() As EntityReference(Of NETWORK)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.TRCTOT__NETWORK1", "NETWORK")
        End Get
        Set(value As EntityReference(Of NETWORK))
            If (value IsNot Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.TRCTOT__NETWORK1", "NETWORK", value)
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for USER in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="USER")>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
Public Class USER
    Inherits EntityObject
    '''<summary>
    '''Create a new USER object.
    '''</summary>
    '''<param name="id">Initial value of the ID property.</param>
    '''<param name="pASSWORD">Initial value of the PASSWORD property.</param>
    '''<param name="nAME">Initial value of the NAME property.</param>
    '''<param name="fEATURECODE">Initial value of the FEATURECODE property.</param>
    Public Shared Function CreateUSER(id As String, pASSWORD As String, nAME As String, fEATURECODE As Integer) As USER
        Dim newUser As New USER
        newUser.ID = id
        newUser.PASSWORD = pASSWORD
        newUser.NAME = nAME
        newUser.FEATURECODE = fEATURECODE
        Return newUser
    End Function
    ''' <summary>
    ''' There are no comments for Property ID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(value As String)
            If (_ID <> value) Then
                ReportPropertyChanging("ID")
                _ID = StructuralObject.SetValidValue(value, False, "ID")
                ReportPropertyChanged("ID")
            End If
        End Set
    End Property
    Private _ID As String
    ''' <summary>
    ''' There are no comments for Property PASSWORD in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property PASSWORD() As String
        Get
            Return _PASSWORD
        End Get
        Set(value As String)
            ReportPropertyChanging("PASSWORD")
            _PASSWORD = StructuralObject.SetValidValue(value, False, "PASSWORD")
            ReportPropertyChanged("PASSWORD")
        End Set
    End Property
    Private _PASSWORD As String
    ''' <summary>
    ''' There are no comments for Property NAME in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property NAME() As String
        Get
            Return _NAME
        End Get
        Set(value As String)
            ReportPropertyChanging("NAME")
            _NAME = StructuralObject.SetValidValue(value, False, "NAME")
            ReportPropertyChanged("NAME")
        End Set
    End Property
    Private _NAME As String
    ''' <summary>
    ''' There are no comments for Property LASTLOGIN in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute()>
    Public Property LASTLOGIN() As Nullable(Of Date)
        Get
            Return _LASTLOGIN
        End Get
        Set(value As Nullable(Of Date))
            ReportPropertyChanging("LASTLOGIN")
            _LASTLOGIN = StructuralObject.SetValidValue(value, "LASTLOGIN")
            ReportPropertyChanged("LASTLOGIN")
        End Set
    End Property
    Private _LASTLOGIN As Nullable(Of Date)
    ''' <summary>
    ''' There are no comments for Property FEATURECODE in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property FEATURECODE() As Integer
        Get
            Return _FEATURECODE
        End Get
        Set(value As Integer)
            ReportPropertyChanging("FEATURECODE")
            _FEATURECODE = StructuralObject.SetValidValue(value, "FEATURECODE")
            ReportPropertyChanged("FEATURECODE")
        End Set
    End Property
    Private _FEATURECODE As Integer
    ''' <summary>
    ''' There are no comments for ROLE in the schema.
    ''' </summary>
    <DataMemberAttribute()>
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "USER_IN_ROLE", "ROLE")>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    Public Property ROLEs() As EntityCollection(Of ROLE)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of ROLE)("ZALVIRIOModel.USER_IN_ROLE", "ROLE")
        End Get
        Set(value As EntityCollection(Of ROLE))
            If (value IsNot Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of ROLE)("ZALVIRIOModel.USER_IN_ROLE", "ROLE", value)
            End If
        End Set
    End Property
End Class
