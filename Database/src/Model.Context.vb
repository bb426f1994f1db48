Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Common
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


''' <summary>
''' NamespaceName and Name must match the entity type in the conceptual model, or Entity
''' Framework cannot map this class. IsReference keeps shared objects and cycles as single
''' references when the object graph is serialized.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="METADATA"), Serializable(), DataContractAttribute(IsReference:=True)> _
Public Class METADATA
    Inherits EntityObject


    #Region " Factory Method "

    ''' <summary>
    ''' Create a new Metadata object.
    ''' </summary>
    ''' <param name="nAME">Initial value of the NAME property.</param>
    ''' <param name="vALUE">Initial value of the VALUE property.</param>
    Public Shared Function CreateMETADATA(nAME As String, vALUE As String) As Database.METADATA
        ' Both properties are non-nullable, so passing Nothing for either argument throws here
        ' rather than at save time.
        Dim metadata as Database.METADATA = New Database.METADATA()
        metadata.NAME = nAME
        metadata.VALUE = vALUE
        Return metadata
    End Function

    #End Region

    #Region " Primitive Properties "

    ''' <summary>
    ''' There are no comments for Property NAME in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty := true, IsNullable := false), DataMemberAttribute()>  _
    Public Property NAME() As String
        Get
            Return _NAME
        End Get
        Set
            ' NAME is the entity key. The guard stops a same-value assignment from reporting a
            ' change to the key, which Entity Framework rejects on a tracked entity.
            If _NAME <> value Then
                ReportPropertyChanging("NAME")
                ' False marks the value as non-nullable, so Nothing raises a
                ' ConstraintException instead of being stored.
                _NAME = StructuralObject.SetValidValue(value, false, "NAME")
                ReportPropertyChanged("NAME")
            End If
        End Set
    End Property
    Private _NAME As String

    ''' <summary>
    ''' There are no comments for Property VALUE in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty := false, IsNullable := false), DataMemberAttribute()>  _
    Public Property VALUE() As String
        Get
            Return _VALUE
        End Get
        Set
            ' There is no equality check here, so assigning the current value still reports a
            ' change and can mark VALUE as modified.
            ReportPropertyChanging("VALUE")
            _VALUE = StructuralObject.SetValidValue(value, false, "VALUE")
            ReportPropertyChanged("VALUE")
        End Set
    End Property
    Private _VALUE As String

    #End Region

End Class

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="MM"), Serializable(), DataContractAttribute(IsReference:=True)>  _
Public Class MM
    Inherits EntityObject

    #Region "Factory Method"

    '''<summary>
    ''' Create a new MM object.
    '''</summary>
    '''<param name="mMID">Initial value of the MMID property.</param>
    '''<param name="dESC">Initial value of the DESC property.</param>
    Public Shared Function CreateMM(mMID As Long, dESC As String) As MM
        Dim mM As MM = New MM()
        mM.MMID = mMID
        mM.DESC = dESC
        Return mM
    End Function

    #End Region

    #Region "Primitive Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()> _
    Public Property MMID() As Long
        Get
            Return Me._MMID
        End Get
        Set(ByVal value As Long)
            ' The key is only reported as changing when the new value differs, so re-assigning
            ' the same MMID on a tracked entity is harmless.
            If Not (Me._MMID = value) Then
                Me.ReportPropertyChanging("MMID")
                Me._MMID = StructuralObject.SetValidValue(value, "MMID")
                Me.ReportPropertyChanged("MMID")
            End If
        End Set
    End Property
    Private _MMID As Long

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMemberAttribute()> _
    Public Property DESC() As String
        Get
            Return Me._DESC
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("DESC")
            Me._DESC = StructuralObject.SetValidValue(value, False, "DESC")
            Me.ReportPropertyChanged("DESC")
        End Set
    End Property
    Private _DESC As String

    #End Region

    #Region "Navigation Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "FK_OFTOT_MM", "OFTOT")> _
    Public Property OFTOTs() As EntityCollection(Of OFTOT)
        Get
            ' The relationship name and role must match the association in the model exactly.
            ' The collection belongs to the relationship manager, so changes to it update the
            ' relationship.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OFTOT)("ZALVIRIOModel.FK_OFTOT_MM", "OFTOT")
        End Get
        Set(ByVal value As EntityCollection(Of OFTOT))
            ' Nothing is ignored, so the setter only attaches a supplied collection, such as
            ' one rebuilt during deserialization. It never clears the existing links.
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OFTOT)("ZALVIRIOModel.FK_OFTOT_MM", "OFTOT", value)
            End If
        End Set
    End Property

    #End Region

End Class

''' <summary>
''' This has the same name/value shape and key rules as METADATA, but it maps to a separate
''' entity type and table.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="MXSETTING"), Serializable(), DataContractAttribute(IsReference:=True)> _
Public Class MXSETTING
    Inherits EntityObject


    #Region " Factory Method "

    ''' <summary>
    ''' Create a new MXSETTING object.
    ''' </summary>
    ''' <param name="nAME">Initial value of the NAME property.</param>
    ''' <param name="vALUE">Initial value of the VALUE property.</param>
    Public Shared Function CreateMXSETTING(nAME As String, vALUE As String) As Database.MXSETTING
        Dim metadata as Database.MXSETTING = New Database.MXSETTING()
        metadata.NAME = nAME
        metadata.VALUE = vALUE
        Return metadata
    End Function

    #End Region

    #Region " Primitive Properties "

    ''' <summary>
    ''' There are no comments for Property NAME in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty := true, IsNullable := false), DataMemberAttribute()>  _
    Public Property NAME() As String
        Get
            Return _NAME
        End Get
        Set
            ' This works the same way as the METADATA key guard: a same-value assignment does
            ' not report a key change.
            If _NAME <> value Then
                ReportPropertyChanging("NAME")
                _NAME = StructuralObject.SetValidValue(value, false, "NAME")
                ReportPropertyChanged("NAME")
            End If
        End Set
    End Property
    Private _NAME As String

    ''' <summary>
    ''' There are no comments for Property VALUE in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty := false, IsNullable := false), DataMemberAttribute()>  _
    Public Property VALUE() As String
        Get
            Return _VALUE
        End Get
        Set
            ' This always reports a change, even when VALUE is unchanged.
            ReportPropertyChanging("VALUE")
            _VALUE = StructuralObject.SetValidValue(value, false, "VALUE")
            ReportPropertyChanged("VALUE")
        End Set
    End Property
    Private _VALUE As String

    #End Region

End Class
