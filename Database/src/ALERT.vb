' Maps the ALERT entity of ZALVIRIOModel onto an Entity Framework EntityObject with a single Int64
' key, ID. CreateALERT takes exactly the non-nullable properties that have no field initializer.
' ACKNOWLEDGED and DISPLAYED start at 0, and BLOB and JOB_ID start at Nothing. Each setter reports
' the change to the change tracker before and after writing its field, and only the ID setter
' skips that when the value is unchanged. The string setters reject Nothing wherever the property
' is marked non-nullable.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

<EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="ALERT")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class ALERT
    Inherits EntityObject
#Region "Factory Method"

    ''' <summary>
    ''' Create a new ALERT object.
    ''' </summary>
    ''' <param name="id">Initial value of the ID property.</param>
    ''' <param name="dATE">Initial value of the DATE property.</param>
    ''' <param name="sOURCE">Initial value of the SOURCE property.</param>
    ''' <param name="tYPE">Initial value of the TYPE property.</param>
    ''' <param name="mESSAGE">Initial value of the MESSAGE property.</param>
    ''' <param name="aCTION">Initial value of the ACTION property.</param>
    Public Overloads Shared Function CreateALERT(id As Int64, [dATE] As Date, sOURCE As String, [tYPE] As Int32, mESSAGE As String, aCTION As Int32) As ALERT
        ' Each argument flows through its setter, so a Nothing sOURCE or mESSAGE fails here with
        ' the same validation error as a later assignment would.
        Dim _ALERT As New ALERT()
        _ALERT.ID = id
        ' DATE and TYPE are VB keywords, hence the brackets on both the properties and the
        ' parameters.
        _ALERT.DATE = [dATE]
        _ALERT.SOURCE = sOURCE
        _ALERT.TYPE = [tYPE]
        _ALERT.MESSAGE = mESSAGE
        _ALERT.ACTION = aCTION
        Return _ALERT
    End Function

#End Region
#Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property ID() As Int64
        Get
            Return _ID
        End Get
        Set(ByVal value As Int64)
            ' Re-assigning the current ID does nothing and raises no notifications, so setting the
            ' key to its present value never reports a key edit.
            If _ID <> value Then
                ReportPropertyChanging("ID")
                _ID = StructuralObject.SetValidValue(value, "ID")
                ReportPropertyChanged("ID")
            End If
        End Set
    End Property
    Private _ID As Int64

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMember()>
    Public Property [DATE]() As Date
        Get
            Return _DATE
        End Get
        Set(ByVal value As Date)
            ' Unlike ID, this and the other non-key setters notify even when the new value equals
            ' the old one.
            ReportPropertyChanging("DATE")
            _DATE = StructuralObject.SetValidValue(value, "DATE")
            ReportPropertyChanged("DATE")
        End Set
    End Property
    Private _DATE As Date

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMember()>
    Public Property SOURCE() As String
        Get
            Return _SOURCE
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("SOURCE")
            ' False makes SOURCE non-nullable: Nothing is rejected, while an empty string passes.
            _SOURCE = StructuralObject.SetValidValue(value, False, "SOURCE")
            ReportPropertyChanged("SOURCE")
        End Set
    End Property
    Private _SOURCE As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMember()>
    Public Property [TYPE]() As Int32
        Get
            Return _TYPE
        End Get
        Set(ByVal value As Int32)
            ReportPropertyChanging("TYPE")
            _TYPE = StructuralObject.SetValidValue(value, "TYPE")
            ReportPropertyChanged("TYPE")
        End Set
    End Property
    Private _TYPE As Int32

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMember()>
    Public Property MESSAGE() As String
        Get
            Return _MESSAGE
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("MESSAGE")
            _MESSAGE = StructuralObject.SetValidValue(value, False, "MESSAGE")
            ReportPropertyChanged("MESSAGE")
        End Set
    End Property
    Private _MESSAGE As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property BLOB() As Byte()
        Get
            ' BLOB is read through GetValidValue instead of returning the field directly. It is
            ' the only getter in this class that passes through the library on the way out.
            Return StructuralObject.GetValidValue(_BLOB)
        End Get
        Set(ByVal value As Byte())
            ReportPropertyChanging("BLOB")
            ' True allows Nothing, matching IsNullable:=True on the attribute.
            _BLOB = StructuralObject.SetValidValue(value, True, "BLOB")
            ReportPropertyChanged("BLOB")
        End Set
    End Property
    Private _BLOB As Byte()

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMember()>
    Public Property ACKNOWLEDGED() As Int32
        Get
            Return _ACKNOWLEDGED
        End Get
        Set(ByVal value As Int32)
            ReportPropertyChanging("ACKNOWLEDGED")
            _ACKNOWLEDGED = StructuralObject.SetValidValue(value, "ACKNOWLEDGED")
            ReportPropertyChanged("ACKNOWLEDGED")
        End Set
    End Property
    ''' <summary>
    ''' Initialized to 0 so that an alert from CreateALERT, which takes no ACKNOWLEDGED argument,
    ''' still holds a value for this non-nullable property. DISPLAYED is set up the same way.
    ''' </summary>
    Private _ACKNOWLEDGED As Int32 = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMember()>
    Public Property ACTION() As Int32
        Get
            Return _ACTION
        End Get
        Set(ByVal value As Int32)
            ReportPropertyChanging("ACTION")
            _ACTION = StructuralObject.SetValidValue(value, "ACTION")
            ReportPropertyChanged("ACTION")
        End Set
    End Property
    Private _ACTION As Int32

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMember()>
    Public Property DISPLAYED() As Int32
        Get
            Return _DISPLAYED
        End Get
        Set(ByVal value As Int32)
            ReportPropertyChanging("DISPLAYED")
            _DISPLAYED = StructuralObject.SetValidValue(value, "DISPLAYED")
            ReportPropertyChanged("DISPLAYED")
        End Set
    End Property
    Private _DISPLAYED As Int32 = 0

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(IsNullable:=True)>
    <DataMember()>
    Public Property JOB_ID() As Nullable(Of Int64)
        Get
            Return _JOB_ID
        End Get
        Set(ByVal value As Nullable(Of Int64))
            ReportPropertyChanging("JOB_ID")
            _JOB_ID = StructuralObject.SetValidValue(value, "JOB_ID")
            ReportPropertyChanged("JOB_ID")
        End Set
    End Property
    ''' <summary>
    ''' No initializer here, so a new alert has no JOB_ID until one is assigned.
    ''' </summary>
    Private _JOB_ID As Nullable(Of Int64)

#End Region
End Class
