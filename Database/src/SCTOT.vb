Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Xml.Serialization

''' <summary>
''' Entity Framework entity with a two-part key, COLLECT_DATE and NETID, plus many nullable Decimal
''' and Integer columns. Setting IsReference to True on the DataContract makes
''' DataContractSerializer keep object identity. An SCTOT reached again through NETWORK or
''' PAYMENT_TYPE_SALES is then written as a reference, instead of being copied or recursed into.
''' Serializable additionally permits binary serialization of the same object.
''' </summary>
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True),System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="SCTOT"),Global.System.Serializable> _
Public Class SCTOT
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    
    '''<summary>
    ''' There are no comments for Property COLLECT_DATE in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property COLLECT_DATE() As Date
        Get
            Return Me._COLLECT_DATE
        End Get
        Set
            ' Only the two key setters compare before reporting. Reporting a change to a key
            ' property on an entity the context has loaded or attached makes Entity Framework
            ' throw InvalidOperationException. This check lets code assign the same COLLECT_DATE
            ' again without failing. A different value on such an entity still throws.
            If (Me._COLLECT_DATE <> value) Then
                ' Changing has to be reported before the field is written. At that point the
                ' change tracker can still read and keep the old value as the original. Reporting
                ' only after the write would leave it nothing to compare against.
                Me.ReportPropertyChanging("COLLECT_DATE")
                Me._COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                ' Reporting Changed after the write marks the property modified in the context. It
                ' also raises PropertyChanged, which Windows Forms data binding listens to.
                Me.ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    ''' <summary>
    ''' With no initializer this holds Date.MinValue until assigned. Date keeps a time of day, so
    ''' midnight and noon of the same day are two different keys for the same network.
    ''' </summary>
    Private _COLLECT_DATE As Date
    
    '''<summary>
    ''' There are no comments for Property ADWPM1 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM1() As Global.System.Nullable(Of Decimal)
        Get
            ' ADWPM1 through ADWPM15 are fifteen separate columns, and no indexer or array covers
            ' them. Code that chooses one by number has to map each number to its own property. A
            ' sixteenth slot would need its own column and its own property in the model.
            Return Me._ADWPM1
        End Get
        Set
            ' Unlike the key setters, the other scalar setters do not compare values. Every
            ' assignment raises both change events, even when the value is unchanged. On a tracked
            ' entity this marks the property modified, so it can be written on SaveChanges.
            ' Comparing before assigning is how a caller avoids an update that changes nothing.
            Me.ReportPropertyChanging("ADWPM1")
            ' Nothing is accepted and saved as NULL; the attribute above maps the column as
            ' nullable. The property name is what SetValidValue uses to identify the property.
            Me._ADWPM1 = StructuralObject.SetValidValue(value, "ADWPM1")
            Me.ReportPropertyChanged("ADWPM1")
        End Set
    End Property
    ''' <summary>
    ''' The field starts at 0, not Nothing, so an SCTOT built with New or CreateSCTOT inserts 0 here
    ''' unless Nothing is assigned. Rows read from the database overwrite this default, so a NULL
    ''' column arrives as Nothing. Visual Basic Nullable arithmetic carries Nothing through: 12.5 +
    ''' Nothing gives Nothing. A running total over several rows therefore becomes Nothing at the
    ''' first NULL unless GetValueOrDefault is used.
    ''' </summary>
    Private _ADWPM1 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM2 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM2() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM2
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM2")
            Me._ADWPM2 = StructuralObject.SetValidValue(value, "ADWPM2")
            Me.ReportPropertyChanged("ADWPM2")
        End Set
    End Property
    Private _ADWPM2 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM3 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM3() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM3
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM3")
            Me._ADWPM3 = StructuralObject.SetValidValue(value, "ADWPM3")
            Me.ReportPropertyChanged("ADWPM3")
        End Set
    End Property
    Private _ADWPM3 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM4 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM4() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM4
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM4")
            Me._ADWPM4 = StructuralObject.SetValidValue(value, "ADWPM4")
            Me.ReportPropertyChanged("ADWPM4")
        End Set
    End Property
    Private _ADWPM4 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM5 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM5() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM5
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM5")
            Me._ADWPM5 = StructuralObject.SetValidValue(value, "ADWPM5")
            Me.ReportPropertyChanged("ADWPM5")
        End Set
    End Property
    Private _ADWPM5 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM6 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM6() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM6
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM6")
            Me._ADWPM6 = StructuralObject.SetValidValue(value, "ADWPM6")
            Me.ReportPropertyChanged("ADWPM6")
        End Set
    End Property
    Private _ADWPM6 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM7 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM7() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM7
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM7")
            Me._ADWPM7 = StructuralObject.SetValidValue(value, "ADWPM7")
            Me.ReportPropertyChanged("ADWPM7")
        End Set
    End Property
    Private _ADWPM7 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM8 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM8() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM8
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM8")
            Me._ADWPM8 = StructuralObject.SetValidValue(value, "ADWPM8")
            Me.ReportPropertyChanged("ADWPM8")
        End Set
    End Property
    Private _ADWPM8 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM9 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM9() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM9
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM9")
            Me._ADWPM9 = StructuralObject.SetValidValue(value, "ADWPM9")
            Me.ReportPropertyChanged("ADWPM9")
        End Set
    End Property
    Private _ADWPM9 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM10 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM10() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM10
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM10")
            Me._ADWPM10 = StructuralObject.SetValidValue(value, "ADWPM10")
            Me.ReportPropertyChanged("ADWPM10")
        End Set
    End Property
    Private _ADWPM10 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM11 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM11() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM11
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM11")
            Me._ADWPM11 = StructuralObject.SetValidValue(value, "ADWPM11")
            Me.ReportPropertyChanged("ADWPM11")
        End Set
    End Property
    Private _ADWPM11 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM12 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM12() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM12
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM12")
            Me._ADWPM12 = StructuralObject.SetValidValue(value, "ADWPM12")
            Me.ReportPropertyChanged("ADWPM12")
        End Set
    End Property
    Private _ADWPM12 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM13 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM13() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM13
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM13")
            Me._ADWPM13 = StructuralObject.SetValidValue(value, "ADWPM13")
            Me.ReportPropertyChanged("ADWPM13")
        End Set
    End Property
    Private _ADWPM13 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM14 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM14() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM14
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM14")
            Me._ADWPM14 = StructuralObject.SetValidValue(value, "ADWPM14")
            Me.ReportPropertyChanged("ADWPM14")
        End Set
    End Property
    Private _ADWPM14 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ADWPM15 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADWPM15() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ADWPM15
        End Get
        Set
            Me.ReportPropertyChanging("ADWPM15")
            Me._ADWPM15 = StructuralObject.SetValidValue(value, "ADWPM15")
            Me.ReportPropertyChanged("ADWPM15")
        End Set
    End Property
    Private _ADWPM15 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property CA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._CA
        End Get
        Set
            Me.ReportPropertyChanging("CA")
            Me._CA = StructuralObject.SetValidValue(value, "CA")
            Me.ReportPropertyChanged("CA")
        End Set
    End Property
    Private _CA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property DSA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DSA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._DSA
        End Get
        Set
            Me.ReportPropertyChanging("DSA")
            Me._DSA = StructuralObject.SetValidValue(value, "DSA")
            Me.ReportPropertyChanged("DSA")
        End Set
    End Property
    Private _DSA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property DSC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DSC() As Global.System.Nullable(Of Integer)
        Get
            ' Integer columns hold at most 2,147,483,647. Under Visual Basic's default integer
            ' overflow checking, caller code that adds past that limit gets an OverflowException
            ' before any value reaches this setter.
            Return Me._DSC
        End Get
        Set
            Me.ReportPropertyChanging("DSC")
            Me._DSC = StructuralObject.SetValidValue(value, "DSC")
            Me.ReportPropertyChanged("DSC")
        End Set
    End Property
    ''' <summary>
    ''' Integer properties also start at 0 rather than Nothing, so a new row stores 0 unless Nothing
    ''' is assigned.
    ''' </summary>
    Private _DSC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property FLA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FLA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._FLA
        End Get
        Set
            Me.ReportPropertyChanging("FLA")
            Me._FLA = StructuralObject.SetValidValue(value, "FLA")
            Me.ReportPropertyChanged("FLA")
        End Set
    End Property
    Private _FLA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property LCA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property LCA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._LCA
        End Get
        Set
            Me.ReportPropertyChanging("LCA")
            Me._LCA = StructuralObject.SetValidValue(value, "LCA")
            Me.ReportPropertyChanged("LCA")
        End Set
    End Property
    Private _LCA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property NSC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NSC() As Global.System.Nullable(Of Integer)
        Get
            Return Me._NSC
        End Get
        Set
            Me.ReportPropertyChanging("NSC")
            Me._NSC = StructuralObject.SetValidValue(value, "NSC")
            Me.ReportPropertyChanged("NSC")
        End Set
    End Property
    Private _NSC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property OA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property OA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._OA
        End Get
        Set
            Me.ReportPropertyChanging("OA")
            Me._OA = StructuralObject.SetValidValue(value, "OA")
            Me.ReportPropertyChanged("OA")
        End Set
    End Property
    Private _OA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property OC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property OC() As Global.System.Nullable(Of Integer)
        Get
            Return Me._OC
        End Get
        Set
            Me.ReportPropertyChanging("OC")
            Me._OC = StructuralObject.SetValidValue(value, "OC")
            Me.ReportPropertyChanged("OC")
        End Set
    End Property
    Private _OC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property POA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property POA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._POA
        End Get
        Set
            Me.ReportPropertyChanging("POA")
            Me._POA = StructuralObject.SetValidValue(value, "POA")
            Me.ReportPropertyChanged("POA")
        End Set
    End Property
    Private _POA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property POC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property POC() As Global.System.Nullable(Of Integer)
        Get
            Return Me._POC
        End Get
        Set
            Me.ReportPropertyChanging("POC")
            Me._POC = StructuralObject.SetValidValue(value, "POC")
            Me.ReportPropertyChanged("POC")
        End Set
    End Property
    Private _POC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC1 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC1() As Global.System.Nullable(Of Integer)
        Get
            ' PYC1 through PYC15 follow the same fixed fifteen-column layout as ADWPM1 to ADWPM15,
            ' but as Integer rather than Decimal. Matching slot numbers across the series is kept
            ' only by code outside this class.
            Return Me._PYC1
        End Get
        Set
            Me.ReportPropertyChanging("PYC1")
            Me._PYC1 = StructuralObject.SetValidValue(value, "PYC1")
            Me.ReportPropertyChanged("PYC1")
        End Set
    End Property
    Private _PYC1 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC2 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC2() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC2
        End Get
        Set
            Me.ReportPropertyChanging("PYC2")
            Me._PYC2 = StructuralObject.SetValidValue(value, "PYC2")
            Me.ReportPropertyChanged("PYC2")
        End Set
    End Property
    Private _PYC2 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC3 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC3() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC3
        End Get
        Set
            Me.ReportPropertyChanging("PYC3")
            Me._PYC3 = StructuralObject.SetValidValue(value, "PYC3")
            Me.ReportPropertyChanged("PYC3")
        End Set
    End Property
    Private _PYC3 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC4 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC4() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC4
        End Get
        Set
            Me.ReportPropertyChanging("PYC4")
            Me._PYC4 = StructuralObject.SetValidValue(value, "PYC4")
            Me.ReportPropertyChanged("PYC4")
        End Set
    End Property
    Private _PYC4 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC5 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC5() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC5
        End Get
        Set
            Me.ReportPropertyChanging("PYC5")
            Me._PYC5 = StructuralObject.SetValidValue(value, "PYC5")
            Me.ReportPropertyChanged("PYC5")
        End Set
    End Property
    Private _PYC5 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC6 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC6() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC6
        End Get
        Set
            Me.ReportPropertyChanging("PYC6")
            Me._PYC6 = StructuralObject.SetValidValue(value, "PYC6")
            Me.ReportPropertyChanged("PYC6")
        End Set
    End Property
    Private _PYC6 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC7 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC7() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC7
        End Get
        Set
            Me.ReportPropertyChanging("PYC7")
            Me._PYC7 = StructuralObject.SetValidValue(value, "PYC7")
            Me.ReportPropertyChanged("PYC7")
        End Set
    End Property
    Private _PYC7 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC8 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC8() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC8
        End Get
        Set
            Me.ReportPropertyChanging("PYC8")
            Me._PYC8 = StructuralObject.SetValidValue(value, "PYC8")
            Me.ReportPropertyChanged("PYC8")
        End Set
    End Property
    Private _PYC8 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC9 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC9() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC9
        End Get
        Set
            Me.ReportPropertyChanging("PYC9")
            Me._PYC9 = StructuralObject.SetValidValue(value, "PYC9")
            Me.ReportPropertyChanged("PYC9")
        End Set
    End Property
    Private _PYC9 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC10 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC10() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC10
        End Get
        Set
            Me.ReportPropertyChanging("PYC10")
            Me._PYC10 = StructuralObject.SetValidValue(value, "PYC10")
            Me.ReportPropertyChanged("PYC10")
        End Set
    End Property
    Private _PYC10 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC11 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC11() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC11
        End Get
        Set
            Me.ReportPropertyChanging("PYC11")
            Me._PYC11 = StructuralObject.SetValidValue(value, "PYC11")
            Me.ReportPropertyChanged("PYC11")
        End Set
    End Property
    Private _PYC11 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC12 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC12() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC12
        End Get
        Set
            Me.ReportPropertyChanging("PYC12")
            Me._PYC12 = StructuralObject.SetValidValue(value, "PYC12")
            Me.ReportPropertyChanged("PYC12")
        End Set
    End Property
    Private _PYC12 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC13 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC13() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC13
        End Get
        Set
            Me.ReportPropertyChanging("PYC13")
            Me._PYC13 = StructuralObject.SetValidValue(value, "PYC13")
            Me.ReportPropertyChanged("PYC13")
        End Set
    End Property
    Private _PYC13 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC14 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC14() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC14
        End Get
        Set
            Me.ReportPropertyChanging("PYC14")
            Me._PYC14 = StructuralObject.SetValidValue(value, "PYC14")
            Me.ReportPropertyChanged("PYC14")
        End Set
    End Property
    Private _PYC14 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PYC15 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PYC15() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PYC15
        End Get
        Set
            Me.ReportPropertyChanging("PYC15")
            Me._PYC15 = StructuralObject.SetValidValue(value, "PYC15")
            Me.ReportPropertyChanged("PYC15")
        End Set
    End Property
    Private _PYC15 As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PUA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PUA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._PUA
        End Get
        Set
            Me.ReportPropertyChanging("PUA")
            Me._PUA = StructuralObject.SetValidValue(value, "PUA")
            Me.ReportPropertyChanged("PUA")
        End Set
    End Property
    Private _PUA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property PUC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PUC() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PUC
        End Get
        Set
            Me.ReportPropertyChanging("PUC")
            Me._PUC = StructuralObject.SetValidValue(value, "PUC")
            Me.ReportPropertyChanged("PUC")
        End Set
    End Property
    Private _PUC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property PPA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PPA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._PPA
        End Get
        Set
            Me.ReportPropertyChanging("PPA")
            Me._PPA = StructuralObject.SetValidValue(value, "PPA")
            Me.ReportPropertyChanged("PPA")
        End Set
    End Property
    Private _PPA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property RC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property RC() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RC
        End Get
        Set
            Me.ReportPropertyChanging("RC")
            Me._RC = StructuralObject.SetValidValue(value, "RC")
            Me.ReportPropertyChanged("RC")
        End Set
    End Property
    Private _RC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property ROA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ROA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ROA
        End Get
        Set
            Me.ReportPropertyChanging("ROA")
            Me._ROA = StructuralObject.SetValidValue(value, "ROA")
            Me.ReportPropertyChanged("ROA")
        End Set
    End Property
    Private _ROA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property ROAL in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ROAL() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._ROAL
        End Get
        Set
            Me.ReportPropertyChanging("ROAL")
            Me._ROAL = StructuralObject.SetValidValue(value, "ROAL")
            Me.ReportPropertyChanged("ROAL")
        End Set
    End Property
    Private _ROAL As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property RFA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property RFA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._RFA
        End Get
        Set
            Me.ReportPropertyChanging("RFA")
            Me._RFA = StructuralObject.SetValidValue(value, "RFA")
            Me.ReportPropertyChanged("RFA")
        End Set
    End Property
    Private _RFA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property RFC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property RFC() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RFC
        End Get
        Set
            Me.ReportPropertyChanging("RFC")
            Me._RFC = StructuralObject.SetValidValue(value, "RFC")
            Me.ReportPropertyChanged("RFC")
        End Set
    End Property
    Private _RFC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property RA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property RA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._RA
        End Get
        Set
            Me.ReportPropertyChanging("RA")
            Me._RA = StructuralObject.SetValidValue(value, "RA")
            Me.ReportPropertyChanged("RA")
        End Set
    End Property
    Private _RA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property RTC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property RTC() As Global.System.Nullable(Of Integer)
        Get
            Return Me._RTC
        End Get
        Set
            Me.ReportPropertyChanging("RTC")
            Me._RTC = StructuralObject.SetValidValue(value, "RTC")
            Me.ReportPropertyChanged("RTC")
        End Set
    End Property
    Private _RTC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property SA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA() As Global.System.Nullable(Of Decimal)
        Get
            ' SA stands apart from SA1 through SA15. Nothing in this class keeps SA equal to their
            ' sum, or to any other combination of columns. For example, setting SA1 to 10 and SA2
            ' to 5 on a new row leaves SA at 0 until the caller assigns it.
            Return Me._SA
        End Get
        Set
            Me.ReportPropertyChanging("SA")
            Me._SA = StructuralObject.SetValidValue(value, "SA")
            Me.ReportPropertyChanged("SA")
        End Set
    End Property
    Private _SA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA1 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA1() As Global.System.Nullable(Of Decimal)
        Get
            ' SA1 through SA15 are another fixed set of fifteen Decimal columns. Each one defaults
            ' to 0 and changes independently of SA.
            Return Me._SA1
        End Get
        Set
            Me.ReportPropertyChanging("SA1")
            Me._SA1 = StructuralObject.SetValidValue(value, "SA1")
            Me.ReportPropertyChanged("SA1")
        End Set
    End Property
    Private _SA1 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA2 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA2() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA2
        End Get
        Set
            Me.ReportPropertyChanging("SA2")
            Me._SA2 = StructuralObject.SetValidValue(value, "SA2")
            Me.ReportPropertyChanged("SA2")
        End Set
    End Property
    Private _SA2 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA3 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA3() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA3
        End Get
        Set
            Me.ReportPropertyChanging("SA3")
            Me._SA3 = StructuralObject.SetValidValue(value, "SA3")
            Me.ReportPropertyChanged("SA3")
        End Set
    End Property
    Private _SA3 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA4 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA4() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA4
        End Get
        Set
            Me.ReportPropertyChanging("SA4")
            Me._SA4 = StructuralObject.SetValidValue(value, "SA4")
            Me.ReportPropertyChanged("SA4")
        End Set
    End Property
    Private _SA4 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA5 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA5() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA5
        End Get
        Set
            Me.ReportPropertyChanging("SA5")
            Me._SA5 = StructuralObject.SetValidValue(value, "SA5")
            Me.ReportPropertyChanged("SA5")
        End Set
    End Property
    Private _SA5 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA6 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA6() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA6
        End Get
        Set
            Me.ReportPropertyChanging("SA6")
            Me._SA6 = StructuralObject.SetValidValue(value, "SA6")
            Me.ReportPropertyChanged("SA6")
        End Set
    End Property
    Private _SA6 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA7 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA7() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA7
        End Get
        Set
            Me.ReportPropertyChanging("SA7")
            Me._SA7 = StructuralObject.SetValidValue(value, "SA7")
            Me.ReportPropertyChanged("SA7")
        End Set
    End Property
    Private _SA7 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA8 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA8() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA8
        End Get
        Set
            Me.ReportPropertyChanging("SA8")
            Me._SA8 = StructuralObject.SetValidValue(value, "SA8")
            Me.ReportPropertyChanged("SA8")
        End Set
    End Property
    Private _SA8 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA9 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA9() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA9
        End Get
        Set
            Me.ReportPropertyChanging("SA9")
            Me._SA9 = StructuralObject.SetValidValue(value, "SA9")
            Me.ReportPropertyChanged("SA9")
        End Set
    End Property
    Private _SA9 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA10 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA10() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA10
        End Get
        Set
            Me.ReportPropertyChanging("SA10")
            Me._SA10 = StructuralObject.SetValidValue(value, "SA10")
            Me.ReportPropertyChanged("SA10")
        End Set
    End Property
    Private _SA10 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA11 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA11() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA11
        End Get
        Set
            Me.ReportPropertyChanging("SA11")
            Me._SA11 = StructuralObject.SetValidValue(value, "SA11")
            Me.ReportPropertyChanged("SA11")
        End Set
    End Property
    Private _SA11 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA12 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA12() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA12
        End Get
        Set
            Me.ReportPropertyChanging("SA12")
            Me._SA12 = StructuralObject.SetValidValue(value, "SA12")
            Me.ReportPropertyChanged("SA12")
        End Set
    End Property
    Private _SA12 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA13 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA13() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA13
        End Get
        Set
            Me.ReportPropertyChanging("SA13")
            Me._SA13 = StructuralObject.SetValidValue(value, "SA13")
            Me.ReportPropertyChanged("SA13")
        End Set
    End Property
    Private _SA13 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA14 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA14() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA14
        End Get
        Set
            Me.ReportPropertyChanging("SA14")
            Me._SA14 = StructuralObject.SetValidValue(value, "SA14")
            Me.ReportPropertyChanged("SA14")
        End Set
    End Property
    Private _SA14 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property SA15 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SA15() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._SA15
        End Get
        Set
            Me.ReportPropertyChanging("SA15")
            Me._SA15 = StructuralObject.SetValidValue(value, "SA15")
            Me.ReportPropertyChanged("SA15")
        End Set
    End Property
    Private _SA15 As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property TC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TC() As Global.System.Nullable(Of Integer)
        Get
            Return Me._TC
        End Get
        Set
            Me.ReportPropertyChanging("TC")
            Me._TC = StructuralObject.SetValidValue(value, "TC")
            Me.ReportPropertyChanged("TC")
        End Set
    End Property
    Private _TC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property VA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property VA() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._VA
        End Get
        Set
            Me.ReportPropertyChanging("VA")
            Me._VA = StructuralObject.SetValidValue(value, "VA")
            Me.ReportPropertyChanged("VA")
        End Set
    End Property
    Private _VA As Global.System.Nullable(Of Decimal) = CType(0,Decimal)
    
    '''<summary>
    ''' There are no comments for Property VC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property VC() As Global.System.Nullable(Of Integer)
        Get
            Return Me._VC
        End Get
        Set
            Me.ReportPropertyChanging("VC")
            Me._VC = StructuralObject.SetValidValue(value, "VC")
            Me.ReportPropertyChanged("VC")
        End Set
    End Property
    Private _VC As Global.System.Nullable(Of Integer) = CType(0,Integer)
    
    '''<summary>
    ''' There are no comments for Property NETID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NETID() As Integer
        Get
            Return Me._NETID
        End Get
        Set
            ' Same rule as COLLECT_DATE. Reassigning the current NETID is a no-op, while a new
            ' NETID on a loaded or attached entity throws, because NETID is part of the key.
            If (Me._NETID <> value) Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 0 until assigned. Together with COLLECT_DATE it forms the entity key, so the
    ''' model treats one SCTOT per NETID and collection date as unique.
    ''' </summary>
    Private _NETID As Integer
    
    '''<summary>
    ''' There are no comments for NETWORK in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),SoapIgnoreAttribute(),Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "SCTOT__NETWORK", "NETWORK"),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NETWORK() As NETWORK
        Get
            ' Value is Nothing until the related NETWORK is in the context. It can get there
            ' through Include, through NETWORKReference.Load, or through lazy loading when the
            ' context enables it. XmlIgnore and SoapIgnore keep XmlSerializer and SOAP formatting
            ' from following this link. DataMember still includes it for DataContractSerializer.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.SCTOT__NETWORK", "NETWORK").Value
        End Get
        Set
            ' Assigning Nothing removes the relationship. Assigning a NETWORK that belongs to a
            ' different context makes Entity Framework throw.
            CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.SCTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for NETWORK in the schema.
    '''</summary>
    <BrowsableAttribute(false),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NETWORKReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of NETWORK)
        Get
            ' Returns the EntityReference itself, which carries IsLoaded and Load for explicit
            ' loading. Browsable(False) keeps it out of property grids in the Windows Forms
            ' designer.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.SCTOT__NETWORK", "NETWORK")
        End Get
        Set
            ' An assignment of Nothing is skipped, so this setter never clears the link. Its
            ' purpose is to let a deserializer hand over a reference for the relationship manager
            ' to wire in. Clearing goes through the NETWORK property instead.
            If (Not (value) Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.SCTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for PAYMENT_TYPE_SALES in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),SoapIgnoreAttribute(),Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_SCTOT_PAYMENT_TYPE_SALES", "PAYMENT_TYPE_SALES"),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PAYMENT_TYPE_SALES() As PAYMENT_TYPE_SALES
        Get
            ' Same pattern as NETWORK. The result is Nothing until the related PAYMENT_TYPE_SALES
            ' is loaded, and XmlSerializer skips this property while DataContractSerializer keeps
            ' it.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.FK_SCTOT_PAYMENT_TYPE_SALES", "PAYMENT_TYPE_SALES").Value
        End Get
        Set
            ' Assigning Nothing removes the relationship. An entity from another context is
            ' rejected.
            CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.FK_SCTOT_PAYMENT_TYPE_SALES", "PAYMENT_TYPE_SALES").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' There are no comments for PAYMENT_TYPE_SALES in the schema.
    '''</summary>
    <BrowsableAttribute(false),Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PAYMENT_TYPE_SALESReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of PAYMENT_TYPE_SALES)
        Get
            ' Use this reference for Load and IsLoaded when PAYMENT_TYPE_SALES has to be fetched
            ' explicitly.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.FK_SCTOT_PAYMENT_TYPE_SALES", "PAYMENT_TYPE_SALES")
        End Get
        Set
            ' As with NETWORKReference, an assignment of Nothing is skipped. This setter only
            ' wires in a reference supplied during deserialization.
            If (Not (value) Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.FK_SCTOT_PAYMENT_TYPE_SALES", "PAYMENT_TYPE_SALES", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' Create a new SCTOT object.
    '''</summary>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreateSCTOT(ByVal cOLLECT_DATE As Date, ByVal nETID As Integer) As SCTOT
        ' New leaves every total at 0 and the keys at Date.MinValue and 0, and only the two key
        ' properties are set here. The result is attached to no context and is inserted only after
        ' the caller adds it. NETWORK and PAYMENT_TYPE_SALES stay unset.
        Dim result As SCTOT = New SCTOT()
        result.COLLECT_DATE = cOLLECT_DATE
        ' The key setter skips equal values, so CreateSCTOT(d, 0) raises no change events for
        ' NETID because the field already holds 0. The same applies to COLLECT_DATE when
        ' Date.MinValue is passed.
        result.NETID = nETID
        Return result
    End Function
    
End Class
