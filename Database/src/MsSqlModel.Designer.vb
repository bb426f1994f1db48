Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<Assembly: EdmSchemaAttribute()>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="IMDB_DEFAULTS")>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
Public Class IMDB_DEFAULTS
    Inherits EntityObject
    
    '''<summary>
    '''Create a new IMDB_DEFAULTS object.
    '''</summary>
    '''<param name="tABLENAME">Initial value of the TABLENAME property.</param>
    '''<param name="rECORD">Initial value of the RECORD property.</param>
    Public Shared Function CreateIMDB_DEFAULTS(ByVal tABLENAME As String, ByVal rECORD() As Byte) As IMDB_DEFAULTS
        Dim imdB_DEFAULTS As IMDB_DEFAULTS = New IMDB_DEFAULTS
        imdB_DEFAULTS.TABLENAME = tABLENAME
        imdB_DEFAULTS.RECORD = rECORD
        Return imdB_DEFAULTS
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property TABLENAME() As String
        Get
            Return _TABLENAME
        End Get
        Set
            If (_TABLENAME <> value) Then
                ReportPropertyChanging("TABLENAME")
                _TABLENAME = StructuralObject.SetValidValue(value, False, "TABLENAME")
                ReportPropertyChanged("TABLENAME")
            End If
        End Set
    End Property
    Private _TABLENAME As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property RECORD() As Byte()
        Get
            Return StructuralObject.GetValidValue(_RECORD)
        End Get
        Set
            ReportPropertyChanging("RECORD")
            _RECORD = StructuralObject.SetValidValue(value, False, "RECORD")
            ReportPropertyChanged("RECORD")
        End Set
    End Property
    Private _RECORD As Byte()

End Class

<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="IMDB_MM")>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
Public Class IMDB_MM
    Inherits EntityObject
    
    '''<summary>
    '''Create a new IMDB_MM object.
    '''</summary>
    '''<param name="mMID">Initial value of the MMID property.</param>
    Public Shared Function CreateIMDB_MM(ByVal mMID As Long) As IMDB_MM
        Dim imdB_MM As IMDB_MM = New IMDB_MM
        imdB_MM.MMID = mMID
        Return imdB_MM
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MMID() As Long
        Get
            Return _MMID
        End Get
        Set
            If (_MMID <> value) Then
                ReportPropertyChanging("MMID")
                _MMID = StructuralObject.SetValidValue(value, "MMID")
                ReportPropertyChanged("MMID")
            End If
        End Set
    End Property
    Private _MMID As Long

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute>
    Public Property DESC() As String
        Get
            Return _DESC
        End Get
        Set
            ReportPropertyChanging("DESC")
            _DESC = StructuralObject.SetValidValue(value, True, "DESC")
            ReportPropertyChanged("DESC")
        End Set
    End Property
    Private _DESC As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MPT() As Integer
        Get
            Return _MPT
        End Get
        Set
            ReportPropertyChanging("MPT")
            _MPT = StructuralObject.SetValidValue(value, "MPT")
            ReportPropertyChanged("MPT")
        End Set
    End Property
    Private _MPT As Integer = 0

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MOV() As Decimal
        Get
            Return _MOV
        End Get
        Set
            ReportPropertyChanging("MOV")
            _MOV = StructuralObject.SetValidValue(value, "MOV")
            ReportPropertyChanged("MOV")
        End Set
    End Property
    Private _MOV As Decimal = 0

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MPQ() As Integer
        Get
            Return _MPQ
        End Get
        Set
            ReportPropertyChanging("MPQ")
            _MPQ = StructuralObject.SetValidValue(value, "MPQ")
            ReportPropertyChanged("MPQ")
        End Set
    End Property
    Private _MPQ As Integer = 0

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    <DataMemberAttribute>
    Public Property TP_DESC() As String
        Get
            Return _TP_DESC
        End Get
        Set
            ReportPropertyChanging("TP_DESC")
            _TP_DESC = StructuralObject.SetValidValue(value, True, "TP_DESC")
            ReportPropertyChanged("TP_DESC")
        End Set
    End Property
    Private _TP_DESC As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MPT_DESC() As String
        Get
            Return _MPT_DESC
        End Get
        Set
            ReportPropertyChanging("MPT_DESC")
            _MPT_DESC = StructuralObject.SetValidValue(value, False, "MPT_DESC")
            ReportPropertyChanged("MPT_DESC")
        End Set
    End Property
    Private _MPT_DESC As String = " "

    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_MMQL_MM", "IMDB_MMQL")>
    <XmlIgnoreAttribute(),
     SoapIgnoreAttribute(),
     DataMemberAttribute()>
    Public Property IMDB_MMQL() As EntityCollection(Of IMDB_MMQL)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of IMDB_MMQL)("ZALVIRIOModel.FK_MMQL_MM", "IMDB_MMQL")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of IMDB_MMQL)("ZALVIRIOModel.FK_MMQL_MM", "IMDB_MMQL", value)
            End If
        End Set
    End Property
    
End Class

<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="IMDB_MMG")>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
Public Class IMDB_MMG
    Inherits EntityObject
    
    '''<summary>
    '''Create a new IMDB_MMG object.
    '''</summary>
    '''<param name="mMGID">Initial value of the MMGID property.</param>
    '''<param name="dESC">Initial value of the DESC property.</param>
    Public Shared Function CreateIMDB_MMG(ByVal mMGID As Integer, ByVal dESC As String) As IMDB_MMG
        Dim imdB_MMG As IMDB_MMG = New IMDB_MMG
        imdB_MMG.MMGID = mMGID
        imdB_MMG.DESC = dESC
        Return imdB_MMG
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MMGID() As Integer
        Get
            Return _MMGID
        End Get
        Set
            If (_MMGID <> value) Then
                ReportPropertyChanging("MMGID")
                _MMGID = StructuralObject.SetValidValue(value, "MMGID")
                ReportPropertyChanged("MMGID")
            End If
        End Set
    End Property
    Private _MMGID As Integer

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property DESC() As String
        Get
            Return _DESC
        End Get
        Set
            ReportPropertyChanging("DESC")
            _DESC = StructuralObject.SetValidValue(value, False, "DESC")
            ReportPropertyChanged("DESC")
        End Set
    End Property
    Private _DESC As String

    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_MMI_MMG", "IMDB_MMI")>
    <XmlIgnoreAttribute(),
     SoapIgnoreAttribute(),
     DataMemberAttribute()>
    Public Property IMDB_MMI() As EntityCollection(Of IMDB_MMI)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of IMDB_MMI)("ZALVIRIOModel.FK_MMI_MMG", "IMDB_MMI")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of IMDB_MMI)("ZALVIRIOModel.FK_MMI_MMG", "IMDB_MMI", value)
            End If
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_MMQL_MMG", "IMDB_MMQL")>
    <XmlIgnoreAttribute(),
     SoapIgnoreAttribute(),
     DataMemberAttribute()>
    Public Property IMDB_MMQL() As EntityCollection(Of IMDB_MMQL)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of IMDB_MMQL)("ZALVIRIOModel.FK_MMQL_MMG", "IMDB_MMQL")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of IMDB_MMQL)("ZALVIRIOModel.FK_MMQL_MMG", "IMDB_MMQL", value)
            End If
        End Set
    End Property
    
