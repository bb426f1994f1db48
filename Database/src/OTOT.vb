' Maps one row of the OTOT entity type in the ZALVIRIOModel conceptual model onto an Entity
' Framework EntityObject, so that an ObjectContext can track, change-detect and persist it. The
' row is identified by a composite key of OPID, COLLECT_DATE and NETID. CreateOTOT fills just
' those three, and every other scalar column starts at zero rather than null. Each scalar setter
' wraps its field write between ReportPropertyChanging and ReportPropertyChanged, which is how the
' change tracker learns which columns to update. Three navigation properties, each paired with an
' EntityReference accessor, reach the related OPR, NETWORK and PAYMENT_TYPE_SALES entities through
' the RelationshipManager, using association and role strings that must match the model.
Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


''' <summary>
''' The NamespaceName and Name in the attribute tie this class to the model's entity type, so they
''' must stay in step with the conceptual model for the mapping to load. Serializable and
''' DataContract with IsReference true let the entity and its related objects travel through binary
''' or data-contract serialization, with shared objects and cycles written as references instead of
''' duplicated copies.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="OTOT"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class OTOT
	Inherits EntityObject
	
	''' <summary>
	''' Builds a new, detached entity with only the three non-nullable key columns set; it is saved
	''' only once a caller adds it to a context. For example, CreateOTOT(5, d, 2) yields OPID 5,
	''' COLLECT_DATE d and NETID 2, while CAG, MRDC and every other scalar column keep their field
	''' default of 0.
	''' </summary>
	Public Shared Function CreateOTOT(ByVal oPID As Integer, ByVal cOLLECT_DATE As Date, ByVal nETID As Integer) As OTOT
		Dim newOTOT As OTOT = New OTOT
		' The values go through the property setters, not the fields, so the usual notifications
		' run. Because the key setters skip equal values, passing an OPID or NETID of 0, or an
		' unset date, leaves the field as it already was and raises no notification at all.
		newOTOT.OPID = oPID
		newOTOT.COLLECT_DATE = cOLLECT_DATE
		newOTOT.NETID = nETID
		Return newOTOT
	End Function
	
	''' <summary>
	''' Backing field for the first part of the composite key; it holds 0 until assigned.
	''' </summary>
	Private _OPID As Integer
	
	''' <summary>
	''' EntityKeyProperty true and IsNullable false make OPID one of the three values that together
	''' identify the row, alongside COLLECT_DATE and NETID. Two OTOT objects with equal values in
	''' all three refer to the same row.
	''' </summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property OPID() As Integer
		Get
			Return _OPID
		End Get
		Set
			' Unlike the non-key setters further down, the key setters report a change only when
			' the value really differs. Entity Framework does not accept changes to key properties
			' of an entity it is tracking, so assigning the same key again to an attached entity
			' stays a no-op instead of raising an error.
			If (_OPID <> value) Then
				' The Changing call must come before the field write so the tracker can record the
				' original value before it is overwritten. The Changed call afterwards marks the
				' property as modified, and the string must name the property exactly as the model
				' does.
				Me.ReportPropertyChanging("OPID")
				_OPID = StructuralObject.SetValidValue(value, "OPID")
				Me.ReportPropertyChanged("OPID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The nullable decimal starts at 0D rather than Nothing, so a new entity saved without
	''' touching CAG stores zero, not NULL; only an explicit assignment of Nothing makes it null.
	''' Every nullable scalar column below follows the same zero default.
	''' </summary>
	Private _CAG As Nullable(Of Decimal) = 0D
	
	''' <summary>
	''' IsNullable true is what allows Nothing to be assigned here, and it must agree with the
	''' Nullable(Of Decimal) type and with the column definition in the model.
	''' </summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property CAG() As Nullable(Of Decimal)
		Get
			Return _CAG
		End Get
		Set
			' The non-key setters have no equality guard. Assigning 12.5 to a CAG that already
			' holds 12.5 still raises both notifications, and the tracker can mark the property
			' modified, so it may be included in an update even though nothing changed.
			Me.ReportPropertyChanging("CAG")
			_CAG = StructuralObject.SetValidValue(value, "CAG")
			Me.ReportPropertyChanged("CAG")
		End Set
	End Property
	
	Private _FLA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property FLA() As Nullable(Of Decimal)
		Get
			Return _FLA
		End Get
		Set
			Me.ReportPropertyChanging("FLA")
			_FLA = StructuralObject.SetValidValue(value, "FLA")
			Me.ReportPropertyChanged("FLA")
		End Set
	End Property
	
	Private _LCA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property LCA() As Nullable(Of Decimal)
		Get
			Return _LCA
		End Get
		Set
			Me.ReportPropertyChanging("LCA")
			_LCA = StructuralObject.SetValidValue(value, "LCA")
			Me.ReportPropertyChanged("LCA")
		End Set
	End Property
	
	Private _MRDA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property MRDA() As Nullable(Of Decimal)
		Get
			Return _MRDA
		End Get
		Set
			Me.ReportPropertyChanging("MRDA")
			_MRDA = StructuralObject.SetValidValue(value, "MRDA")
			Me.ReportPropertyChanged("MRDA")
		End Set
	End Property
	
	''' <summary>
	''' Integer-typed nullable columns use the same notify-always setter and zero default as the
	''' decimal ones; only the stored type differs. Arithmetic on them in queries or code is
	''' therefore integer arithmetic unless a caller converts the values first.
	''' </summary>
	Private _MRDC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property MRDC() As Nullable(Of Integer)
		Get
			Return _MRDC
		End Get
		Set
			Me.ReportPropertyChanging("MRDC")
			_MRDC = StructuralObject.SetValidValue(value, "MRDC")
			Me.ReportPropertyChanged("MRDC")
		End Set
	End Property
	
	Private _NSC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property NSC() As Nullable(Of Integer)
		Get
			Return _NSC
		End Get
		Set
			Me.ReportPropertyChanging("NSC")
			_NSC = StructuralObject.SetValidValue(value, "NSC")
			Me.ReportPropertyChanged("NSC")
		End Set
	End Property
	
	Private _OA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property OA() As Nullable(Of Decimal)
		Get
			Return _OA
		End Get
		Set
			Me.ReportPropertyChanging("OA")
			_OA = StructuralObject.SetValidValue(value, "OA")
			Me.ReportPropertyChanged("OA")
		End Set
	End Property
	
	Private _OC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property OC() As Nullable(Of Integer)
		Get
			Return _OC
		End Get
		Set
			Me.ReportPropertyChanging("OC")
			_OC = StructuralObject.SetValidValue(value, "OC")
			Me.ReportPropertyChanged("OC")
		End Set
	End Property
	
	Private _POA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property POA() As Nullable(Of Decimal)
		Get
			Return _POA
		End Get
		Set
			Me.ReportPropertyChanging("POA")
			_POA = StructuralObject.SetValidValue(value, "POA")
			Me.ReportPropertyChanged("POA")
		End Set
	End Property
	
	Private _POC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property POC() As Nullable(Of Integer)
		Get
			Return _POC
		End Get
		Set
			Me.ReportPropertyChanging("POC")
			_POC = StructuralObject.SetValidValue(value, "POC")
			Me.ReportPropertyChanged("POC")
		End Set
	End Property
	
	Private _SURC As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SURC() As Nullable(Of Decimal)
		Get
			Return _SURC
		End Get
		Set
			Me.ReportPropertyChanging("SURC")
			_SURC = StructuralObject.SetValidValue(value, "SURC")
			Me.ReportPropertyChanged("SURC")
		End Set
	End Property
	
	Private _PUA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property PUA() As Nullable(Of Decimal)
		Get
			Return _PUA
		End Get
		Set
			Me.ReportPropertyChanging("PUA")
			_PUA = StructuralObject.SetValidValue(value, "PUA")
			Me.ReportPropertyChanged("PUA")
		End Set
	End Property
	
	Private _PUC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property PUC() As Nullable(Of Integer)
		Get
			Return _PUC
		End Get
		Set
			Me.ReportPropertyChanging("PUC")
			_PUC = StructuralObject.SetValidValue(value, "PUC")
			Me.ReportPropertyChanged("PUC")
		End Set
	End Property
	
	Private _PPAG As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property PPAG() As Nullable(Of Decimal)
		Get
			Return _PPAG
		End Get
		Set
			Me.ReportPropertyChanging("PPAG")
			_PPAG = StructuralObject.SetValidValue(value, "PPAG")
			Me.ReportPropertyChanged("PPAG")
		End Set
	End Property
	
	Private _RC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RC() As Nullable(Of Integer)
		Get
			Return _RC
		End Get
		Set
			Me.ReportPropertyChanging("RC")
			_RC = StructuralObject.SetValidValue(value, "RC")
			Me.ReportPropertyChanged("RC")
		End Set
	End Property
	
	''' <summary>
	''' RCPM1 through RCPM15 are fifteen separately named Integer columns rather than a collection.
	''' Code that needs all of them has to read each property by name, and adding another means a
	''' new field, property and model column together.
	''' </summary>
	Private _RCPM1 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM1() As Nullable(Of Integer)
		Get
			Return _RCPM1
		End Get
		Set
			Me.ReportPropertyChanging("RCPM1")
			_RCPM1 = StructuralObject.SetValidValue(value, "RCPM1")
			Me.ReportPropertyChanged("RCPM1")
		End Set
	End Property
	
	Private _RCPM2 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM2() As Nullable(Of Integer)
		Get
			Return _RCPM2
		End Get
		Set
			Me.ReportPropertyChanging("RCPM2")
			_RCPM2 = StructuralObject.SetValidValue(value, "RCPM2")
			Me.ReportPropertyChanged("RCPM2")
		End Set
	End Property
	
	Private _RCPM3 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM3() As Nullable(Of Integer)
		Get
			Return _RCPM3
		End Get
		Set
			Me.ReportPropertyChanging("RCPM3")
			_RCPM3 = StructuralObject.SetValidValue(value, "RCPM3")
			Me.ReportPropertyChanged("RCPM3")
		End Set
	End Property
	
	Private _RCPM4 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM4() As Nullable(Of Integer)
		Get
			Return _RCPM4
		End Get
		Set
			Me.ReportPropertyChanging("RCPM4")
			_RCPM4 = StructuralObject.SetValidValue(value, "RCPM4")
			Me.ReportPropertyChanged("RCPM4")
		End Set
	End Property
	
	Private _RCPM5 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM5() As Nullable(Of Integer)
		Get
			Return _RCPM5
		End Get
		Set
			Me.ReportPropertyChanging("RCPM5")
			_RCPM5 = StructuralObject.SetValidValue(value, "RCPM5")
			Me.ReportPropertyChanged("RCPM5")
		End Set
	End Property
	
	Private _RCPM6 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM6() As Nullable(Of Integer)
		Get
			Return _RCPM6
		End Get
		Set
			Me.ReportPropertyChanging("RCPM6")
			_RCPM6 = StructuralObject.SetValidValue(value, "RCPM6")
			Me.ReportPropertyChanged("RCPM6")
		End Set
	End Property
	
	Private _RCPM7 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM7() As Nullable(Of Integer)
		Get
			Return _RCPM7
		End Get
		Set
			Me.ReportPropertyChanging("RCPM7")
			_RCPM7 = StructuralObject.SetValidValue(value, "RCPM7")
			Me.ReportPropertyChanged("RCPM7")
		End Set
	End Property
	
	Private _RCPM8 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM8() As Nullable(Of Integer)
		Get
			Return _RCPM8
		End Get
		Set
			Me.ReportPropertyChanging("RCPM8")
			_RCPM8 = StructuralObject.SetValidValue(value, "RCPM8")
			Me.ReportPropertyChanged("RCPM8")
		End Set
	End Property
	
	Private _RCPM9 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM9() As Nullable(Of Integer)
		Get
			Return _RCPM9
		End Get
		Set
			Me.ReportPropertyChanging("RCPM9")
			_RCPM9 = StructuralObject.SetValidValue(value, "RCPM9")
			Me.ReportPropertyChanged("RCPM9")
		End Set
	End Property
	
	Private _RCPM10 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM10() As Nullable(Of Integer)
		Get
			Return _RCPM10
		End Get
		Set
			Me.ReportPropertyChanging("RCPM10")
			_RCPM10 = StructuralObject.SetValidValue(value, "RCPM10")
			Me.ReportPropertyChanged("RCPM10")
		End Set
	End Property
	
	Private _RCPM11 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM11() As Nullable(Of Integer)
		Get
			Return _RCPM11
		End Get
		Set
			Me.ReportPropertyChanging("RCPM11")
			_RCPM11 = StructuralObject.SetValidValue(value, "RCPM11")
			Me.ReportPropertyChanged("RCPM11")
		End Set
	End Property
	
	Private _RCPM12 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM12() As Nullable(Of Integer)
		Get
			Return _RCPM12
		End Get
		Set
			Me.ReportPropertyChanging("RCPM12")
			_RCPM12 = StructuralObject.SetValidValue(value, "RCPM12")
			Me.ReportPropertyChanged("RCPM12")
		End Set
	End Property
	
	Private _RCPM13 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM13() As Nullable(Of Integer)
		Get
			Return _RCPM13
		End Get
		Set
			Me.ReportPropertyChanging("RCPM13")
			_RCPM13 = StructuralObject.SetValidValue(value, "RCPM13")
			Me.ReportPropertyChanged("RCPM13")
		End Set
	End Property
	
	Private _RCPM14 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM14() As Nullable(Of Integer)
		Get
			Return _RCPM14
		End Get
		Set
			Me.ReportPropertyChanging("RCPM14")
			_RCPM14 = StructuralObject.SetValidValue(value, "RCPM14")
			Me.ReportPropertyChanged("RCPM14")
		End Set
	End Property
	
	Private _RCPM15 As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RCPM15() As Nullable(Of Integer)
		Get
			Return _RCPM15
		End Get
		Set
			Me.ReportPropertyChanging("RCPM15")
			_RCPM15 = StructuralObject.SetValidValue(value, "RCPM15")
			Me.ReportPropertyChanged("RCPM15")
		End Set
	End Property
	
	Private _RIC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RIC() As Nullable(Of Integer)
		Get
			Return _RIC
		End Get
		Set
			Me.ReportPropertyChanging("RIC")
			_RIC = StructuralObject.SetValidValue(value, "RIC")
			Me.ReportPropertyChanged("RIC")
		End Set
	End Property
	
	Private _ROA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property ROA() As Nullable(Of Decimal)
		Get
			Return _ROA
		End Get
		Set
			Me.ReportPropertyChanging("ROA")
			_ROA = StructuralObject.SetValidValue(value, "ROA")
			Me.ReportPropertyChanged("ROA")
		End Set
	End Property
	
	Private _ROAL As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property ROAL() As Nullable(Of Decimal)
		Get
			Return _ROAL
		End Get
		Set
			Me.ReportPropertyChanging("ROAL")
			_ROAL = StructuralObject.SetValidValue(value, "ROAL")
			Me.ReportPropertyChanged("ROAL")
		End Set
	End Property
	
	Private _RFA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RFA() As Nullable(Of Decimal)
		Get
			Return _RFA
		End Get
		Set
			Me.ReportPropertyChanging("RFA")
			_RFA = StructuralObject.SetValidValue(value, "RFA")
			Me.ReportPropertyChanged("RFA")
		End Set
	End Property
	
	Private _RFC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RFC() As Nullable(Of Integer)
		Get
			Return _RFC
		End Get
		Set
			Me.ReportPropertyChanging("RFC")
			_RFC = StructuralObject.SetValidValue(value, "RFC")
			Me.ReportPropertyChanged("RFC")
		End Set
	End Property
	
	Private _RA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RA() As Nullable(Of Decimal)
		Get
			Return _RA
		End Get
		Set
			Me.ReportPropertyChanging("RA")
			_RA = StructuralObject.SetValidValue(value, "RA")
			Me.ReportPropertyChanged("RA")
		End Set
	End Property
	
	Private _RTC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property RTC() As Nullable(Of Integer)
		Get
			Return _RTC
		End Get
		Set
			Me.ReportPropertyChanging("RTC")
			_RTC = StructuralObject.SetValidValue(value, "RTC")
			Me.ReportPropertyChanged("RTC")
		End Set
	End Property
	
	Private _SAG As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAG() As Nullable(Of Decimal)
		Get
			Return _SAG
		End Get
		Set
			Me.ReportPropertyChanging("SAG")
			_SAG = StructuralObject.SetValidValue(value, "SAG")
			Me.ReportPropertyChanged("SAG")
		End Set
	End Property
	
	''' <summary>
	''' SAPM1 through SAPM15 repeat that layout as fifteen Decimal columns, each starting at 0D.
	''' They pair by suffix number with the RCPM columns only by naming; nothing in this class links
	''' or checks the two series against each other.
	''' </summary>
	Private _SAPM1 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM1() As Nullable(Of Decimal)
		Get
			Return _SAPM1
		End Get
		Set
			Me.ReportPropertyChanging("SAPM1")
			_SAPM1 = StructuralObject.SetValidValue(value, "SAPM1")
			Me.ReportPropertyChanged("SAPM1")
		End Set
	End Property
	
	Private _SAPM2 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM2() As Nullable(Of Decimal)
		Get
			Return _SAPM2
		End Get
		Set
			Me.ReportPropertyChanging("SAPM2")
			_SAPM2 = StructuralObject.SetValidValue(value, "SAPM2")
			Me.ReportPropertyChanged("SAPM2")
		End Set
	End Property
	
	Private _SAPM3 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM3() As Nullable(Of Decimal)
		Get
			Return _SAPM3
		End Get
		Set
			Me.ReportPropertyChanging("SAPM3")
			_SAPM3 = StructuralObject.SetValidValue(value, "SAPM3")
			Me.ReportPropertyChanged("SAPM3")
		End Set
	End Property
	
	Private _SAPM4 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM4() As Nullable(Of Decimal)
		Get
			Return _SAPM4
		End Get
		Set
			Me.ReportPropertyChanging("SAPM4")
			_SAPM4 = StructuralObject.SetValidValue(value, "SAPM4")
			Me.ReportPropertyChanged("SAPM4")
		End Set
	End Property
	
	Private _SAPM5 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM5() As Nullable(Of Decimal)
		Get
			Return _SAPM5
		End Get
		Set
			Me.ReportPropertyChanging("SAPM5")
			_SAPM5 = StructuralObject.SetValidValue(value, "SAPM5")
			Me.ReportPropertyChanged("SAPM5")
		End Set
	End Property
	
	Private _SAPM6 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM6() As Nullable(Of Decimal)
		Get
			Return _SAPM6
		End Get
		Set
			Me.ReportPropertyChanging("SAPM6")
			_SAPM6 = StructuralObject.SetValidValue(value, "SAPM6")
			Me.ReportPropertyChanged("SAPM6")
		End Set
	End Property
	
	Private _SAPM7 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM7() As Nullable(Of Decimal)
		Get
			Return _SAPM7
		End Get
		Set
			Me.ReportPropertyChanging("SAPM7")
			_SAPM7 = StructuralObject.SetValidValue(value, "SAPM7")
			Me.ReportPropertyChanged("SAPM7")
		End Set
	End Property
	
	Private _SAPM8 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM8() As Nullable(Of Decimal)
		Get
			Return _SAPM8
		End Get
		Set
			Me.ReportPropertyChanging("SAPM8")
			_SAPM8 = StructuralObject.SetValidValue(value, "SAPM8")
			Me.ReportPropertyChanged("SAPM8")
		End Set
	End Property
	
	Private _SAPM9 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM9() As Nullable(Of Decimal)
		Get
			Return _SAPM9
		End Get
		Set
			Me.ReportPropertyChanging("SAPM9")
			_SAPM9 = StructuralObject.SetValidValue(value, "SAPM9")
			Me.ReportPropertyChanged("SAPM9")
		End Set
	End Property
	
	Private _SAPM10 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM10() As Nullable(Of Decimal)
		Get
			Return _SAPM10
		End Get
		Set
			Me.ReportPropertyChanging("SAPM10")
			_SAPM10 = StructuralObject.SetValidValue(value, "SAPM10")
			Me.ReportPropertyChanged("SAPM10")
		End Set
	End Property
	
	Private _SAPM11 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM11() As Nullable(Of Decimal)
		Get
			Return _SAPM11
		End Get
		Set
			Me.ReportPropertyChanging("SAPM11")
			_SAPM11 = StructuralObject.SetValidValue(value, "SAPM11")
			Me.ReportPropertyChanged("SAPM11")
		End Set
	End Property
	
	Private _SAPM12 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM12() As Nullable(Of Decimal)
		Get
			Return _SAPM12
		End Get
		Set
			Me.ReportPropertyChanging("SAPM12")
			_SAPM12 = StructuralObject.SetValidValue(value, "SAPM12")
			Me.ReportPropertyChanged("SAPM12")
		End Set
	End Property
	
	Private _SAPM13 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM13() As Nullable(Of Decimal)
		Get
			Return _SAPM13
		End Get
		Set
			Me.ReportPropertyChanging("SAPM13")
			_SAPM13 = StructuralObject.SetValidValue(value, "SAPM13")
			Me.ReportPropertyChanged("SAPM13")
		End Set
	End Property
	
	Private _SAPM14 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM14() As Nullable(Of Decimal)
		Get
			Return _SAPM14
		End Get
		Set
			Me.ReportPropertyChanging("SAPM14")
			_SAPM14 = StructuralObject.SetValidValue(value, "SAPM14")
			Me.ReportPropertyChanged("SAPM14")
		End Set
	End Property
	
	Private _SAPM15 As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property SAPM15() As Nullable(Of Decimal)
		Get
			Return _SAPM15
		End Get
		Set
			Me.ReportPropertyChanging("SAPM15")
			_SAPM15 = StructuralObject.SetValidValue(value, "SAPM15")
			Me.ReportPropertyChanged("SAPM15")
		End Set
	End Property
	
	Private _TRA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property TRA() As Nullable(Of Decimal)
		Get
			Return _TRA
		End Get
		Set
			Me.ReportPropertyChanging("TRA")
			_TRA = StructuralObject.SetValidValue(value, "TRA")
			Me.ReportPropertyChanged("TRA")
		End Set
	End Property
	
	''' <summary>
	''' TCG is stored as Nullable(Of Integer), so a decimal figure must be converted before it is
	''' assigned. VB's CInt rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
	''' </summary>
	Private _TCG As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property TCG() As Nullable(Of Integer)
		Get
			Return _TCG
		End Get
		Set
			Me.ReportPropertyChanging("TCG")
			_TCG = StructuralObject.SetValidValue(value, "TCG")
			Me.ReportPropertyChanged("TCG")
		End Set
	End Property
	
	Private _VA As Nullable(Of Decimal) = 0D
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property VA() As Nullable(Of Decimal)
		Get
			Return _VA
		End Get
		Set
			Me.ReportPropertyChanging("VA")
			_VA = StructuralObject.SetValidValue(value, "VA")
			Me.ReportPropertyChanged("VA")
		End Set
	End Property
	
	''' <summary>
	''' VC is the last nullable scalar; every column from CAG down to here can be Nothing, whereas
	''' the three key columns that follow cannot.
	''' </summary>
	Private _VC As Nullable(Of Integer) = 0
	
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
	 DataMemberAttribute()>  _
	Public Property VC() As Nullable(Of Integer)
		Get
			Return _VC
		End Get
		Set
			Me.ReportPropertyChanging("VC")
			_VC = StructuralObject.SetValidValue(value, "VC")
			Me.ReportPropertyChanged("VC")
		End Set
	End Property
	
	''' <summary>
	''' A Date is a value type, so an entity created without CreateOTOT and never assigned a date
	''' keeps DateTime.MinValue here rather than a null key part.
	''' </summary>
	Private _COLLECT_DATE As Date
	
	''' <summary>
	''' COLLECT_DATE is the second part of the composite key, so rows with the same OPID and NETID
	''' are told apart by this value alone.
	''' </summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property COLLECT_DATE() As Date
		Get
			Return _COLLECT_DATE
		End Get
		Set
			' Date inequality compares ticks only. Two values at the same instant but with
			' different DateTimeKind count as equal and raise no notification, while values one
			' tick apart count as a change.
			If (_COLLECT_DATE <> value) Then
				Me.ReportPropertyChanging("COLLECT_DATE")
				_COLLECT_DATE = StructuralObject.SetValidValue(value, "COLLECT_DATE")
				Me.ReportPropertyChanged("COLLECT_DATE")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Backing field for the third key part; like OPID it starts at 0 until assigned.
	''' </summary>
	Private _NETID As Integer
	
	''' <summary>
	''' NETID is both a key column and, judging by the OTOT__NETWORK association below, presumably
	''' the value that joins to NETWORK; that association is defined in the model, not in this
	''' class.
	''' </summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property NETID() As Integer
		Get
			Return _NETID
		End Get
		Set
			' The same equality guard as the other key setters applies, so assigning the current
			' NETID is ignored instead of being reported to the tracker.
			If (_NETID <> value) Then
				Me.ReportPropertyChanging("NETID")
				_NETID = StructuralObject.SetValidValue(value, "NETID")
				Me.ReportPropertyChanged("NETID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' XmlIgnore and SoapIgnore keep XmlSerializer and SOAP formatting from following this link
	''' into OPR and possibly back again. The DataMember attribute still lets the data-contract
	''' serializer carry it, because IsReference on the class handles cycles.
	''' </summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OPR_OTOT", "OPR")>  _
	Public Property OPR() As OPR
		Get
			' The association and role names are plain strings looked up at run time, so a typo
			' surfaces only when the property is first used. Value is Nothing when no related OPR
			' has been loaded into the context, for example through OPRReference.Load or an
			' Include in the query.
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of OPR)("ZALVIRIOModel.OPR_OTOT", "OPR").Value
		End Get
		Set
			' Assigning through Value changes the relationship held by the RelationshipManager.
			' Assigning Nothing removes the link to the current OPR rather than deleting that OPR.
			CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of OPR)("ZALVIRIOModel.OPR_OTOT", "OPR").Value = Value
		End Set
	End Property
	
	''' <summary>
	''' The EntityReference accessor gives callers Load, IsLoaded and the related EntityKey without
	''' fetching the entity itself. Browsable false only hides it from designers and property grids.
	''' </summary>
	<BrowsableAttribute(false),  _
	 DataMemberAttribute()>  _
	Public Property OPRReference() As EntityReference(Of OPR)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of OPR)("ZALVIRIOModel.OPR_OTOT", "OPR")
		End Get
		Set
			' Assigning Nothing is ignored, so the existing reference is kept. A non-null value is
			' handed to InitializeRelatedReference, which connects a reference produced by
			' deserialization to this entity's RelationshipManager; the DataMember attribute on
			' this property exists for that round trip.
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of OPR)("ZALVIRIOModel.OPR_OTOT", "OPR", value)
			End If
		End Set
	End Property
	
	''' <summary>
	''' The association name OTOT__NETWORK contains a double underscore and must be kept character
	''' for character as it appears in the model, or the lookup in the accessors below will not find
	''' it.
	''' </summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OTOT__NETWORK", "NETWORK")>  _
	Public Property NETWORK() As NETWORK
		Get
			' As with OPR, reading NETWORK returns Nothing until the related entity has been
			' loaded into the context.
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.OTOT__NETWORK", "NETWORK").Value
		End Get
		Set
			CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.OTOT__NETWORK", "NETWORK").Value = Value
		End Set
	End Property
	
	<BrowsableAttribute(false),  _
	 DataMemberAttribute()>  _
	Public Property NETWORKReference() As EntityReference(Of NETWORK)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of NETWORK)("ZALVIRIOModel.OTOT__NETWORK", "NETWORK")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of NETWORK)("ZALVIRIOModel.OTOT__NETWORK", "NETWORK", value)
			End If
		End Set
	End Property
	
	''' <summary>
	''' The association is named OPR_OTOT1 even though its role is PAYMENT_TYPE_SALES. The name
	''' comes from the model, so it must not be changed here to look more consistent without
	''' changing the model as well.
	''' </summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("ZALVIRIOModel", "OPR_OTOT1", "PAYMENT_TYPE_SALES")>  _
	Public Property PAYMENT_TYPE_SALES() As PAYMENT_TYPE_SALES
		Get
			' The association string and the role string have to be repeated identically in the
			' getter and setter here and in the reference accessor below, because each call looks
			' the relationship up again by name.
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.OPR_OTOT1", "PAYMENT_TYPE_SALES").Value
		End Get
		Set
			CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.OPR_OTOT1", "PAYMENT_TYPE_SALES").Value = Value
		End Set
	End Property
	
	''' <summary>
	''' This is the reference-level counterpart of PAYMENT_TYPE_SALES, exposing Load and the related
	''' key so callers can check or fill the link before reading the entity.
	''' </summary>
	<BrowsableAttribute(false),  _
	 DataMemberAttribute()>  _
	Public Property PAYMENT_TYPE_SALESReference() As EntityReference(Of PAYMENT_TYPE_SALES)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.OPR_OTOT1", "PAYMENT_TYPE_SALES")
		End Get
		Set
			' As with the other reference setters, a null value is skipped, so deserializing an
			' object graph without this link leaves the reference as it already was.
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of PAYMENT_TYPE_SALES)("ZALVIRIOModel.OPR_OTOT1", "PAYMENT_TYPE_SALES", value)
			End If
		End Set
	End Property
End Class
