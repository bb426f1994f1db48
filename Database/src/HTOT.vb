' Maps a second Entity Framework entity in the same model. It is keyed on four columns,
' COLLECT_DATE, PRID, PDT and NETID, has nine nullable numeric columns, and links to NETWORK
' through the HTOT__NETWORK association. Key setters report changes only when the value differs,
' other setters always report, and the constructor zeroes the nullable fields directly. CreateHTOT
' takes all four key values, so a new instance is fully keyed before it is attached or added.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' The namespace and name here must match the model's HTOT entity type, or the context cannot map
''' this class.
''' </summary>
<EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="HTOT")>
<Serializable()>
<DataContract(IsReference:=True)>
Public Class HTOT
    Inherits EntityObject

    ''' <summary>
    ''' Key and non-key fields are interleaved. The four key fields are not set by the constructor,
    ''' so they start at the Date and Integer defaults.
    ''' </summary>
    Private _COLLECT_DATE As Date
    Private _PRID As Integer
    Private _RC As Nullable(Of Integer)
    Private _CAG As Nullable(Of Decimal)
    Private _PPAG As Nullable(Of Decimal)
    Private _SAG As Nullable(Of Decimal)
    Private _TCG As Nullable(Of Integer)
    Private _CA As Nullable(Of Decimal)
    ''' <summary>
    ''' PDT is a key column even though it is declared among the nullable ones. As a plain Integer
    ''' it can never hold Nothing.
    ''' </summary>
    Private _PDT As Integer
    Private _PPA As Nullable(Of Decimal)
    Private _SA As Nullable(Of Decimal)
    Private _TC As Nullable(Of Integer)
    Private _NETID As Integer

    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property COLLECT_DATE As Date
        Get
            Return Me._COLLECT_DATE
        End Get
        Set(ByVal value As Date)
            If (Me._COLLECT_DATE <> value) Then
                Me.ReportPropertyChanging("COLLECT_DATE")
                Me._COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
                Me.ReportPropertyChanged("COLLECT_DATE")
            End If
        End Set
    End Property

    ''' <summary>
    ''' PRID joins the composite key and uses the same guarded setter as the other three key
    ''' properties.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property PRID As Integer
        Get
            Return Me._PRID
        End Get
        Set(ByVal value As Integer)
            ' Without this guard, reassigning the current value on a tracked entity would call
            ' ReportPropertyChanging for a key property, which the change tracker rejects.
            If (Me._PRID <> value) Then
                Me.ReportPropertyChanging("PRID")
                Me._PRID = StructuralObject.SetValidValue(value, "PRID")
                Me.ReportPropertyChanged("PRID")
            End If
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property RC As Nullable(Of Integer)
        Get
            Return Me._RC
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' No equality check here, so every assignment raises both notifications, even when the
            ' value is unchanged.
            Me.ReportPropertyChanging("RC")
            Me._RC = StructuralObject.SetValidValue(value, "RC")
            Me.ReportPropertyChanged("RC")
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
    Public Property CA As Nullable(Of Decimal)
        Get
            Return Me._CA
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("CA")
            Me._CA = StructuralObject.SetValidValue(value, "CA")
            Me.ReportPropertyChanged("CA")
        End Set
    End Property

    ''' <summary>
    ''' EntityKeyProperty marks PDT as part of the key, although its field is declared among non-key
    ''' fields.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property PDT As Integer
        Get
            Return Me._PDT
        End Get
        Set(ByVal value As Integer)
            If (Me._PDT <> value) Then
                Me.ReportPropertyChanging("PDT")
                Me._PDT = StructuralObject.SetValidValue(value, "PDT")
                Me.ReportPropertyChanged("PDT")
            End If
        End Set
    End Property

    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property PPA As Nullable(Of Decimal)
        Get
            Return Me._PPA
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("PPA")
            Me._PPA = StructuralObject.SetValidValue(value, "PPA")
            Me.ReportPropertyChanged("PPA")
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
    Public Property TC As Nullable(Of Integer)
        Get
            Return Me._TC
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("TC")
            Me._TC = StructuralObject.SetValidValue(value, "TC")
            Me.ReportPropertyChanged("TC")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property NETID As Integer
        Get
            Return Me._NETID
        End Get
        Set(ByVal value As Integer)
            If (Me._NETID <> value) Then
                Me.ReportPropertyChanging("NETID")
                Me._NETID = StructuralObject.SetValidValue(value, "NETID")
                Me.ReportPropertyChanged("NETID")
            End If
        End Set
    End Property

    <BrowsableAttribute(False), DataMember()>
    Public Property NETWORKReference As EntityReference(Of NETWORK)
        Get
            ' The qualified name ZALVIRIOModel.HTOT__NETWORK must agree with the navigation
            ' attribute's namespace and name; a mismatch makes the lookup fail.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.HTOT__NETWORK", "NETWORK")
        End Get
        Set(ByVal value As EntityReference(Of NETWORK))
            ' Nothing is ignored and the existing reference is kept, as in GTOT.
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.HTOT__NETWORK", "NETWORK", value)
            End If
        End Set
    End Property

    <XmlIgnore()>
    <SoapIgnore()>
    <DataMember()>
    <EdmRelationshipNavigationProperty("ZALVIRIOModel", "HTOT__NETWORK", "NETWORK")>
    Public Property NETWORK As NETWORK
        Get
            ' Nothing when the related NETWORK has not been loaded or attached.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.HTOT__NETWORK", "NETWORK").Value
        End Get
        Set(ByVal value As NETWORK)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.HTOT__NETWORK", "NETWORK").Value = value
        End Set
    End Property

    '''<summary>
    '''Create a new HTOT object.
    '''</summary>
    '''<param name="cOLLECT_DATE">Initial value of the COLLECT_DATE property.</param>
    '''<param name="pRID">Initial value of the PRID property.</param>
    '''<param name="pDT">Initial value of the PDT property.</param>
    '''<param name="nETID">Initial value of the NETID property.</param>
    Public Shared Function CreateHTOT(ByVal cOLLECT_DATE As Date, ByVal pRID As Integer, ByVal pDT As Integer, ByVal nETID As Integer) As HTOT
        ' The three Integer key fields already hold 0 after construction, so CreateHTOT(d, 0, 0,
        ' 0) raises notifications only for COLLECT_DATE.
        Dim newTotal As New HTOT()
        newTotal.COLLECT_DATE = cOLLECT_DATE
        newTotal.PRID = pRID
        newTotal.PDT = pDT
        newTotal.NETID = nETID
        Return newTotal
    End Function

    Public Sub New()
        MyBase.New
        ' Zeroes all nine nullable fields through their backing fields, so construction raises no
        ' change notifications.
        Me._RC = 0
        Me._CAG = Decimal.Zero
        Me._PPAG = Decimal.Zero
        Me._SAG = Decimal.Zero
        Me._TCG = 0
        Me._CA = Decimal.Zero
        Me._PPA = Decimal.Zero
        Me._SA = Decimal.Zero
        Me._TC = 0
    End Sub
End Class