End Class

<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="IMDB_MMI")>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
Public Class IMDB_MMI
    Inherits EntityObject
    
    '''<summary>
    '''Create a new IMDB_MMI object.
    '''</summary>
    '''<param name="dID_DESC">Initial value of the DID_DESC property.</param>
    '''<param name="pLU">Initial value of the PLU property.</param>
    '''<param name="mMGID">Initial value of the MMGID property.</param>
    '''<param name="dYT">Initial value of the DYT property.</param>
    Public Shared Function CreateIMDB_MMI(ByVal dID_DESC As String, ByVal pLU As Long, ByVal mMGID As Integer, ByVal dYT As String) As IMDB_MMI
        Dim imdB_MMI As IMDB_MMI = New IMDB_MMI
        imdB_MMI.DID_DESC = dID_DESC
        imdB_MMI.PLU = pLU
        imdB_MMI.MMGID = mMGID
        imdB_MMI.DYT = dYT
        Return imdB_MMI
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property DID_DESC() As String
        Get
            Return _DID_DESC
        End Get
        Set
            If (_DID_DESC <> value) Then
                ReportPropertyChanging("DID_DESC")
                _DID_DESC = StructuralObject.SetValidValue(value, False, "DID_DESC")
                ReportPropertyChanged("DID_DESC")
            End If
        End Set
    End Property
    Private _DID_DESC As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property PLU() As Long
        Get
            Return _PLU
        End Get
        Set
            If (_PLU <> value) Then
                ReportPropertyChanging("PLU")
                _PLU = StructuralObject.SetValidValue(value, "PLU")
                ReportPropertyChanged("PLU")
            End If
        End Set
    End Property
    Private _PLU As Long

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MMGID() As Integer
        Get
            Return _MMGID
        End Get
        Set
            If (_MMGID <> value) Then
                ReportPropertyChanging("MMGID")
                _MMGID = StructuralObject.SetValidValue(value, "MMGID")
                ReportPropertyChanged("MMGID")
            End If
        End Set
    End Property
    Private _MMGID As Integer

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property DYT() As String
        Get
            Return _DYT
        End Get
        Set
            ReportPropertyChanging("DYT")
            _DYT = StructuralObject.SetValidValue(value, False, "DYT")
            ReportPropertyChanged("DYT")
        End Set
    End Property
    Private _DYT As String

    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_MMI_MMG", "IMDB_MMG")>
    <XmlIgnoreAttribute(),
     SoapIgnoreAttribute(),
     DataMemberAttribute()>
    Public Property IMDB_MMG() As IMDB_MMG
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of IMDB_MMG)("ZALVIRIOModel.FK_MMI_MMG", "IMDB_MMG").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of IMDB_MMG)("ZALVIRIOModel.FK_MMI_MMG", "IMDB_MMG").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property IMDB_MMGReference() As EntityReference(Of IMDB_MMG)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of IMDB_MMG)("ZALVIRIOModel.FK_MMI_MMG", "IMDB_MMG")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of IMDB_MMG)("ZALVIRIOModel.FK_MMI_MMG", "IMDB_MMG", value)
            End If
        End Set
    End Property
    
End Class

<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="IMDB_MMQL")>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
Public Class IMDB_MMQL
    Inherits EntityObject
    
    '''<summary>
    '''Create a new IMDB_MMQL object.
    '''</summary>
    '''<param name="mMID">Initial value of the MMID property.</param>
    '''<param name="mMGID">Initial value of the MMGID property.</param>
    '''<param name="gROUP_ID">Initial value of the GROUP_ID property.</param>
    '''<param name="cAPTION">Initial value of the CAPTION property.</param>
    Public Shared Function CreateIMDB_MMQL(ByVal mMID As Long, ByVal mMGID As Integer, ByVal gROUP_ID As Integer, ByVal cAPTION As String) As IMDB_MMQL
        Dim imdB_MMQL As IMDB_MMQL = New IMDB_MMQL
        imdB_MMQL.MMID = mMID
        imdB_MMQL.MMGID = mMGID
        imdB_MMQL.GROUP_ID = gROUP_ID
        imdB_MMQL.CAPTION = cAPTION
        Return imdB_MMQL
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MMID() As Long
        Get
            Return _MMID
        End Get
        Set
            If (_MMID <> value) Then
                ReportPropertyChanging("MMID")
                _MMID = StructuralObject.SetValidValue(value, "MMID")
                ReportPropertyChanged("MMID")
            End If
        End Set
    End Property
    Private _MMID As Long

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MMGID() As Integer
        Get
            Return _MMGID
        End Get
        Set
            If (_MMGID <> value) Then
                ReportPropertyChanging("MMGID")
                _MMGID = StructuralObject.SetValidValue(value, "MMGID")
                ReportPropertyChanged("MMGID")
            End If
        End Set
    End Property
    Private _MMGID As Integer

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property GROUP_ID() As Integer
        Get
            Return _GROUP_ID
        End Get
        Set
            If (_GROUP_ID <> value) Then
                ReportPropertyChanging("GROUP_ID")
                _GROUP_ID = StructuralObject.SetValidValue(value, "GROUP_ID")
                ReportPropertyChanged("GROUP_ID")
            End If
        End Set
    End Property
    Private _GROUP_ID As Integer

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property CAPTION() As String
        Get
            Return _CAPTION
        End Get
        Set
            ReportPropertyChanging("CAPTION")
            _CAPTION = StructuralObject.SetValidValue(value, False, "CAPTION")
            ReportPropertyChanged("CAPTION")
        End Set
    End Property
    Private _CAPTION As String

    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_MMQL_MM", "IMDB_MM")>
    <XmlIgnoreAttribute(),
     SoapIgnoreAttribute(),
     DataMemberAttribute()>
    Public Property IMDB_MM() As IMDB_MM
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of IMDB_MM)("ZALVIRIOModel.FK_MMQL_MM", "IMDB_MM").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of IMDB_MM)("ZALVIRIOModel.FK_MMQL_MM", "IMDB_MM").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property IMDB_MMReference() As EntityReference(Of IMDB_MM)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of IMDB_MM)("ZALVIRIOModel.FK_MMQL_MM", "IMDB_MM")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of IMDB_MM)("ZALVIRIOModel.FK_MMQL_MM", "IMDB_MM", value)
            End If
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_MMQL_MMG", "IMDB_MMG")>
    <XmlIgnoreAttribute(),
     SoapIgnoreAttribute(),
     DataMemberAttribute()>
    Public Property IMDB_MMG() As IMDB_MMG
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of IMDB_MMG)("ZALVIRIOModel.FK_MMQL_MMG", "IMDB_MMG").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of IMDB_MMG)("ZALVIRIOModel.FK_MMQL_MMG", "IMDB_MMG").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property IMDB_MMGReference() As EntityReference(Of IMDB_MMG)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of IMDB_MMG)("ZALVIRIOModel.FK_MMQL_MMG", "IMDB_MMG")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of IMDB_MMG)("ZALVIRIOModel.FK_MMQL_MMG", "IMDB_MMG", value)
            End If
        End Set
    End Property
    
