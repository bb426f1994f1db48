' Maps the CUSTOM_REPORT_COLUMNS entity of ZALVIRIOModel onto an Entity Framework EntityObject,
' keyed by the string COLUMN_NAME. CreateCUSTOM_REPORT_COLUMNS takes COLUMN_NAME and DATA_TYPE,
' the two required strings, while INTERNAL relies on its 0 initializer. Each setter reports the
' change to the change tracker around its field write.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

<EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="CUSTOM_REPORT_COLUMNS")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class CUSTOM_REPORT_COLUMNS
    Inherits EntityObject
#Region "Factory Method"

    ''' <summary>
    ''' Create a new CUSTOM_REPORT_COLUMNS object.
    ''' </summary>
    ''' <param name="cOLUMN_NAME">Initial value of the COLUMN_NAME property.</param>
    ''' <param name="dATA_TYPE">Initial value of the DATA_TYPE property.</param>
    Public Overloads Shared Function CreateCUSTOM_REPORT_COLUMNS(cOLUMN_NAME As String, dATA_TYPE As String) As CUSTOM_REPORT_COLUMNS
        Dim _CUSTOM_REPORT_COLUMNS As New CUSTOM_REPORT_COLUMNS()
        _CUSTOM_REPORT_COLUMNS.COLUMN_NAME = cOLUMN_NAME
        _CUSTOM_REPORT_COLUMNS.DATA_TYPE = dATA_TYPE
        Return _CUSTOM_REPORT_COLUMNS
    End Function

#End Region
#Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMember()>
    Public Property COLUMN_NAME() As String
        Get
            Return _COLUMN_NAME
        End Get
        Set(ByVal value As String)
            ' Only a differing name passes this test, so re-assigning the current name reports
            ' nothing.
            If _COLUMN_NAME <> value Then
                ReportPropertyChanging("COLUMN_NAME")
                _COLUMN_NAME = StructuralObject.SetValidValue(value, False, "COLUMN_NAME")
                ReportPropertyChanged("COLUMN_NAME")
            End If
        End Set
    End Property
    Private _COLUMN_NAME As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMember()>
    Public Property DATA_TYPE() As String
        Get
            Return _DATA_TYPE
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("DATA_TYPE")
            ' False makes DATA_TYPE required, so Nothing is rejected. The text is otherwise stored
            ' as given, with no check against any list of types.
            _DATA_TYPE = StructuralObject.SetValidValue(value, False, "DATA_TYPE")
            ReportPropertyChanged("DATA_TYPE")
        End Set
    End Property
    Private _DATA_TYPE As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMember()>
    Public Property INTERNAL() As Int32
        Get
            Return _INTERNAL
        End Get
        Set(ByVal value As Int32)
            ReportPropertyChanging("INTERNAL")
            _INTERNAL = StructuralObject.SetValidValue(value, "INTERNAL")
            ReportPropertyChanged("INTERNAL")
        End Set
    End Property
    ''' <summary>
    ''' Initialized to 0, which lets the factory omit INTERNAL even though the property is
    ''' non-nullable.
    ''' </summary>
    Private _INTERNAL As Int32 = 0

#End Region
End Class
