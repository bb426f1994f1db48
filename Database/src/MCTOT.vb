' Maps one row of the ZALVIRIOModel MCTOT entity set onto an Entity Framework EntityObject, so
' that an ObjectContext can materialize, track and save it and data-contract serializers can send
' it. The row is identified by the composite key COLLECT_DATE, MID and NETID. Every other column
' is a nullable Decimal or Int32 that starts at 0. Each property setter wraps its field write in
' ReportPropertyChanging and ReportPropertyChanged, which is how the change tracker learns what to
' update, so fields should be written only through the properties. Two navigation properties reach
' related NETWORK and PAYMENT_TYPE_SALES entities through the relationship manager inherited from
' the base class.
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="MCTOT")>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
Public Class MCTOT
    Inherits EntityObject
    
    #Region "Constructors"
    
    '''<summary>
    ''' Initialize a new MCTOT object.
    '''</summary>
    Public Sub New()
        ' Chains to the EntityObject constructor, which sets up the base entity state. The field
        ' initializers below then give every nullable column 0, while the key fields hold
        ' DateTime.MinValue and 0. The framework's materializer needs a public parameterless
        ' constructor like this one to create instances when it reads rows.
        MyBase.New
    End Sub
    
    '''<summary>
    ''' Create a new MCTOT object.
    '''</summary>
    '''<param name="cOLLECT_DATE">Initial value of COLLECT_DATE.</param>
    '''<param name="mID">Initial value of MID.</param>
    '''<param name="nETID">Initial value of NETID.</param>
    Public Shared Function CreateMCTOT(ByVal cOLLECT_DATE As Global.System.DateTime, ByVal mID As Global.System.Int32, ByVal nETID As Global.System.Int32) As MCTOT
        ' Factory for a new row with its three required key parts. The new object is not attached
        ' to any ObjectContext, so the caller must add it to one before SaveChanges will insert
        ' it.
        Dim newEntity As MCTOT = New MCTOT()
        ' Assigns through the properties rather than the fields, so key values get the same
        ' SetValidValue call and change reporting as any later edit.
        newEntity.COLLECT_DATE = cOLLECT_DATE
        ' Worked case: CreateMCTOT(d, 0, 5) leaves MID untouched, because the setter sees 0 = 0
        ' and returns without notifying. NETID goes from 0 to 5 with both notifications raised.
        newEntity.MID = mID
        newEntity.NETID = nETID
        ' Every non-key column on the returned object is 0, not Nothing, until the caller sets it.
        Return newEntity
    End Function

    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    ''' There are no comments for COLLECT_DATE in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property COLLECT_DATE As Global.System.DateTime
        Get
            ' Returns the stored value as is; no time-zone or Kind conversion happens here or in
            ' the setter.
            Return Me._COLLECT_DATE
        End Get
        Set
            ' DateTime equality compares ticks only. A value that differs from the stored one just
            ' in Kind, such as the same ticks marked Utc instead of Local, counts as unchanged,
            ' and the old Kind is kept. An equal value raises no notifications at all.
            If (Me._COLLECT_DATE <> Value) Then
                ' The changing notice has to come before the field write so the change tracker can
                ' capture the old value. Key members identify the tracked entry, so they are
                ' normally set before the entity is attached.
                Me.ReportPropertyChanging("COLLECT_DATE")
                ' SetValidValue returns the value to keep, and the field is assigned from that
                ' result rather than from Value directly.
                Me._COLLECT_DATE = StructuralObject.SetValidValue(Value, "COLLECT_DATE")
                ' Raised only after the field is updated, so a PropertyChanged listener that reads
                ' COLLECT_DATE sees the new date.
                Me.ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Starts at DateTime.MinValue until the setter or CreateMCTOT assigns it; the model marks it
    ''' as a non-nullable key part.
    ''' </summary>
    Private _COLLECT_DATE As Global.System.DateTime
    
    '''<summary>
    ''' There are no comments for MID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property MID As Global.System.Int32
        Get
            ' Read straight from the field; scalar columns involve no fetch on access.
            Return Me._MID
        End Get
        Set
            ' Same equality guard as COLLECT_DATE, so assigning the current MID is a no-op with no
            ' events. This is what lets CreateMCTOT pass 0 silently.
            If (Me._MID <> Value) Then
                Me.ReportPropertyChanging("MID")
                Me._MID = StructuralObject.SetValidValue(Value, "MID")
                Me.ReportPropertyChanged("MID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' One of three key parts together with COLLECT_DATE and NETID. Uniqueness applies to the
    ''' combination, so two rows may share a MID when the date or NETID differs.
    ''' </summary>
    Private _MID As Global.System.Int32
    
    '''<summary>
    ''' There are no comments for CAG in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property CAG As Global.System.Nullable(Of Global.System.Decimal)
        Get
            ' Returns the Nullable as stored. HasValue is False once Nothing has been assigned,
            ' read from the store or left by deserialization; a freshly constructed entity returns
            ' 0.
            Return Me._CAG
        End Get
        Set
            ' Non-key setters have no equality check, unlike the key setters. Assigning the value
            ' CAG already holds still raises both notifications and reports a change.
            Me.ReportPropertyChanging("CAG")
            ' Nothing is allowed because the column is marked IsNullable:=true; SetValidValue
            ' passes Nothing through rather than rejecting it.
            Me._CAG = StructuralObject.SetValidValue(Value, "CAG")
            Me.ReportPropertyChanged("CAG")
        End Set
    End Property
    ''' <summary>
    ''' Initialized to 0 instead of Nothing, so a new row saved without touching CAG stores 0;
    ''' assign Nothing explicitly to store NULL. A value read from the store replaces this default.
    ''' </summary>
    Private _CAG As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for FLA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property FLA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            ' Check HasValue or call GetValueOrDefault before doing arithmetic: in Visual Basic,
            ' FLA + 1 is Nothing when FLA is Nothing, not 1.
            Return Me._FLA
        End Get
        Set
            ' PropertyChanging is raised before the write, so a handler can still read the old FLA
            ' at that point.
            Me.ReportPropertyChanging("FLA")
            Me._FLA = StructuralObject.SetValidValue(Value, "FLA")
            Me.ReportPropertyChanged("FLA")
        End Set
    End Property
    ''' <summary>
    ''' Decimal? starting at 0D, the same convention as every other non-key Decimal column in this
    ''' class.
    ''' </summary>
    Private _FLA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for LCA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property LCA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            ' Reading LCA still works on an entity the context has detached or that outlived its
            ' context, because the value lives in this field.
            Return Me._LCA
        End Get
        Set
            ' The string passed to ReportPropertyChanging and ReportPropertyChanged must be this
            ' property's own model name. A setter copied for a new column without renaming both
            ' strings would report the change against the wrong member.
            Me.ReportPropertyChanging("LCA")
            Me._LCA = StructuralObject.SetValidValue(Value, "LCA")
            ' ReportPropertyChanged raises PropertyChanged for bound controls. On a tracked
            ' entity, it also lets the tracker record LCA as modified for the next update.
            Me.ReportPropertyChanged("LCA")
        End Set
    End Property
    Private _LCA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for MRDA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property MRDA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._MRDA
        End Get
        Set
            ' When a data-contract serializer fills MRDA from a received message, it goes through
            ' this setter, so deserialization raises the same notifications as any assignment.
            Me.ReportPropertyChanging("MRDA")
            Me._MRDA = StructuralObject.SetValidValue(Value, "MRDA")
            Me.ReportPropertyChanged("MRDA")
        End Set
    End Property
    ''' <summary>
    ''' DataContractSerializer creates objects without running constructors or field initializers.
    ''' After deserialization, a member missing from the payload is therefore Nothing, not the 0 set
    ''' here.
    ''' </summary>
    Private _MRDA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for MRDC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property MRDC As Global.System.Nullable(Of Global.System.Int32)
        Get
            ' Whole-number column returned as Int32?. Under Option Strict On, code that mixes it
            ' with the Decimal? columns needs an explicit conversion.
            Return Me._MRDC
        End Get
        Set
            ' Under Option Strict Off, a Decimal assigned here is converted with banker's rounding
            ' before it reaches this setter, so 2.5D arrives as 2 and 3.5D as 4.
            Me.ReportPropertyChanging("MRDC")
            Me._MRDC = StructuralObject.SetValidValue(Value, "MRDC")
            Me.ReportPropertyChanged("MRDC")
        End Set
    End Property
    ''' <summary>
    ''' Int32? starting at 0; as with the Decimal columns, 0 is written on insert unless Nothing is
    ''' assigned.
    ''' </summary>
    Private _MRDC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for NSC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property NSC As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._NSC
        End Get
        Set
            ' PropertyChanging fires even when the new NSC equals the old one, so handlers must
            ' not assume a real change occurred.
            Me.ReportPropertyChanging("NSC")
            Me._NSC = StructuralObject.SetValidValue(Value, "NSC")
            Me.ReportPropertyChanged("NSC")
        End Set
    End Property
    Private _NSC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for OA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property OA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            ' Decimal keeps its scale. OA read back right after assigning 1.50D prints as 1.50,
            ' while 1.5D prints as 1.5, yet the two compare equal.
            Return Me._OA
        End Get
        Set
            Me.ReportPropertyChanging("OA")
            Me._OA = StructuralObject.SetValidValue(Value, "OA")
            Me.ReportPropertyChanged("OA")
        End Set
    End Property
    Private _OA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for OC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property OC As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._OC
        End Get
        Set
            Me.ReportPropertyChanging("OC")
            Me._OC = StructuralObject.SetValidValue(Value, "OC")
            Me.ReportPropertyChanged("OC")
        End Set
    End Property
    Private _OC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for POA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property POA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._POA
        End Get
        Set
            Me.ReportPropertyChanging("POA")
            Me._POA = StructuralObject.SetValidValue(Value, "POA")
            Me.ReportPropertyChanged("POA")
        End Set
    End Property
    Private _POA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for POC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property POC As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._POC
        End Get
        Set
            Me.ReportPropertyChanging("POC")
            Me._POC = StructuralObject.SetValidValue(Value, "POC")
            Me.ReportPropertyChanged("POC")
        End Set
    End Property
    Private _POC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for SURC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SURC As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SURC
        End Get
        Set
            Me.ReportPropertyChanging("SURC")
            Me._SURC = StructuralObject.SetValidValue(Value, "SURC")
            Me.ReportPropertyChanged("SURC")
        End Set
    End Property
    Private _SURC As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for PUA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property PUA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._PUA
        End Get
        Set
            Me.ReportPropertyChanging("PUA")
            Me._PUA = StructuralObject.SetValidValue(Value, "PUA")
            Me.ReportPropertyChanged("PUA")
        End Set
    End Property
    Private _PUA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for PUC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property PUC As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._PUC
        End Get
        Set
            Me.ReportPropertyChanging("PUC")
            Me._PUC = StructuralObject.SetValidValue(Value, "PUC")
            Me.ReportPropertyChanged("PUC")
        End Set
    End Property
    Private _PUC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for PPAG in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property PPAG As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._PPAG
        End Get
        Set
            Me.ReportPropertyChanging("PPAG")
            Me._PPAG = StructuralObject.SetValidValue(Value, "PPAG")
            Me.ReportPropertyChanged("PPAG")
        End Set
    End Property
    Private _PPAG As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for RC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RC As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RC
        End Get
        Set
            Me.ReportPropertyChanging("RC")
            Me._RC = StructuralObject.SetValidValue(Value, "RC")
            Me.ReportPropertyChanged("RC")
        End Set
    End Property
    Private _RC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM1 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM1 As Global.System.Nullable(Of Global.System.Int32)
        Get
            ' RCPM1 through RCPM15 are fifteen separate Int32? properties of identical shape. The
            ' class has no array or indexer over them, so code that walks the series must name
            ' each property or go through reflection.
            Return Me._RCPM1
        End Get
        Set
            Me.ReportPropertyChanging("RCPM1")
            Me._RCPM1 = StructuralObject.SetValidValue(Value, "RCPM1")
            Me.ReportPropertyChanged("RCPM1")
        End Set
    End Property
    Private _RCPM1 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM2 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM2 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM2
        End Get
        Set
            Me.ReportPropertyChanging("RCPM2")
            Me._RCPM2 = StructuralObject.SetValidValue(Value, "RCPM2")
            Me.ReportPropertyChanged("RCPM2")
        End Set
    End Property
    Private _RCPM2 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM3 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM3 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM3
        End Get
        Set
            Me.ReportPropertyChanging("RCPM3")
            Me._RCPM3 = StructuralObject.SetValidValue(Value, "RCPM3")
            Me.ReportPropertyChanged("RCPM3")
        End Set
    End Property
    Private _RCPM3 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM4 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM4 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM4
        End Get
        Set
            Me.ReportPropertyChanging("RCPM4")
            Me._RCPM4 = StructuralObject.SetValidValue(Value, "RCPM4")
            Me.ReportPropertyChanged("RCPM4")
        End Set
    End Property
    Private _RCPM4 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM5 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM5 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM5
        End Get
        Set
            Me.ReportPropertyChanging("RCPM5")
            Me._RCPM5 = StructuralObject.SetValidValue(Value, "RCPM5")
            Me.ReportPropertyChanged("RCPM5")
        End Set
    End Property
    Private _RCPM5 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM6 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM6 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM6
        End Get
        Set
            Me.ReportPropertyChanging("RCPM6")
            Me._RCPM6 = StructuralObject.SetValidValue(Value, "RCPM6")
            Me.ReportPropertyChanged("RCPM6")
        End Set
    End Property
    Private _RCPM6 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM7 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM7 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM7
        End Get
        Set
            Me.ReportPropertyChanging("RCPM7")
            Me._RCPM7 = StructuralObject.SetValidValue(Value, "RCPM7")
            Me.ReportPropertyChanged("RCPM7")
        End Set
    End Property
    Private _RCPM7 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM8 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM8 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM8
        End Get
        Set
            Me.ReportPropertyChanging("RCPM8")
            Me._RCPM8 = StructuralObject.SetValidValue(Value, "RCPM8")
            Me.ReportPropertyChanged("RCPM8")
        End Set
    End Property
    Private _RCPM8 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM9 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM9 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM9
        End Get
        Set
            Me.ReportPropertyChanging("RCPM9")
            Me._RCPM9 = StructuralObject.SetValidValue(Value, "RCPM9")
            Me.ReportPropertyChanged("RCPM9")
        End Set
    End Property
    Private _RCPM9 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM10 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM10 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM10
        End Get
        Set
            Me.ReportPropertyChanging("RCPM10")
            Me._RCPM10 = StructuralObject.SetValidValue(Value, "RCPM10")
            Me.ReportPropertyChanged("RCPM10")
        End Set
    End Property
    Private _RCPM10 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM11 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM11 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM11
        End Get
        Set
            Me.ReportPropertyChanging("RCPM11")
            Me._RCPM11 = StructuralObject.SetValidValue(Value, "RCPM11")
            Me.ReportPropertyChanged("RCPM11")
        End Set
    End Property
    Private _RCPM11 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM12 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM12 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM12
        End Get
        Set
            Me.ReportPropertyChanging("RCPM12")
            Me._RCPM12 = StructuralObject.SetValidValue(Value, "RCPM12")
            Me.ReportPropertyChanged("RCPM12")
        End Set
    End Property
    Private _RCPM12 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM13 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM13 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM13
        End Get
        Set
            Me.ReportPropertyChanging("RCPM13")
            Me._RCPM13 = StructuralObject.SetValidValue(Value, "RCPM13")
            Me.ReportPropertyChanged("RCPM13")
        End Set
    End Property
    Private _RCPM13 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM14 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM14 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM14
        End Get
        Set
            Me.ReportPropertyChanging("RCPM14")
            Me._RCPM14 = StructuralObject.SetValidValue(Value, "RCPM14")
            Me.ReportPropertyChanged("RCPM14")
        End Set
    End Property
    Private _RCPM14 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RCPM15 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RCPM15 As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RCPM15
        End Get
        Set
            Me.ReportPropertyChanging("RCPM15")
            Me._RCPM15 = StructuralObject.SetValidValue(Value, "RCPM15")
            Me.ReportPropertyChanged("RCPM15")
        End Set
    End Property
    ''' <summary>
    ''' Last of the RCPM series. A new member would need its own field, property, attributes and
    ''' matching strings in both notification calls, plus a matching property in the model.
    ''' </summary>
    Private _RCPM15 As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for ROA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property ROA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._ROA
        End Get
        Set
            Me.ReportPropertyChanging("ROA")
            Me._ROA = StructuralObject.SetValidValue(Value, "ROA")
            Me.ReportPropertyChanged("ROA")
        End Set
    End Property
    Private _ROA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for ROAL in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property ROAL As Global.System.Nullable(Of Global.System.Decimal)
        Get
            ' Nullable is a value type, so the getter hands back a copy; changing the returned
            ' value cannot alter the field, only the setter does.
            Return Me._ROAL
        End Get
        Set
            Me.ReportPropertyChanging("ROAL")
            Me._ROAL = StructuralObject.SetValidValue(Value, "ROAL")
            Me.ReportPropertyChanged("ROAL")
        End Set
    End Property
    Private _ROAL As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for RFA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RFA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._RFA
        End Get
        Set
            Me.ReportPropertyChanging("RFA")
            Me._RFA = StructuralObject.SetValidValue(Value, "RFA")
            Me.ReportPropertyChanged("RFA")
        End Set
    End Property
    Private _RFA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for RFC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RFC As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RFC
        End Get
        Set
            Me.ReportPropertyChanging("RFC")
            Me._RFC = StructuralObject.SetValidValue(Value, "RFC")
            Me.ReportPropertyChanged("RFC")
        End Set
    End Property
    Private _RFC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for RA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._RA
        End Get
        Set
            ' Each assignment to RA raises two events whether or not the value changed, which adds
            ' up when a loop sets it across many entities.
            Me.ReportPropertyChanging("RA")
            Me._RA = StructuralObject.SetValidValue(Value, "RA")
            Me.ReportPropertyChanged("RA")
        End Set
    End Property
    Private _RA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for RTC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property RTC As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._RTC
        End Get
        Set
            Me.ReportPropertyChanging("RTC")
            Me._RTC = StructuralObject.SetValidValue(Value, "RTC")
            Me.ReportPropertyChanged("RTC")
        End Set
    End Property
    Private _RTC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for SAG in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAG As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAG
        End Get
        Set
            ' No property in this class is computed from another, so SAG and every other column is
            ' stored exactly as assigned, with no derived totals kept in step.
            Me.ReportPropertyChanging("SAG")
            Me._SAG = StructuralObject.SetValidValue(Value, "SAG")
            Me.ReportPropertyChanged("SAG")
        End Set
    End Property
    Private _SAG As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM1 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM1 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM1
        End Get
        Set
            Me.ReportPropertyChanging("SAPM1")
            Me._SAPM1 = StructuralObject.SetValidValue(Value, "SAPM1")
            Me.ReportPropertyChanged("SAPM1")
        End Set
    End Property
    ''' <summary>
    ''' SAPM1 through SAPM15 follow the RCPM numbering but are Decimal?. Nothing in this class ties
    ''' SAPMn to RCPMn, so keeping them consistent is up to callers.
    ''' </summary>
    Private _SAPM1 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM2 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM2 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM2
        End Get
        Set
            Me.ReportPropertyChanging("SAPM2")
            Me._SAPM2 = StructuralObject.SetValidValue(Value, "SAPM2")
            Me.ReportPropertyChanged("SAPM2")
        End Set
    End Property
    Private _SAPM2 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM3 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM3 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM3
        End Get
        Set
            Me.ReportPropertyChanging("SAPM3")
            Me._SAPM3 = StructuralObject.SetValidValue(Value, "SAPM3")
            Me.ReportPropertyChanged("SAPM3")
        End Set
    End Property
    Private _SAPM3 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM4 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM4 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM4
        End Get
        Set
            Me.ReportPropertyChanging("SAPM4")
            Me._SAPM4 = StructuralObject.SetValidValue(Value, "SAPM4")
            Me.ReportPropertyChanged("SAPM4")
        End Set
    End Property
    Private _SAPM4 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM5 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM5 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM5
        End Get
        Set
            Me.ReportPropertyChanging("SAPM5")
            Me._SAPM5 = StructuralObject.SetValidValue(Value, "SAPM5")
            Me.ReportPropertyChanged("SAPM5")
        End Set
    End Property
    Private _SAPM5 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM6 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM6 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM6
        End Get
        Set
            Me.ReportPropertyChanging("SAPM6")
            Me._SAPM6 = StructuralObject.SetValidValue(Value, "SAPM6")
            Me.ReportPropertyChanged("SAPM6")
        End Set
    End Property
    Private _SAPM6 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM7 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM7 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM7
        End Get
        Set
            Me.ReportPropertyChanging("SAPM7")
            Me._SAPM7 = StructuralObject.SetValidValue(Value, "SAPM7")
            Me.ReportPropertyChanged("SAPM7")
        End Set
    End Property
    Private _SAPM7 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM8 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM8 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM8
        End Get
        Set
            Me.ReportPropertyChanging("SAPM8")
            Me._SAPM8 = StructuralObject.SetValidValue(Value, "SAPM8")
            Me.ReportPropertyChanged("SAPM8")
        End Set
    End Property
    Private _SAPM8 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM9 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM9 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM9
        End Get
        Set
            Me.ReportPropertyChanging("SAPM9")
            Me._SAPM9 = StructuralObject.SetValidValue(Value, "SAPM9")
            Me.ReportPropertyChanged("SAPM9")
        End Set
    End Property
    Private _SAPM9 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM10 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM10 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM10
        End Get
        Set
            Me.ReportPropertyChanging("SAPM10")
            Me._SAPM10 = StructuralObject.SetValidValue(Value, "SAPM10")
            Me.ReportPropertyChanged("SAPM10")
        End Set
    End Property
    Private _SAPM10 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM11 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM11 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM11
        End Get
        Set
            Me.ReportPropertyChanging("SAPM11")
            Me._SAPM11 = StructuralObject.SetValidValue(Value, "SAPM11")
            Me.ReportPropertyChanged("SAPM11")
        End Set
    End Property
    Private _SAPM11 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM12 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM12 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM12
        End Get
        Set
            Me.ReportPropertyChanging("SAPM12")
            Me._SAPM12 = StructuralObject.SetValidValue(Value, "SAPM12")
            Me.ReportPropertyChanged("SAPM12")
        End Set
    End Property
    Private _SAPM12 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM13 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM13 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM13
        End Get
        Set
            Me.ReportPropertyChanging("SAPM13")
            Me._SAPM13 = StructuralObject.SetValidValue(Value, "SAPM13")
            Me.ReportPropertyChanged("SAPM13")
        End Set
    End Property
    Private _SAPM13 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM14 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM14 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM14
        End Get
        Set
            Me.ReportPropertyChanging("SAPM14")
            Me._SAPM14 = StructuralObject.SetValidValue(Value, "SAPM14")
            Me.ReportPropertyChanged("SAPM14")
        End Set
    End Property
    Private _SAPM14 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for SAPM15 in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property SAPM15 As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SAPM15
        End Get
        Set
            Me.ReportPropertyChanging("SAPM15")
            Me._SAPM15 = StructuralObject.SetValidValue(Value, "SAPM15")
            Me.ReportPropertyChanged("SAPM15")
        End Set
    End Property
    ''' <summary>
    ''' End of the SAPM series. On a fresh entity, a sum over all fifteen is 0, but if any has been
    ''' set to Nothing, a Visual Basic sum that adds them with + becomes Nothing.
    ''' </summary>
    Private _SAPM15 As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for TCG in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property TCG As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._TCG
        End Get
        Set
            ' Same unconditional notify-and-store pattern as the other non-key setters; TCG has no
            ' range check, so any Int32 or Nothing is accepted.
            Me.ReportPropertyChanging("TCG")
            Me._TCG = StructuralObject.SetValidValue(Value, "TCG")
            Me.ReportPropertyChanged("TCG")
        End Set
    End Property
    Private _TCG As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for VA in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property VA As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._VA
        End Get
        Set
            Me.ReportPropertyChanging("VA")
            Me._VA = StructuralObject.SetValidValue(Value, "VA")
            Me.ReportPropertyChanged("VA")
        End Set
    End Property
    Private _VA As Global.System.Nullable(Of Global.System.Decimal) = CType(0,Global.System.Nullable(Of Global.System.Decimal))
    
    '''<summary>
    ''' There are no comments for VC in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>
    <DataMemberAttribute()>
    Public Property VC As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._VC
        End Get
        Set
            Me.ReportPropertyChanging("VC")
            Me._VC = StructuralObject.SetValidValue(Value, "VC")
            Me.ReportPropertyChanged("VC")
        End Set
    End Property
    ''' <summary>
    ''' Last non-key column. NETID is declared after it, but declaration order has no effect on
    ''' which members form the key.
    ''' </summary>
    Private _VC As Global.System.Nullable(Of Global.System.Int32) = CType(0,Global.System.Nullable(Of Global.System.Int32))
    
    '''<summary>
    ''' There are no comments for NETID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property NETID As Global.System.Int32
        Get
            ' Read straight from the field, like the other key parts.
            Return Me._NETID
        End Get
        Set
            ' Same equality guard as MID. CreateMCTOT relies on it, so a nETID of 0 raises
            ' nothing.
            If (Me._NETID <> Value) Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(Value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Third key part, declared after all the non-key columns; membership in the key comes from
    ''' EntityKeyProperty:=true, not from position.
    ''' </summary>
    Private _NETID As Global.System.Int32

    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <DataMemberAttribute()>
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "MCTOT__NETWORK", "NETWORK")>
    Public Property NETWORK As NETWORK
        Get
            ' Looks up the reference for role NETWORK of relationship ZALVIRIOModel.MCTOT__NETWORK
            ' on every call and returns its Value, which is Nothing when no NETWORK is related in
            ' memory. Whether reading it fetches the row depends on the context's lazy-loading
            ' option. XmlIgnore and SoapIgnore keep XML and SOAP serializers from walking into the
            ' related entity. DataMember, with IsReference on the class, lets data-contract
            ' serialization include it without looping on cycles.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.MCTOT__NETWORK", "NETWORK").Value
        End Get
        Set
            ' Assigning an entity relates this row to it through the relationship manager, and
            ' assigning Nothing removes the current relationship. When the context tracks both
            ' ends, the change is saved by the next SaveChanges.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.MCTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false)>
    <DataMemberAttribute()>
    Public Property NETWORKReference As EntityReference(Of NETWORK)
        Get
            ' Returns the same EntityReference the NETWORK property reads through, for members the
            ' plain property lacks, such as Load, IsLoaded and EntityKey. Browsable false hides it
            ' from property grids.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.MCTOT__NETWORK", "NETWORK")
        End Get
        Set
            ' Nothing is ignored, so a serializer that writes Nothing for an absent member leaves
            ' the existing reference in place instead of clearing it.
            If (value Is Nothing) Then
                Return
            End If
            ' InitializeRelatedReference binds a reference created on its own, such as one
            ' produced by data-contract deserialization, to this entity. It uses the same
            ' relationship and role strings as the NETWORK getter so both properties share one
            ' reference.
            CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.MCTOT__NETWORK", "NETWORK", value)
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <DataMemberAttribute()>
    <EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "MCTOT__NETWORK1", "PAYMENT_TYPE_SALES")>
    Public Property PAYMENT_TYPE_SALES As PAYMENT_TYPE_SALES
        Get
            ' Same pattern as NETWORK, but keyed by relationship ZALVIRIOModel.MCTOT__NETWORK1 and
            ' role PAYMENT_TYPE_SALES. The lookup goes by these strings, not by the property name,
            ' so the getter, the setter and the Reference property must all use the same pair.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.MCTOT__NETWORK1", "PAYMENT_TYPE_SALES").Value
        End Get
        Set
            ' Assigning Nothing removes the relationship to the current PAYMENT_TYPE_SALES; it
            ' does not delete that entity.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.MCTOT__NETWORK1", "PAYMENT_TYPE_SALES").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false)>
    <DataMemberAttribute()>
    Public Property PAYMENT_TYPE_SALESReference As EntityReference(Of PAYMENT_TYPE_SALES)
        Get
            ' Call Load on this reference to fetch the related PAYMENT_TYPE_SALES explicitly when
            ' lazy loading is off; IsLoaded tells whether that has happened.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.MCTOT__NETWORK1", "PAYMENT_TYPE_SALES")
        End Get
        Set
            ' As in NETWORKReference, Nothing leaves the current reference untouched.
            If (value Is Nothing) Then
                Return
            End If
            ' Binds a separately created reference, for example one from deserialization, under
            ' the MCTOT__NETWORK1 relationship and the PAYMENT_TYPE_SALES role.
            CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.MCTOT__NETWORK1", "PAYMENT_TYPE_SALES", value)
        End Set
    End Property

    #End Region

End Class