End Class

<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="IMDB_RECORDS")>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
Public Class IMDB_RECORDS
    Inherits EntityObject
    
    '''<summary>
    '''Create a new IMDB_RECORDS object.
    '''</summary>
    '''<param name="mID">Initial value of the MID property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    '''<param name="tABLE_NAME">Initial value of the TABLE_NAME property.</param>
    '''<param name="rOW_ID">Initial value of the ROW_ID property.</param>
    '''<param name="rECORD">Initial value of the RECORD property.</param>
    Public Shared Function CreateIMDB_RECORDS(ByVal mID As Integer, ByVal nETID As Integer, ByVal tABLE_NAME As String, ByVal rOW_ID As String, ByVal rECORD() As Byte) As IMDB_RECORDS
        Dim imdB_RECORDS As IMDB_RECORDS = New IMDB_RECORDS
        imdB_RECORDS.MID = mID
        imdB_RECORDS.NETID = nETID
        imdB_RECORDS.TABLE_NAME = tABLE_NAME
        imdB_RECORDS.ROW_ID = rOW_ID
        imdB_RECORDS.RECORD = rECORD
        Return imdB_RECORDS
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property MID() As Integer
        Get
            Return _MID
        End Get
        Set
            If (_MID <> value) Then
                ReportPropertyChanging("MID")
                _MID = StructuralObject.SetValidValue(value, "MID")
                ReportPropertyChanged("MID")
            End If
        End Set
    End Property
    Private _MID As Integer

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property NETID() As Integer
        Get
            Return _NETID
        End Get
        Set
            If (_NETID <> value) Then
                ReportPropertyChanging("NETID")
                _NETID = StructuralObject.SetValidValue(value, "NETID")
                ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    Private _NETID As Integer

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property TABLE_NAME() As String
        Get
            Return _TABLE_NAME
        End Get
        Set
            If (_TABLE_NAME <> value) Then
                ReportPropertyChanging("TABLE_NAME")
                _TABLE_NAME = StructuralObject.SetValidValue(value, False, "TABLE_NAME")
                ReportPropertyChanged("TABLE_NAME")
            End If
        End Set
    End Property
    Private _TABLE_NAME As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property ROW_ID() As String
        Get
            Return _ROW_ID
        End Get
        Set
            If (_ROW_ID <> value) Then
                ReportPropertyChanging("ROW_ID")
                _ROW_ID = StructuralObject.SetValidValue(value, False, "ROW_ID")
                ReportPropertyChanged("ROW_ID")
            End If
        End Set
    End Property
    Private _ROW_ID As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute>
    Public Property RECORD() As Byte()
        Get
            Return StructuralObject.GetValidValue(_RECORD)
        End Get
        Set
            ReportPropertyChanging("RECORD")
            _RECORD = StructuralObject.SetValidValue(value, False, "RECORD")
            ReportPropertyChanged("RECORD")
        End Set
    End Property
    Private _RECORD As Byte()

    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_BLOB_SCALE", "SCALE")>
    <XmlIgnoreAttribute(),
     SoapIgnoreAttribute(),
     DataMemberAttribute()>
    Public Property SCALE() As SCALE
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of SCALE)("ZALVIRIOModel.FK_BLOB_SCALE", "SCALE").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of SCALE)("ZALVIRIOModel.FK_BLOB_SCALE", "SCALE").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property SCALEReference() As EntityReference(Of SCALE)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of SCALE)("ZALVIRIOModel.FK_BLOB_SCALE", "SCALE")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of SCALE)("ZALVIRIOModel.FK_BLOB_SCALE", "SCALE", value)
            End If
        End Set
    End Property
    
End Class
