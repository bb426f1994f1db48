Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="DTOT"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class DTOT
    Inherits EntityObject

    '''<summary>
    '''Create a new DTOT object.
    '''</summary>
    Public Shared Function CreateDTOT(ByVal dID As Integer, ByVal cOLLECT_DATE As Date, ByVal nETID As Integer) As DTOT
        Dim entity As DTOT = New DTOT
        entity.DID = dID
        entity.COLLECT_DATE = cOLLECT_DATE
        entity.NETID = nETID
        Return entity
    End Function
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property DID() As Integer
        Get
            Return Me._DID
        End Get
        Set
            If (Me._DID <> value) Then
                Me.ReportPropertyChanging("DID")
                Me._DID = StructuralObject.SetValidValue(value, "DID")
                Me.ReportPropertyChanged("DID")
            End If
        End Set
    End Property
    Private _DID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CAG() As Nullable(Of Decimal)
        Get
            Return Me._CAG
        End Get
        Set
            Me.ReportPropertyChanging("CAG")
            Me._CAG = StructuralObject.SetValidValue(value, "CAG")
            Me.ReportPropertyChanged("CAG")
        End Set
    End Property
    Private _CAG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CWIG() As Nullable(Of Decimal)
        Get
            Return Me._CWIG
        End Get
        Set
            Me.ReportPropertyChanging("CWIG")
            Me._CWIG = StructuralObject.SetValidValue(value, "CWIG")
            Me.ReportPropertyChanged("CWIG")
        End Set
    End Property
    Private _CWIG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property HDID() As Nullable(Of Integer)
        Get
            Return Me._HDID
        End Get
        Set
            Me.ReportPropertyChanging("HDID")
            Me._HDID = StructuralObject.SetValidValue(value, "HDID")
            Me.ReportPropertyChanged("HDID")
        End Set
    End Property
    Private _HDID As Nullable(Of Integer) = 0
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PPAG() As Nullable(Of Decimal)
        Get
            Return Me._PPAG
        End Get
        Set
            Me.ReportPropertyChanging("PPAG")
            Me._PPAG = StructuralObject.SetValidValue(value, "PPAG")
            Me.ReportPropertyChanged("PPAG")
        End Set
    End Property
    Private _PPAG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PPWIG() As Nullable(Of Decimal)
        Get
            Return Me._PPWIG
        End Get
        Set
            Me.ReportPropertyChanging("PPWIG")
            Me._PPWIG = StructuralObject.SetValidValue(value, "PPWIG")
            Me.ReportPropertyChanged("PPWIG")
        End Set
    End Property
    Private _PPWIG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RC() As Nullable(Of Integer)
        Get
            Return Me._RC
        End Get
        Set
            Me.ReportPropertyChanging("RC")
            Me._RC = StructuralObject.SetValidValue(value, "RC")
            Me.ReportPropertyChanged("RC")
        End Set
    End Property
    Private _RC As Nullable(Of Integer) = 0
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RA() As Nullable(Of Decimal)
        Get
            Return Me._RA
        End Get
        Set
            Me.ReportPropertyChanging("RA")
            Me._RA = StructuralObject.SetValidValue(value, "RA")
            Me.ReportPropertyChanged("RA")
        End Set
    End Property
    Private _RA As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RTC() As Nullable(Of Integer)
        Get
            Return Me._RTC
        End Get
        Set
            Me.ReportPropertyChanging("RTC")
            Me._RTC = StructuralObject.SetValidValue(value, "RTC")
            Me.ReportPropertyChanged("RTC")
        End Set
    End Property
    Private _RTC As Nullable(Of Integer) = 0
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RWIG() As Nullable(Of Decimal)
        Get
            Return Me._RWIG
        End Get
        Set
            Me.ReportPropertyChanging("RWIG")
            Me._RWIG = StructuralObject.SetValidValue(value, "RWIG")
            Me.ReportPropertyChanged("RWIG")
        End Set
    End Property
    Private _RWIG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RWG() As Nullable(Of Decimal)
        Get
            Return Me._RWG
        End Get
        Set
            Me.ReportPropertyChanging("RWG")
            Me._RWG = StructuralObject.SetValidValue(value, "RWG")
            Me.ReportPropertyChanged("RWG")
        End Set
    End Property
    Private _RWG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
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
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SWIG() As Nullable(Of Decimal)
        Get
            Return Me._SWIG
        End Get
        Set
            Me.ReportPropertyChanging("SWIG")
            Me._SWIG = StructuralObject.SetValidValue(value, "SWIG")
            Me.ReportPropertyChanged("SWIG")
        End Set
    End Property
    Private _SWIG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property TCG() As Nullable(Of Integer)
        Get
            Return Me._TCG
        End Get
        Set
            Me.ReportPropertyChanging("TCG")
            Me._TCG = StructuralObject.SetValidValue(value, "TCG")
            Me.ReportPropertyChanged("TCG")
        End Set
    End Property
    Private _TCG As Nullable(Of Integer)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property COLLECT_DATE() As Date
        Get
            Return Me._COLLECT_DATE
        End Get
        Set
            If (Me._COLLECT_DATE <> value) Then
                Me.ReportPropertyChanging("COLLECT_DATE")
                Me._COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                Me.ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    Private _COLLECT_DATE As Date
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property NETID() As Integer
        Get
            Return Me._NETID
        End Get
        Set
            If (Me._NETID <> value) Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CIG() As Nullable(Of Integer)
        Get
            Return Me._CIG
        End Get
        Set
            Me.ReportPropertyChanging("CIG")
            Me._CIG = StructuralObject.SetValidValue(value, "CIG")
            Me.ReportPropertyChanged("CIG")
        End Set
    End Property
    Private _CIG As Nullable(Of Integer) = 0
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CWG() As Nullable(Of Decimal)
        Get
            Return Me._CWG
        End Get
        Set
            Me.ReportPropertyChanging("CWG")
            Me._CWG = StructuralObject.SetValidValue(value, "CWG")
            Me.ReportPropertyChanged("CWG")
        End Set
    End Property
    Private _CWG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PIG() As Nullable(Of Integer)
        Get
            Return Me._PIG
        End Get
        Set
            Me.ReportPropertyChanging("PIG")
            Me._PIG = StructuralObject.SetValidValue(value, "PIG")
            Me.ReportPropertyChanged("PIG")
        End Set
    End Property
    Private _PIG As Nullable(Of Integer) = 0
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PWG() As Nullable(Of Decimal)
        Get
            Return Me._PWG
        End Get
        Set
            Me.ReportPropertyChanging("PWG")
            Me._PWG = StructuralObject.SetValidValue(value, "PWG")
            Me.ReportPropertyChanged("PWG")
        End Set
    End Property
    Private _PWG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RIG() As Nullable(Of Integer)
        Get
            Return Me._RIG
        End Get
        Set
            Me.ReportPropertyChanging("RIG")
            Me._RIG = StructuralObject.SetValidValue(value, "RIG")
            Me.ReportPropertyChanged("RIG")
        End Set
    End Property
    Private _RIG As Nullable(Of Integer) = 0
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SIG() As Nullable(Of Integer)
        Get
            Return Me._SIG
        End Get
        Set
            Me.ReportPropertyChanging("SIG")
            Me._SIG = StructuralObject.SetValidValue(value, "SIG")
            Me.ReportPropertyChanged("SIG")
        End Set
    End Property
    Private _SIG As Nullable(Of Integer) = 0
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SWG() As Nullable(Of Decimal)
        Get
            Return Me._SWG
        End Get
        Set
            Me.ReportPropertyChanging("SWG")
            Me._SWG = StructuralObject.SetValidValue(value, "SWG")
            Me.ReportPropertyChanged("SWG")
        End Set
    End Property
    Private _SWG As Nullable(Of Decimal) = 0D
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "DEPT_DTOT", "DEPT")>  _
    Public Property DEPT() As DEPT
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of DEPT)("ZALVIRIOModel.DEPT_DTOT", "DEPT").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of DEPT)("ZALVIRIOModel.DEPT_DTOT", "DEPT").Value = value
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property DEPTReference() As EntityReference(Of DEPT)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of DEPT)("ZALVIRIOModel.DEPT_DTOT", "DEPT")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of DEPT)("ZALVIRIOModel.DEPT_DTOT", "DEPT", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "DTOT__NETWORK", "NETWORK")>  _
    Public Property NETWORK() As NETWORK
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.DTOT__NETWORK", "NETWORK").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.DTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property NETWORKReference() As EntityReference(Of NETWORK)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.DTOT__NETWORK", "NETWORK")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.DTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property
End Class

<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="ELR"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class ELR
    Inherits EntityObject

    '''<summary>
    '''Create a new ELR object.
    '''</summary>
    Public Shared Function CreateELR(ByVal nETID As Integer, ByVal mID As Integer, ByVal eID As Integer, ByVal oPID As Integer, ByVal eT As Integer, ByVal dT As Date) As ELR
        Dim entity As ELR = New ELR
        entity.NETID = nETID
        entity.MID = mID
        entity.EID = eID
        entity.OPID = oPID
        entity.ET = eT
        entity.DT = dT
        Return entity
    End Function
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property NETID() As Integer
        Get
            Return Me._NETID
        End Get
        Set
            If (Me._NETID <> value) Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property MID() As Integer
        Get
            Return Me._MID
        End Get
        Set
            If (Me._MID <> value) Then
                Me.ReportPropertyChanging("MID")
                Me._MID = StructuralObject.SetValidValue(value, "MID")
                Me.ReportPropertyChanged("MID")
            End If
        End Set
    End Property
    Private _MID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property EID() As Integer
        Get
            Return Me._EID
        End Get
        Set
            If (Me._EID <> value) Then
                Me.ReportPropertyChanging("EID")
                Me._EID = StructuralObject.SetValidValue(value, "EID")
                Me.ReportPropertyChanged("EID")
            End If
        End Set
    End Property
    Private _EID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property OPID() As Integer
        Get
            Return Me._OPID
        End Get
        Set
            Me.ReportPropertyChanging("OPID")
            Me._OPID = StructuralObject.SetValidValue(value, "OPID")
            Me.ReportPropertyChanged("OPID")
        End Set
    End Property
    Private _OPID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ET() As Integer
        Get
            Return Me._ET
        End Get
        Set
            Me.ReportPropertyChanging("ET")
            Me._ET = StructuralObject.SetValidValue(value, "ET")
            Me.ReportPropertyChanged("ET")
        End Set
    End Property
    Private _ET As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property DT() As Date
        Get
            Return Me._DT
        End Get
        Set
            Me.ReportPropertyChanging("DT")
            Me._DT = StructuralObject.SetValidValue(value, "DT")
            Me.ReportPropertyChanged("DT")
        End Set
    End Property
    Private _DT As Date
End Class
