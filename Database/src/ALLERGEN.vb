' Maps the ALLERGEN entity of ZALVIRIOModel onto an Entity Framework EntityObject, keyed by an
' Int64 ID and carrying a required NAME. CreateALLERGEN sets both through their setters, so a
' Nothing name is rejected at creation.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

<EdmEntityType(NamespaceName:="ZALVIRIOModel", Name:="ALLERGEN")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class ALLERGEN
    Inherits EntityObject
#Region "Factory Method"

    ''' <summary>
    ''' Create a new ALLERGEN object.
    ''' </summary>
    ''' <param name="id">Initial value of the ID property.</param>
    ''' <param name="nAME">Initial value of the NAME property.</param>
    Public Overloads Shared Function CreateALLERGEN(id As Int64, nAME As String) As ALLERGEN
        Dim _ALLERGEN As New ALLERGEN()
        _ALLERGEN.ID = id
        _ALLERGEN.NAME = nAME
        Return _ALLERGEN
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
            ' An unchanged ID is skipped without notifications, whereas NAME below notifies on
            ' every assignment.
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
    Public Property NAME() As String
        Get
            Return _NAME
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("NAME")
            ' False marks NAME as required: Nothing is rejected, while an empty string is stored
            ' as given.
            _NAME = StructuralObject.SetValidValue(value, False, "NAME")
            ReportPropertyChanged("NAME")
        End Set
    End Property
    Private _NAME As String

#End Region
End Class
