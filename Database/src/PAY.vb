' Maps a PAY row of the ZALVIRIOModel model onto an Entity Framework EntityObject keyed by PAYID,
' with two optional strings and a required integer PYT. Every setter reports the change to the
' object context around its write; only the key setter skips unchanged values.
Imports System
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="PAY"),  
 Serializable(),  
 DataContractAttribute(IsReference:=True)>  _
Partial Public Class PAY
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    #Region " Factory Method "
    
    ''' <summary>
    ''' Sets the two non-nullable members; DESC and TYPE_DESC stay Nothing until assigned.
    ''' </summary>
    Public Shared Function CreatePAY(pAYID As Global.System.Int32, pYT As Global.System.Int32) As PAY
        Dim c As PAY = New PAY
        c.PAYID = pAYID
        c.PYT = pYT
        Return c
    End Function
    
    #End Region
    #Region " Primitive Properties "
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  
     DataMemberAttribute()>  _
    Public Property PAYID() As Integer
        Get
            Return Me._PAYID
        End Get
        Set
            ' Skipping equal values keeps a same-value assignment from counting as a key edit.
            If (Me._PAYID <> value) Then
                Me.ReportPropertyChanging("PAYID")
                Me._PAYID = StructuralObject.SetValidValue(value, "PAYID")
                Me.ReportPropertyChanged("PAYID")
            End If
        End Set
    End Property
    Private _PAYID As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property DESC() As String
        Get
            Return Me._DESC
        End Get
        Set
            Me.ReportPropertyChanging("DESC")
            ' The true argument tells SetValidValue that Nothing is allowed, matching
            ' IsNullable:=true on the attribute.
            Me._DESC = StructuralObject.SetValidValue(value, true, "DESC")
            Me.ReportPropertyChanged("DESC")
        End Set
    End Property
    Private _DESC As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  
     DataMemberAttribute()>  _
    Public Property PYT() As Integer
        Get
            Return Me._PYT
        End Get
        Set
            ' PYT is required but, being an Integer, cannot hold Nothing; it is 0 until assigned,
            ' and this setter reports even unchanged values.
            Me.ReportPropertyChanging("PYT")
            Me._PYT = StructuralObject.SetValidValue(value, "PYT")
            Me.ReportPropertyChanged("PYT")
        End Set
    End Property
    Private _PYT As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  
     DataMemberAttribute()>  _
    Public Property TYPE_DESC() As String
        Get
            Return Me._TYPE_DESC
        End Get
        Set
            Me.ReportPropertyChanging("TYPE_DESC")
            Me._TYPE_DESC = StructuralObject.SetValidValue(value, true, "TYPE_DESC")
            Me.ReportPropertyChanged("TYPE_DESC")
        End Set
    End Property
    Private _TYPE_DESC As String
    
    #End Region
    
End Class
