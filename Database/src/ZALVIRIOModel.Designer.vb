Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' There are no comments for PAYMENT_TYPE_SALES in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="PAYMENT_TYPE_SALES"),  _
 Serializable(),  _
 DataContract(IsReference:=true)>  _
Partial Public Class PAYMENT_TYPE_SALES
    Inherits EntityObject
    '''<summary>
    ''' There are no comments for Property ID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ID() As Long
        Get
            Return Me._ID
        End Get
        Set
            If (Me._ID <> value) Then
                Me.ReportPropertyChanging("ID")
                Me._ID = StructuralObject.SetValidValue(value, "ID")
                Me.ReportPropertyChanged("ID")
            End If
        End Set
    End Property
    Private _ID As Long
    
    '''<summary>
    ''' There are no comments for Property TOTAL_NAME in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property TOTAL_NAME() As String
        Get
            Return Me._TOTAL_NAME
        End Get
        Set
            Me.ReportPropertyChanging("TOTAL_NAME")
            Me._TOTAL_NAME = StructuralObject.SetValidValue(value, false, "TOTAL_NAME")
            Me.ReportPropertyChanged("TOTAL_NAME")
        End Set
    End Property
    Private _TOTAL_NAME As String
    
    '''<summary>
    ''' There are no comments for Property COLLECT_DATE in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property COLLECT_DATE() As Date
        Get
            Return Me._COLLECT_DATE
        End Get
        Set
            Me.ReportPropertyChanging("COLLECT_DATE")
            Me._COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
            Me.ReportPropertyChanged("COLLECT_DATE")
        End Set
    End Property
    Private _COLLECT_DATE As Date
    
    '''<summary>
    ''' There are no comments for Property NETID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property NETID() As Global.System.Nullable(Of Integer)
        Get
            Return Me._NETID
        End Get
        Set
            Me.ReportPropertyChanging("NETID")
            Me._NETID = StructuralObject.SetValidValue(value, "NETID")
            Me.ReportPropertyChanged("NETID")
        End Set
    End Property
    Private _NETID As Global.System.Nullable(Of Integer)
    
    '''<summary>
    ''' There are no comments for Property MID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property MID() As Global.System.Nullable(Of Integer)
        Get
            Return Me._MID
        End Get
        Set
            Me.ReportPropertyChanging("MID")
            Me._MID = StructuralObject.SetValidValue(value, "MID")
            Me.ReportPropertyChanged("MID")
        End Set
    End Property
    Private _MID As Global.System.Nullable(Of Integer)
    
    '''<summary>
    ''' There are no comments for Property OPID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property OPID() As Global.System.Nullable(Of Integer)
        Get
            Return Me._OPID
        End Get
        Set
            Me.ReportPropertyChanging("OPID")
            Me._OPID = StructuralObject.SetValidValue(value, "OPID")
            Me.ReportPropertyChanged("OPID")
        End Set
    End Property
    Private _OPID As Global.System.Nullable(Of Integer)
    
    '''<summary>
    ''' There are no comments for Property PYT1 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT1() As Decimal
        Get
            Return Me._PYT1
        End Get
        Set
            Me.ReportPropertyChanging("PYT1")
            Me._PYT1 = StructuralObject.SetValidValue(value, "PYT1")
            Me.ReportPropertyChanged("PYT1")
        End Set
    End Property
    Private _PYT1 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT2 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT2() As Decimal
        Get
            Return Me._PYT2
        End Get
        Set
            Me.ReportPropertyChanging("PYT2")
            Me._PYT2 = StructuralObject.SetValidValue(value, "PYT2")
            Me.ReportPropertyChanged("PYT2")
        End Set
    End Property
    Private _PYT2 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT3 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT3() As Decimal
        Get
            Return Me._PYT3
        End Get
        Set
            Me.ReportPropertyChanging("PYT3")
            Me._PYT3 = StructuralObject.SetValidValue(value, "PYT3")
            Me.ReportPropertyChanged("PYT3")
        End Set
    End Property
    Private _PYT3 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT4 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT4() As Decimal
        Get
            Return Me._PYT4
        End Get
        Set
            Me.ReportPropertyChanging("PYT4")
            Me._PYT4 = StructuralObject.SetValidValue(value, "PYT4")
            Me.ReportPropertyChanged("PYT4")
        End Set
    End Property
    Private _PYT4 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT5 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT5() As Decimal
        Get
            Return Me._PYT5
        End Get
        Set
            Me.ReportPropertyChanging("PYT5")
            Me._PYT5 = StructuralObject.SetValidValue(value, "PYT5")
            Me.ReportPropertyChanged("PYT5")
        End Set
    End Property
    Private _PYT5 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT6 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT6() As Decimal
        Get
            Return Me._PYT6
        End Get
        Set
            Me.ReportPropertyChanging("PYT6")
            Me._PYT6 = StructuralObject.SetValidValue(value, "PYT6")
            Me.ReportPropertyChanged("PYT6")
        End Set
    End Property
    Private _PYT6 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT7 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT7() As Decimal
        Get
            Return Me._PYT7
        End Get
        Set
            Me.ReportPropertyChanging("PYT7")
            Me._PYT7 = StructuralObject.SetValidValue(value, "PYT7")
            Me.ReportPropertyChanged("PYT7")
        End Set
    End Property
    Private _PYT7 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT8 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT8() As Decimal
        Get
            Return Me._PYT8
        End Get
        Set
            Me.ReportPropertyChanging("PYT8")
            Me._PYT8 = StructuralObject.SetValidValue(value, "PYT8")
            Me.ReportPropertyChanged("PYT8")
        End Set
    End Property
    Private _PYT8 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT9 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT9() As Decimal
        Get
            Return Me._PYT9
        End Get
        Set
            Me.ReportPropertyChanging("PYT9")
            Me._PYT9 = StructuralObject.SetValidValue(value, "PYT9")
            Me.ReportPropertyChanged("PYT9")
        End Set
    End Property
    Private _PYT9 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT10 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT10() As Decimal
        Get
            Return Me._PYT10
        End Get
        Set
            Me.ReportPropertyChanging("PYT10")
            Me._PYT10 = StructuralObject.SetValidValue(value, "PYT10")
            Me.ReportPropertyChanged("PYT10")
        End Set
    End Property
    Private _PYT10 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT11 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT11() As Decimal
        Get
            Return Me._PYT11
        End Get
        Set
            Me.ReportPropertyChanging("PYT11")
            Me._PYT11 = StructuralObject.SetValidValue(value, "PYT11")
            Me.ReportPropertyChanged("PYT11")
        End Set
    End Property
    Private _PYT11 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT12 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT12() As Decimal
        Get
            Return Me._PYT12
        End Get
        Set
            Me.ReportPropertyChanging("PYT12")
            Me._PYT12 = StructuralObject.SetValidValue(value, "PYT12")
            Me.ReportPropertyChanged("PYT12")
        End Set
    End Property
    Private _PYT12 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT13 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT13() As Decimal
        Get
            Return Me._PYT13
        End Get
        Set
            Me.ReportPropertyChanging("PYT13")
            Me._PYT13 = StructuralObject.SetValidValue(value, "PYT13")
            Me.ReportPropertyChanged("PYT13")
        End Set
    End Property
    Private _PYT13 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT14 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT14() As Decimal
        Get
            Return Me._PYT14
        End Get
        Set
            Me.ReportPropertyChanging("PYT14")
            Me._PYT14 = StructuralObject.SetValidValue(value, "PYT14")
            Me.ReportPropertyChanged("PYT14")
        End Set
    End Property
    Private _PYT14 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT15 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT15() As Decimal
        Get
            Return Me._PYT15
        End Get
        Set
            Me.ReportPropertyChanging("PYT15")
            Me._PYT15 = StructuralObject.SetValidValue(value, "PYT15")
            Me.ReportPropertyChanged("PYT15")
        End Set
    End Property
    Private _PYT15 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT16 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT16() As Decimal
        Get
            Return Me._PYT16
        End Get
        Set
            Me.ReportPropertyChanging("PYT16")
            Me._PYT16 = StructuralObject.SetValidValue(value, "PYT16")
            Me.ReportPropertyChanged("PYT16")
        End Set
    End Property
    Private _PYT16 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT17 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT17() As Decimal
        Get
            Return Me._PYT17
        End Get
        Set
            Me.ReportPropertyChanging("PYT17")
            Me._PYT17 = StructuralObject.SetValidValue(value, "PYT17")
            Me.ReportPropertyChanged("PYT17")
        End Set
    End Property
    Private _PYT17 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT18 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT18() As Decimal
        Get
            Return Me._PYT18
        End Get
        Set
            Me.ReportPropertyChanging("PYT18")
            Me._PYT18 = StructuralObject.SetValidValue(value, "PYT18")
            Me.ReportPropertyChanged("PYT18")
        End Set
    End Property
    Private _PYT18 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT19 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT19() As Decimal
        Get
            Return Me._PYT19
        End Get
        Set
            Me.ReportPropertyChanging("PYT19")
            Me._PYT19 = StructuralObject.SetValidValue(value, "PYT19")
            Me.ReportPropertyChanged("PYT19")
        End Set
    End Property
    Private _PYT19 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT20 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT20() As Decimal
        Get
            Return Me._PYT20
        End Get
        Set
            Me.ReportPropertyChanging("PYT20")
            Me._PYT20 = StructuralObject.SetValidValue(value, "PYT20")
            Me.ReportPropertyChanged("PYT20")
        End Set
    End Property
    Private _PYT20 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for Property PYT0 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PYT0() As Decimal
        Get
            Return Me._PYT0
        End Get
        Set
            Me.ReportPropertyChanging("PYT0")
            Me._PYT0 = StructuralObject.SetValidValue(value, "PYT0")
            Me.ReportPropertyChanged("PYT0")
        End Set
    End Property
    Private _PYT0 As Decimal = Decimal.Zero
    
    '''<summary>
    ''' There are no comments for MCTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "MCTOT__NETWORK1", "MCTOT")>  _
    Public Property MCTOTs() As EntityCollection(Of MCTOT)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of MCTOT)("ZALVIRIOModel.MCTOT__NETWORK1", "MCTOT")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of MCTOT)("ZALVIRIOModel.MCTOT__NETWORK1", "MCTOT", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for OTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OPR_OTOT1", "OTOT")>  _
    Public Property OTOTs() As EntityCollection(Of OTOT)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OTOT)("ZALVIRIOModel.OPR_OTOT1", "OTOT")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OTOT)("ZALVIRIOModel.OPR_OTOT1", "OTOT", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for OTOTSALE in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OPR_OTOTSALES1", "OTOTSALE")>  _
    Public Property OTOTSALES() As EntityCollection(Of OTOTSALE)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OTOTSALE)("ZALVIRIOModel.OPR_OTOTSALES1", "OTOTSALE")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OTOTSALE)("ZALVIRIOModel.OPR_OTOTSALES1", "OTOTSALE", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for SCTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_SCTOT_PAYMENT_TYPE_SALES", "SCTOT")>  _
    Public Property SCTOTs() As EntityCollection(Of SCTOT)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of SCTOT)("ZALVIRIOModel.FK_SCTOT_PAYMENT_TYPE_SALES", "SCTOT")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of SCTOT)("ZALVIRIOModel.FK_SCTOT_PAYMENT_TYPE_SALES", "SCTOT", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' Create a new PAYMENT_TYPE_SALES object.
    '''</summary>
    '''<param name="id">Initial value of the ID property.</param>
    '''<param name="tOTAL_NAME">Initial value of the TOTAL_NAME property.</param>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    Public Shared Function CreatePAYMENT_TYPE_SALES(ByVal id As Long, ByVal tOTAL_NAME As String, ByVal cOLLECT_DATE As Date) As PAYMENT_TYPE_SALES
        Dim payment_type_sales As PAYMENT_TYPE_SALES = New PAYMENT_TYPE_SALES()
        payment_type_sales.ID = id
        payment_type_sales.TOTAL_NAME = tOTAL_NAME
        payment_type_sales.COLLECT_DATE = cOLLECT_DATE
        Return payment_type_sales
    End Function
    
End Class
    
'''<summary>
''' There are no comments for PLU in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="PLU"),  _
 Serializable(),  _
 DataContract(IsReference:=true)>  _
Partial Public Class PLU
    Inherits EntityObject
    '''<summary>
    ''' There are no comments for Property DID in the schema.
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
    ''' There are no comments for Property PLU1 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PLU1() As Long
        Get
            Return Me._PLU1
        End Get
        Set
            If (Me._PLU1 <> value) Then
                Me.ReportPropertyChanging("PLU1")
                Me._PLU1 = StructuralObject.SetValidValue(value, "PLU1")
                Me.ReportPropertyChanged("PLU1")
            End If
        End Set
    End Property
    Private _PLU1 As Long
    
    '''<summary>
    ''' There are no comments for Property DYT in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property DYT() As String
        Get
            Return Me._DYT
        End Get
        Set
            Me.ReportPropertyChanging("DYT")
            Me._DYT = StructuralObject.SetValidValue(value, true, "DYT")
            Me.ReportPropertyChanged("DYT")
        End Set
    End Property
    Private _DYT As String
    
    '''<summary>
    ''' There are no comments for Property CP in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CP() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._CP
        End Get
        Set
            Me.ReportPropertyChanging("CP")
            Me._CP = StructuralObject.SetValidValue(value, "CP")
            Me.ReportPropertyChanged("CP")
        End Set
    End Property
    Private _CP As Global.System.Nullable(Of Decimal) = Global.System.Nullable(Of Decimal).op_Implicit(Decimal.Zero)
    
    '''<summary>
    ''' There are no comments for Property LGID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property LGID() As Global.System.Nullable(Of Integer)
        Get
            Return Me._LGID
        End Get
        Set
            Me.ReportPropertyChanging("LGID")
            Me._LGID = StructuralObject.SetValidValue(value, "LGID")
            Me.ReportPropertyChanged("LGID")
        End Set
    End Property
    Private _LGID As Global.System.Nullable(Of Integer) = Global.System.Nullable(Of Integer).op_Implicit(0)
    
    '''<summary>
    ''' There are no comments for Property EAN in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property EAN() As String
        Get
            Return Me._EAN
        End Get
        Set
            Me.ReportPropertyChanging("EAN")
            Me._EAN = StructuralObject.SetValidValue(value, true, "EAN")
            Me.ReportPropertyChanged("EAN")
        End Set
    End Property
    Private _EAN As String
    
    '''<summary>
    ''' There are no comments for Property P1 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property P1() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._P1
        End Get
        Set
            Me.ReportPropertyChanging("P1")
            Me._P1 = StructuralObject.SetValidValue(value, "P1")
            Me.ReportPropertyChanged("P1")
        End Set
    End Property
    Private _P1 As Global.System.Nullable(Of Decimal)
    
    '''<summary>
    ''' There are no comments for Property PT in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PT() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PT
        End Get
        Set
            Me.ReportPropertyChanging("PT")
            Me._PT = StructuralObject.SetValidValue(value, "PT")
            Me.ReportPropertyChanged("PT")
        End Set
    End Property
    Private _PT As Global.System.Nullable(Of Integer) = Global.System.Nullable(Of Integer).op_Implicit(0)
    
    '''<summary>
    ''' There are no comments for Property PMD in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PMD() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PMD
        End Get
        Set
            Me.ReportPropertyChanging("PMD")
            Me._PMD = StructuralObject.SetValidValue(value, "PMD")
            Me.ReportPropertyChanged("PMD")
        End Set
    End Property
    Private _PMD As Global.System.Nullable(Of Integer)
    
    '''<summary>
    ''' There are no comments for DEPT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "DEPT_PLU", "DEPT")>  _
    Public Property DEPT() As DEPT
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of DEPT)("ZALVIRIOModel.DEPT_PLU", "DEPT").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of DEPT)("ZALVIRIOModel.DEPT_PLU", "DEPT").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property DEPTReference() As EntityReference(Of DEPT)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of DEPT)("ZALVIRIOModel.DEPT_PLU", "DEPT")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of DEPT)("ZALVIRIOModel.DEPT_PLU", "DEPT", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for PLUTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PLU_PLUTOT", "PLUTOT")>  _
    Public Property PLUTOTs() As EntityCollection(Of PLUTOT)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of PLUTOT)("ZALVIRIOModel.PLU_PLUTOT", "PLUTOT")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of PLUTOT)("ZALVIRIOModel.PLU_PLUTOT", "PLUTOT", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for PTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PLU_PTOT", "PTOT")>  _
    Public Property PTOTs() As EntityCollection(Of PTOT)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of PTOT)("ZALVIRIOModel.PLU_PTOT", "PTOT")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of PTOT)("ZALVIRIOModel.PLU_PTOT", "PTOT", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' Create a new PLU object.
    '''</summary>
    '''<param name="dID">Initial value of the DID property.</param>
    '''<param name="pLU1">Initial value of the PLU1 property.</param>
    Public Shared Function CreatePLU(ByVal dID As Integer, ByVal pLU1 As Long) As PLU
        Dim newPlu As PLU = New PLU()
        newPlu.DID = dID
        newPlu.PLU1 = pLU1
        Return newPlu
    End Function
    
End Class
    
'''<summary>
''' There are no comments for PLUGRP in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="PLUGRP"),  _
 Serializable(),  _
 DataContract(IsReference:=true)>  _
Partial Public Class PLUGRP
    Inherits EntityObject
    '''<summary>
    ''' There are no comments for Property LGID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property LGID() As Integer
        Get
            Return Me._LGID
        End Get
        Set
            If (Me._LGID <> value) Then
                Me.ReportPropertyChanging("LGID")
                Me._LGID = StructuralObject.SetValidValue(value, "LGID")
                Me.ReportPropertyChanged("LGID")
            End If
        End Set
    End Property
    Private _LGID As Integer
    
    '''<summary>
    ''' There are no comments for Property DESC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property DESC() As String
        Get
            Return Me._DESC
        End Get
        Set
            Me.ReportPropertyChanging("DESC")
            Me._DESC = StructuralObject.SetValidValue(value, true, "DESC")
            Me.ReportPropertyChanged("DESC")
        End Set
    End Property
    Private _DESC As String
    
    '''<summary>
    ''' There are no comments for Property LGIDPG in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property LGIDPG() As Global.System.Nullable(Of Integer)
        Get
            Return Me._LGIDPG
        End Get
        Set
            Me.ReportPropertyChanging("LGIDPG")
            Me._LGIDPG = StructuralObject.SetValidValue(value, "LGIDPG")
            Me.ReportPropertyChanged("LGIDPG")
        End Set
    End Property
    Private _LGIDPG As Global.System.Nullable(Of Integer) = Global.System.Nullable(Of Integer).op_Implicit(0)
    
    '''<summary>
    ''' There are no comments for LGTOT in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "PLUGRP_LGTOT", "LGTOT")>  _
    Public Property LGTOTs() As EntityCollection(Of LGTOT)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of LGTOT)("ZALVIRIOModel.PLUGRP_LGTOT", "LGTOT")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of LGTOT)("ZALVIRIOModel.PLUGRP_LGTOT", "LGTOT", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' Create a new PLUGRP object.
    '''</summary>
    '''<param name="lGID">Initial value of the LGID property.</param>
    Public Shared Function CreatePLUGRP(ByVal lGID As Integer) As PLUGRP
        Dim plugroup As PLUGRP = New PLUGRP()
        plugroup.LGID = lGID
        Return plugroup
    End Function
    
End Class
    
