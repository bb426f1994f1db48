' Defines the abstract base for typed table columns that are built from capability XML field
' elements and that convert, validate and edit their values. Create(XElement) reads a field
' element, builds flags for enumeration fields, picks a concrete subclass through the type-driven
' Create factory, then runs setupFieldProperties before setupFieldValidation, so the short name,
' default and actions exist before a validator is built. Subclasses supply value conversion for
' XML files, the API and Excel, plus validators, editors and grid settings. The base class builds
' the repository item, editing control and referenced table on first use and caches them, and the
' Disposed handler drops those references.
Option Explicit On
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors.SpinEdit
Imports System.Windows.Forms
Imports System.ComponentModel
Imports GalleNix
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports log4net
Imports DevExpress.XtraGrid.Columns
Imports System.Xml.Linq
Imports DevExpress.XtraGrid.Views.Base

Public MustInherit Class MXColumn
	Inherits DataColumn
	Implements ICloneable

	Public Const STR_BARCODE_PRICE_DIVIDER_SHORTNAME As String = "BPD"

	'local variable to hold property for field attribute
	Private m_InternalUseOnly As Boolean

	Private m_Configuration As Boolean
	Private m_Custom As Boolean

	Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXColumn))
	''' <summary>
	''' Invariant culture and number format shared by all columns, so database values are read and
	''' written the same way whatever the machine's regional settings are.
	''' </summary>
	Protected Shared ReadOnly m_DBCulture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture
	Protected Shared ReadOnly m_DBNumberInfo As System.Globalization.NumberFormatInfo = m_DBCulture.NumberFormat
	''' <summary>
	''' Captured once per process; the False argument ignores user overrides of the regional
	''' settings, so only the culture's stock formats apply.
	''' </summary>
	Protected Shared ReadOnly m_CurrentCulture As New System.Globalization.CultureInfo(System.Globalization.CultureInfo.CurrentCulture.LCID, False)

	Protected m_DrifaceType As DrifaceTypeEnum
	''' <summary>
	''' Each entry is a two-element {min, max} pair filled by processRange; FirstRange and
	''' SetSpinEditRange use only the first pair.
	''' </summary>
	Private m_Ranges As List(Of Decimal())
	''' <summary>
	''' Stays -1 when the field element has no max_length attribute, and that -1 is passed on to
	''' validators, spin edits and the tooltip.
	''' </summary>
	Protected m_MaxLength As Integer = -1
	Protected m_ShortName As String
	Private m_Unused As Boolean
	Private m_Description As String
	Private m_Category As String = ""
	Private m_DeweyCode As Boolean
	Private m_TableData As Boolean
	Private m_DisplayField As Boolean
	Protected m_Validator As IValidator
	''' <summary>
	''' Stays unknown unless setupFieldProperties reads a media_usage attribute; while unknown,
	''' GetTranslatedName adds no suffix to the caption.
	''' </summary>
	Private m_MediaUsage As GalrorenCol.MediaUsageEnum = GalrorenCol.MediaUsageEnum.unknown
	Protected m_RepositoryItem As RepositoryItem
	Private m_EditingControl As BaseEdit
	''' <summary>
	''' Holds the actions read from the field element; IsWritable and the read-only decision in
	''' setupFieldProperties both look for a Write entry here.
	''' </summary>
	Private ReadOnly m_Actions As New BindingList(Of MXAction)
	Protected m_ReferenceTable As MXTable

	''' <summary>
	''' Parsing ignores case, and Enum.Parse also accepts a numeric string such as "11". A name that
	''' does not parse is logged and the ArgumentException is rethrown to the caller.
	''' </summary>
	Public Shared Function getDrifaceType(stringValue As String) As DrifaceTypeEnum
		Try
			Return CType([Enum].Parse(GetType(DrifaceTypeEnum), stringValue, True), DrifaceTypeEnum)
		Catch e As ArgumentException
			m_Logger.ErrorFormat("failed to parse '{0}' into a DrifaceTypeEnum", stringValue)
			Throw
		End Try
	End Function

	Public Event MediaSelected(Filename As String, ToggleCursor As Boolean, mediaUsage As GalrorenCol.MediaUsageEnum, PlayListID As Integer)
	Protected Sub RaiseMediaSelectedEvent(Filename As String, ToggleCursor As Boolean, mediaUsage As GalrorenCol.MediaUsageEnum, PlayListID As Integer)
		RaiseEvent MediaSelected(Filename, ToggleCursor, mediaUsage, PlayListID)
	End Sub

	''' <summary>
	''' Both overloads throw by default, so a subclass must override whichever overload
	''' setupFieldValidation will reach for its fields: the ranges overload for fields with a range
	''' attribute, the maxLength overload otherwise.
	''' </summary>
	Protected Overridable Function createValidator(ranges As List(Of Decimal()), bTreatAsString As Boolean) As IValidator
		Throw New NotImplementedException(String.Format("class type={0} does not implement createValidator(ranges) shortname={1}", Me.GetType().Name, Me.ShortName))
	End Function

	Protected Overridable Function createValidator(maxLength As Integer, Optional nextValidator As IValidator = Nothing) As IValidator
		Throw New NotImplementedException(String.Format("class type={0} does not implement createValidator(maxLength) shortname={1}", Me.GetType().Name, Me.ShortName))
	End Function

	Public Enum ValidationTypeEnum As Byte
		Enumeration
		Range
		Text
	End Enum
	''' <summary>
	''' Subclasses override this to report Text or another kind; ValidationType returns Enumeration
	''' first whenever an EnumerationValidator is in place.
	''' </summary>
	Protected Overridable Function getValidationType() As ValidationTypeEnum
		Return ValidationTypeEnum.Range
	End Function

	''' <summary>
	''' Returning Nothing leaves getUIControlProperties with no cached item, so it calls this again
	''' on the next request.
	''' </summary>
	Protected Overridable Function createRepositoryItem() As RepositoryItem
		Return Nothing
	End Function
	Protected Overridable Function createEditingControl() As BaseEdit
		Return Nothing
	End Function

	Public MustOverride Function Clone() As Object Implements ICloneable.Clone
	Protected MustOverride Sub setGridColumnProperties(gridColumn As GridColumn)

	Public MustOverride Function getValueFromXmlFile(fileValue As String) As Object
	Public MustOverride Function setValueToXmlFile(databaseValue As Object) As String

	Public MustOverride Function getValueFromMxApi(apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional RowValues As Dictionary(Of String, String) = Nothing) As Object
	Public MustOverride Function setValueToMxApi(databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String

	Public MustOverride Function getExcelDataType() As String


	''' <summary>
	''' By default an Excel cell goes through the XML-file conversion after ToString, and no ABML
	''' markup is reported as removed.
	''' </summary>
	Public Overridable Function getValueFromExcel(excelValue As Object, ByRef bAbmlRemoved As Boolean) As Object
		bAbmlRemoved = False
		Return Me.getValueFromXmlFile(excelValue.ToString())
	End Function

	''' <summary>
	''' DBNull becomes an empty cell; every other value uses the XML-file representation.
	''' </summary>
	Public Overridable Function setValueToExcel(databaseValue As Object, ByRef record As DataRow) As String
		If databaseValue Is DBNull.Value Then Return ""
		Return Me.setValueToXmlFile(databaseValue)
	End Function
	''' <summary>
	''' DBNull passes through unchanged so empty database values survive conversion. Every other
	''' value is changed to DataType using the invariant culture, so for example "1.5" converts to a
	''' Decimal regardless of the local decimal separator.
	''' </summary>
	Public Overridable Function convertValue(sourceValue As Object) As Object
		If TypeOf sourceValue Is DBNull Then Return sourceValue
		Return Convert.ChangeType(sourceValue, Me.DataType, System.Globalization.CultureInfo.InvariantCulture)
	End Function
	''' <summary>
	''' Wraps convertValue so callers get a flag instead of an exception; on failure the cause is
	''' logged with the source type and the target set to Nothing.
	''' </summary>
	Public Function tryConvertValue(sourceObject As Object, ByRef targetObject As Object) As Boolean
		Try
			targetObject = Me.convertValue(sourceObject)
			Return True
		Catch e As Exception
			m_Logger.ErrorFormat("exception while converting from sourceObject={0} sourceType={1} to targetType={2} fieldName={3}", sourceObject, If(sourceObject Is Nothing, "Nothing", sourceObject.GetType().Name), Me.DataType, Me.ShortName)
			targetObject = Nothing
			Return False
		End Try
	End Function

	Protected Sub New()
		MyBase.New
	End Sub
	''' <summary>
	''' MediaUsage is still unknown here, so the caption has no media suffix yet;
	''' setupFieldProperties recomputes it once media_usage is read.
	''' </summary>
	Protected Sub New(fieldName As String, dataType As Type, drifaceType As DrifaceTypeEnum, TranslateColumnName As Boolean)
		MyBase.New(fieldName, dataType)
		Me.TranslateColumnName = TranslateColumnName
		Me.Caption = GetTranslatedName()
		m_ShortName = Me.ColumnName    'This is reset to the correct value later by setupFieldProperties
		m_DrifaceType = drifaceType
		m_Ranges = New List(Of Decimal())
	End Sub
	''' <summary>
	''' Maps each driface type to a concrete column class. Flag and UOM become integer columns
	''' unless isFlagFieldNumeric is False. Types with no case here, such as unknown, Price,
	''' Pricebase and Character, are logged and raise an ApplicationException.
	''' </summary>
	Public Shared Function Create(fieldName As String, drifaceType As DrifaceTypeEnum, Optional isFlagFieldNumeric As Boolean = True, Optional bUsesAbmlTextEditor As Boolean = False,
								  Optional ShortTableName As String = "", Optional TranslateColumnName As Boolean = True) As MXColumn
		Dim col As MXColumn = Nothing
		Select Case drifaceType
			Case DrifaceTypeEnum.Percentage
				col = New MXColumnPercentage(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.Value, DrifaceTypeEnum.UnitValue
				col = New MXColumnPrice(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.Numeric2DP
				col = New MXColumnNumeric2DP(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.DateTime
				col = New MXColumnDateTime(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.Duration
				col = New MXColumnDuration(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.Colour
				col = New MXColumnColour(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.Weight, DrifaceTypeEnum.WeightHiRes, DrifaceTypeEnum.Weight2DP
				col = New MXColumnWeight(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.BLOB, DrifaceTypeEnum.FileName
				col = New MXColumnFileName(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.Text
				col = New MXColumnText(fieldName, drifaceType, bUsesAbmlTextEditor, TranslateColumnName)
			Case DrifaceTypeEnum.String, DrifaceTypeEnum.StringNoTr, DrifaceTypeEnum.Font, DrifaceTypeEnum.Nstring, DrifaceTypeEnum.CLOB
				col = New MXColumnString(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.Numeric, DrifaceTypeEnum.NetWeight, DrifaceTypeEnum.Year, DrifaceTypeEnum.Barcode
				col = New MXColumnInteger(fieldName, drifaceType, TranslateColumnName)
			Case DrifaceTypeEnum.Flag, DrifaceTypeEnum.UOM
				If isFlagFieldNumeric Then
					col = New MXColumnInteger(fieldName, drifaceType, TranslateColumnName)
				Else
					col = New MXColumnString(fieldName, drifaceType, TranslateColumnName)
				End If
			Case Else
				Dim msg As String = String.Format("Cannot create column for driface type '{0}' column name='{1}.{2}'", drifaceType, ShortTableName, fieldName)
				m_Logger.Error(msg)
				Throw New ApplicationException(msg)
		End Select
		Return col
	End Function

	''' <summary>
	''' Builds a complete column from one field element. The steps depend on order: flags first,
	''' because whether all flag values are numeric decides the subclass; then properties, which set
	''' ShortName and actions; then validation, which uses the flag list or the range.
	''' </summary>
	Public Shared Function Create(ByVal FieldXML As XElement, ByVal TableIsReadOnly As Boolean, ByVal InternalUseOnly As Boolean, ByVal ShortTableName As String, Optional category As String = "") As MXColumn

		Dim flagsOK As Boolean = True
		Dim flagList As BindingList(Of MXFlag) = Nothing

		' For MID in the MACH table the capability element is replaced by GalrorenCol.XEL_MID, so every
		' attribute read below comes from that element.
		If ShortTableName = "MACH" And FieldXML.@short_name = "MID" Then
			FieldXML = GalrorenCol.XEL_MID
		End If

		' Only enumeration fields get a flag list; for every other field flagsOK stays True and
		' flagList stays Nothing.
		If FieldXML.@validation_type.ToLowerInvariant = "enumeration" Then
			flagList = New BindingList(Of MXFlag)
			flagsOK = processFlags(flagList, FieldXML, ShortTableName, FieldXML.@short_name)
		End If

		Dim FieldUsesAbmlTextEditor As Boolean

		If Not IsNothing(FieldXML.@abml) Then
			FieldUsesAbmlTextEditor = CBool(FieldXML.@abml)
		Else
			FieldUsesAbmlTextEditor = False
		End If

		' flagsOK is True when the flags are numeric, which selects an integer column for Flag and
		' UOM fields; string-valued flags select a string column.
		Dim column As MXColumn = Create(FieldXML.@name,
										getDrifaceType(FieldXML.@driface_type), flagsOK, FieldUsesAbmlTextEditor,
										ShortTableName, True)

		' Properties must be set before validation, because the validator's error messages use
		' ShortName and range values are converted through getValueFromMxApi.
		column.setupFieldProperties(FieldXML, TableIsReadOnly, ShortTableName, category)
		column.setupFieldValidation(FieldXML, ShortTableName, flagList)

		'internal use only
		column.m_InternalUseOnly = InternalUseOnly

		Return column
	End Function

	''' <summary>
	''' this is called when the column is added as a refererence to a Table that is not the original one
	''' </summary>
	Public Sub AssociateWithAnotherTable(TableIsReadOnly As Boolean, InternalUseOnly As Boolean)
	  ' Only ever sets ReadOnly to True and never clears it, so a column that was read-only in its
	  ' own table stays read-only here.
	  If TableIsReadOnly Then
			'table properties override column properties (such as being read/write)
			Me.ReadOnly = True
		End If

		'internal use only
		m_InternalUseOnly = InternalUseOnly
	End Sub

	''' <summary>
	''' Copies the field state for Clone. The repository item, editing control and referenced table
	''' are not copied, so the copy builds its own on first use. The validator is the same instance
	''' as the source's.
	''' </summary>
	Protected Sub New(source As MXColumn)
		MyBase.New()

		'local variable to hold property for field attribute
		Me.m_InternalUseOnly = source.m_InternalUseOnly

		Me.m_Configuration = source.m_Configuration
		Me.m_Custom = source.m_Custom

		Me.m_DrifaceType = source.m_DrifaceType
		' A new list, but it holds the same {min, max} arrays as the source.
		Me.m_Ranges = New List(Of Decimal())(source.m_Ranges)
		Me.m_MaxLength = source.m_MaxLength
		Me.m_ShortName = source.m_ShortName
		Me.m_Unused = source.m_Unused
		Me.m_Description = source.m_Description
		Me.m_Category = source.m_Category
		Me.m_DeweyCode = source.m_DeweyCode
		Me.m_TableData = source.m_TableData
		Me.m_DisplayField = source.m_DisplayField
		Me.m_Validator = source.m_Validator
		Me.m_MediaUsage = source.m_MediaUsage
		If source.m_Actions IsNot Nothing Then
			Me.m_Actions = New BindingList(Of MXAction)(source.m_Actions)
		End If

		Me.IconIndex = source.IconIndex
		Me.ParentTable = source.ParentTable
		Me.IndexID = source.IndexID

		Me.DataType = source.DataType
		Me.DefaultValue = source.DefaultValue
		Me.Caption = source.Caption
		Me.ColumnName = source.ColumnName
		Me.ReadOnly = source.ReadOnly
	End Sub

	''' <summary>
	''' Fills flagList from the setting elements and returns True when all values were read as
	''' numbers. A single non-numeric value stops the numeric pass, and the list is rebuilt with
	''' every value kept as a string.
	''' </summary>
	Private Shared Function processFlags(flagList As BindingList(Of MXFlag), FieldXML As XElement, tableShortName As String, columnShortName As String) As Boolean

		' With no element, or with no setting children, the result is True and the flags count as
		' numeric.
		If FieldXML Is Nothing Then Return True

		Dim flagsOK As Boolean = False
		' Example: values "0", "1", "X" add flags 0 and 1, then "X" stops the loop and sets
		' flagsOK.
		For Each flag As XElement In FieldXML.<settings>.<setting>
			If Not IsNumeric(flag.@value) Then
				flagsOK = True
				Exit For
			End If

			Try
				' A value that IsNumeric accepts but Convert.ToInt64 rejects, such as "1.5" or one
				' past the Int64 range, is logged in the Catch and skipped, and the loop goes on.
				Dim newFlag As New MXFlag(Convert.ToInt64(flag.@value), flag.@name, True)

				' exclude hardwired non-numeric flags 
				' a long term solution would be to find and correct the values in the xml files
				If columnShortName = "PRT" AndAlso tableShortName = "PLU" AndAlso GalrorenCol.INT_FREQUENT_SHOPPER_IDS.Contains(newFlag.ID) Then
					Continue For
				End If

				flagList.Add(newFlag)
			Catch ex As Exception
				m_Logger.ErrorFormat("Exception while converting '{0}' to integer. FieldName={1}", flag.@value, FieldXML.@short_name)
			End Try

		Next

		' flagsOK here means a non-numeric value was found, so the numeric flags collected so far
		' are discarded.
		If flagsOK = True Then
			flagList.Clear()
			'create value-string ValueLabels then splitting up any comma-separated string into individual strings whereit finds a valid MX value in the comma-separated string - theoretically we should check this valud using MXAPI but this is too slow when used for 1000 fields at startup
			For Each flag As XElement In FieldXML.<settings>.<setting>
				flagList.Add(New MXFlag(flag.@value, flag.@name, True))
			Next
		End If

		' Inverted so the caller gets True for numeric flags.
		Return Not flagsOK
	End Function

	''' <summary>
	''' When the media usage is known and its screen text, compared case-insensitively, is not
	''' already in the name, the text is appended in parentheses after the translated name;
	''' otherwise the name is returned as is.
	''' </summary>
	Private Function GetTranslatedName() As String
		Dim fieldNameTran As String = If(Me.TranslateColumnName, Localisation.Translate.GetDataText(Me.ColumnName), Me.ColumnName)

		'Add media usage type to refer to the different obeject types as needed
		If Me.MediaUsage <> GalrorenCol.MediaUsageEnum.unknown Then
			Dim mediaText As String = EnumExtensions.GetEnumScreenText(Me.MediaUsage)
			If fieldNameTran.ToLowerInvariant().Contains(mediaText.ToLowerInvariant()) = False Then
				Return String.Format("{0} ({1})", fieldNameTran, mediaText)
			Else
				Return fieldNameTran
			End If
		Else
			Return fieldNameTran
		End If
	End Function

	''' <summary>
	''' Picks one validator: enumeration flags take priority, then a non-empty range attribute, then
	''' a length-based validator built from m_MaxLength, which may be -1.
	''' </summary>
	Private Sub setupFieldValidation(FieldXML As XElement, tableShortName As String, flagList As BindingList(Of MXFlag))

		If FieldXML.@max_length IsNot Nothing Then
			m_MaxLength = CInt(FieldXML.@max_length)
		End If

		If flagList IsNot Nothing Then
			m_Validator = New EnumerationValidator(flagList)
		ElseIf FieldXML.@range IsNot Nothing AndAlso FieldXML.@range <> "" Then
			' processRange returns False when any part of the range is not numeric, so the
			' validator is told to compare character codes.
			Dim bTreatAsString As Boolean = Not processRange(FieldXML.@range, m_Ranges)
			m_Validator = createValidator(m_Ranges, bTreatAsString)

		Else
			m_Validator = createValidator(m_MaxLength, Nothing)
		End If
	End Sub

	''' <summary>
	''' Splits a comma-separated list of sub-ranges. If any sub-range is not numeric, the whole list
	''' is rebuilt in string mode so all pairs use the same scale. For example, "1-99,A-Z" first
	''' gives {1,99}, then fails on "A-Z", and is rebuilt as {49,57} and {65,90}, the character
	''' codes of each part's first character.
	''' </summary>
	Private Function processRange(rangeString As String, range As List(Of Decimal())) As Boolean
		Dim sRanges As String() = rangeString.Split(","c)
		Dim bOK As Boolean = False
		range.Clear()
		For Each sRange As String In sRanges
			bOK = addSubRange(sRange, range)
			If bOK = False Then
				Exit For
			End If
		Next
		If bOK = False Then
			range.Clear()
			For Each sRange As String In sRanges
				addSubRange(sRange, range, True)
			Next
		End If
		Return bOK
	End Function

	''' <summary>
	''' SplitRange updates bTreatAsString through ByRef, so a non-numeric part makes this return
	''' False even when the caller passed False.
	''' </summary>
	Private Function addSubRange(subRange As String, range As List(Of Decimal()), Optional bTreatAsString As Boolean = False) As Boolean
		Dim subDec As Decimal() = SplitRange(subRange, bTreatAsString)
		Dim decs As Decimal()
		' Duration columns keep the raw decimals; every other column converts each end through
		' getValueFromMxApi, so range ends use the same units as stored values.
		If TypeOf Me Is MXColumnDuration Then
			decs = {subDec(0), subDec(1)}
			range.Add(decs)
		Else
			decs = {Me.getValueFromMxApi(subDec(0).ToString), Me.getValueFromMxApi(subDec(1).ToString)}
			range.Add(decs)
		End If
		Return Not bTreatAsString
	End Function

	Protected Function isEnumeration() As Boolean
		Return TypeOf m_Validator Is EnumerationValidator
	End Function

	Friend Overridable Function GetKeyboardDesignIDFieldName() As String
		Return ""
	End Function

	Friend Overridable Function IsKeyboardDesignIdField() As Boolean
		Return False
	End Function

	Friend Overridable Function IsKeyboardIdField() As Boolean
		Return False
	End Function

	''' <summary>
	''' The repository item is created once and shared by every grid column this column produces.
	''' </summary>
	Friend Function getUIControlProperties() As RepositoryItem

		If (IsNothing(m_RepositoryItem)) Then
			m_RepositoryItem = createRepositoryItem()
		End If
		Return m_RepositoryItem

	End Function

	''' <summary>
	''' Each call builds a new control from the subclass. A subclass that returns Nothing causes a
	''' logged ApplicationException.
	''' </summary>
	Private Function createNewEditingControl() As BaseEdit
		Dim baseEdit As BaseEdit = Me.createEditingControl()
		If (baseEdit Is Nothing) Then
			m_Logger.ErrorFormat("could not create control for field={0}:{1}", Table.TableName, Me.ColumnName)
			Throw New ApplicationException(String.Format("could not create control for field={0}:{1}", Table.TableName, Me.ColumnName))
		End If

		' Binds EditValue to the column in the owning table; OnValidation writes the value back
		' only when the control validates, not on each keystroke.
		baseEdit.DataBindings.Add(New Binding("EditValue", Table, ColumnName, True, DataSourceUpdateMode.OnValidation))
		baseEdit.Name = Me.ShortName
		baseEdit.Tag = Me.ColumnName
		baseEdit.Enabled = Not Me.ReadOnly
		Return baseEdit
	End Function

	''' <summary>
	''' Reads the descriptive attributes of a field element. Optional boolean attributes left out
	''' keep their default False.
	''' </summary>
	Private Sub setupFieldProperties(FieldXML As XElement, tableIsReadOnly As Boolean, shortTableName As String, category As String)

		' Replaces the provisional short name set by the constructor; later checks in this method
		' compare against it.
		m_ShortName = CStr(FieldXML.@short_name)
		' A missing default or the word "empty" both ask getValueFromMxApi for the value of an
		' empty string.
		If FieldXML.@<default> IsNot Nothing AndAlso FieldXML.@<default>.ToLowerInvariant <> "empty" Then
			DefaultValue = getValueFromMxApi(FieldXML.@<default>)
		Else
			DefaultValue = getValueFromMxApi("")  ' get default value from mxapi
		End If

		If Not IsNothing(FieldXML.@configuration) Then
			m_Configuration = CBool(FieldXML.@configuration)
		End If

		If Not IsNothing(FieldXML.@custom) Then
			m_Custom = CBool(FieldXML.@custom)
		End If

		If Not IsNothing(FieldXML.@parent_shortname) Then
			ParentTable = CStr(FieldXML.@parent_shortname)
		End If

		' Media usage changes the caption, so the caption is rebuilt only in this branch.
		If Not IsNothing(FieldXML.@media_usage) Then
			Dim attValue As String = FieldXML.@media_usage
			Select Case attValue.ToLowerInvariant
				Case "advert"
					Me.m_MediaUsage = GalrorenCol.MediaUsageEnum.Advert
				Case "audio"
					Me.m_MediaUsage = GalrorenCol.MediaUsageEnum.Audio
				Case "button picture"
					Me.m_MediaUsage = GalrorenCol.MediaUsageEnum.ButtonPicture
				Case "label logo"
					Me.m_MediaUsage = GalrorenCol.MediaUsageEnum.LabelLogo
				Case "screen logo"
					Me.m_MediaUsage = GalrorenCol.MediaUsageEnum.ScreenLogo
				Case "training media"
					Me.m_MediaUsage = GalrorenCol.MediaUsageEnum.TrainingMedia
				Case "general"
					Me.m_MediaUsage = GalrorenCol.MediaUsageEnum.General
				' The field is marked unknown before the throw, so the error message and any later
				' inspection see a consistent state.
				Case Else
					Me.m_MediaUsage = GalrorenCol.MediaUsageEnum.unknown
					Throw New Exception(String.Format("Unknown media_usage attribute value ({0}) in capability file for field {1} in table {2}", attValue, Me.ShortName, shortTableName))
			End Select
			'real caption is only worked out after media_usage is known as it is the media_usage that is used in the caption name
			Caption = GetTranslatedName()
		End If

		For Each act As XElement In FieldXML.<actions>.<action>
			Select Case ShortName
				' For IPAD and DESCC, a write action is kept only in the EFT and FISPTR tables,
				' which leaves those fields read-only in every other table; other actions are
				' always kept.
				Case "IPAD", "DESCC"
					If act.Value.ToLowerInvariant = "write" Then
						If shortTableName = "EFT" OrElse shortTableName = "FISPTR" Then
							m_Actions.Add(New MXAction(CInt(act.@data_code), act.Value))
						End If
					Else
						m_Actions.Add(New MXAction(CInt(act.@data_code), act.Value))
					End If
				Case Else
					m_Actions.Add(New MXAction(CInt(act.@data_code), act.Value))
			End Select
		Next

		' Priority: a read-only table wins, then a missing Write action, then the editable
		' attribute. If none applies, ReadOnly keeps its DataColumn default.
		If tableIsReadOnly Then
			Me.ReadOnly = True 'table properties override column properties (such as being read/write)
		ElseIf Not m_Actions.Contains(New MXAction(0, "Write"), New ActionComparer) Then
			Me.ReadOnly = True 'if writing is not permitted in M/X
		ElseIf Not IsNothing(FieldXML.@editable) Then
			Me.ReadOnly = Not Convert.ToBoolean(FieldXML.@editable)
		End If

		If Not IsNothing(FieldXML.@table_data) Then
			m_TableData = CBool(FieldXML.@table_data)
		End If

		If Not IsNothing(FieldXML.@unused) Then
			m_Unused = CBool(FieldXML.@unused)
		End If

		' A category passed in by the caller wins over the one in the XML.
		If Not String.IsNullOrEmpty(category) Then
			m_Category = category
		ElseIf Not IsNothing(FieldXML.Ancestors("category").@name) Then
			m_Category = CStr(FieldXML.Ancestors("category").@name)
		End If

		If Not IsNothing(FieldXML.@display_field) Then
			m_DisplayField = Convert.ToBoolean(FieldXML.@display_field)
		End If

		If ShortName.ToLowerInvariant = "desc" Then 'hard-wired for PLU
			m_DisplayField = True
		End If

		If Not IsNothing(FieldXML.@dewey_code) Then
			m_DeweyCode = CBool(FieldXML.@dewey_code)
		End If

		' Only the machine, system and store tables and their defaults translate the description
		' text.
		Select Case shortTableName
			Case "MACH", "SYS", "SS", "MACHDEFAULTS", "SYSDEFAULTS", "SSDEFAULTS"
				m_Description = Localisation.Translate.GetDataText(FieldXML.<description>.Value)
			Case Else
				m_Description = FieldXML.<description>.Value

		End Select


	End Sub

	''' <summary>
	''' Builds a new grid column around the shared repository item. Table must be an MXTable,
	''' because of the DirectCast below.
	''' </summary>
	Private Function GetGridColumn(uiControlProperties As RepositoryItem) As GridColumn

		Dim gridColumn As New GridColumn
		With gridColumn
			.ColumnEdit = uiControlProperties
			.Name = ShortName
			.Caption = Caption
			.FieldName = ColumnName
			.ImageIndex = Me.IconIndex
			.Visible = True
			' Index (key) columns are pinned to the left so records stay identifiable when
			' scrolling.
			If DirectCast(Me.Table, Database.MXTable).Index.Contains(ColumnName) Then
				.Fixed = FixedStyle.Left
			End If

			' Read-only columns show image 1 instead of IconIndex.
			If Me.ReadOnly Then
				.OptionsColumn.ReadOnly = True
				.ImageIndex = 1
			End If

			Select Case ShortName
				Case "CLOB", "BLOB"
					.OptionsColumn.ReadOnly = True   'breaks the grid view image edit controls if enabled
			End Select

		End With

		' Subclass settings run first, and the enumeration filter and button settings are applied
		' afterwards, so they win for flag fields.
		setGridColumnProperties(gridColumn)

		If isEnumeration() Then
			gridColumn.OptionsFilter.AutoFilterCondition = AutoFilterCondition.Default
			gridColumn.ShowButtonMode = ShowButtonModeEnum.ShowAlways
		End If

		' DefaultValue.ToString() needs a non-Nothing default; DBNull prints as an empty string.
		gridColumn.ToolTip = Localisation.Translate.GetScreenText("Short Name: ") & Me.ShortName & ControlChars.CrLf &
		  Localisation.Translate.GetScreenText("Category: ") & Me.Category & ControlChars.CrLf &
		  Localisation.Translate.GetScreenText("Default Value: ") & Me.DefaultValue.ToString() & ControlChars.CrLf &
		  Localisation.Translate.GetScreenText("Column Type: ") & Me.DataType.ToString() & ControlChars.CrLf &
		  Localisation.Translate.GetScreenText("Driface Type: ") & (Me.m_DrifaceType).ToString() & ControlChars.CrLf &
		  Localisation.Translate.GetScreenText("Configuration: ") & Me.IsConfiguration & ControlChars.CrLf &
		  Localisation.Translate.GetScreenText("Max Length: ") & (Me.m_MaxLength) & ControlChars.CrLf &
		  Localisation.Translate.GetScreenText("Parent Table: ") & Me.ParentTable & ControlChars.CrLf

		Return gridColumn
	End Function

	Public ReadOnly Property Actions As BindingList(Of MXAction)
		Get
			Return m_Actions
		End Get
	End Property
	''' <summary>
	''' Uses the same Write lookup that setupFieldProperties uses to decide ReadOnly.
	''' </summary>
	Public ReadOnly Property IsWritable As Boolean
		Get
			Return m_Actions.Contains(New MXAction(0, "Write"), New ActionComparer)
		End Get
	End Property
	Public ReadOnly Property IsConfiguration As Boolean
		Get
			Return m_Configuration
		End Get
	End Property
	Public ReadOnly Property IsCustom As Boolean
		Get
			Return m_Custom
		End Get
	End Property

	''' <summary>
	''' The flags live in the EnumerationValidator; non-enumeration columns return Nothing.
	''' </summary>
	Public ReadOnly Property Flags() As BindingList(Of MXFlag)
		Get
			If isEnumeration() Then
				Dim validator As EnumerationValidator = DirectCast(Me.m_Validator, EnumerationValidator)
				Return validator.getRange()
			Else
				Return Nothing
			End If
		End Get
	End Property

	''' <summary>
	''' Every read returns a new GridColumn, so callers should keep the result instead of reading
	''' this property repeatedly.
	''' </summary>
	Public ReadOnly Property GridColumn As GridColumn
		Get
			Return GetGridColumn(getUIControlProperties())
		End Get
	End Property
	Public Property IconIndex As Integer = -1

	''' <summary>
	''' An empty string means no validator is in place; otherwise the validator supplies the text.
	''' </summary>
	Public ReadOnly Property Restriction() As String
		Get
			If m_Validator Is Nothing Then
				Return ""
			Else
				Return m_Validator.getRestrictionText()
			End If
		End Get
	End Property

	Public ReadOnly Property ShortName() As String
		Get
			Return m_ShortName
		End Get
	End Property

	Public ReadOnly Property Unused() As Boolean
		Get
			Return m_Unused
		End Get
	End Property

	''' <summary>
	''' An enumeration validator reports Enumeration regardless of what the subclass's
	''' getValidationType returns.
	''' </summary>
	Public ReadOnly Property ValidationType As ValidationTypeEnum
		Get
			If isEnumeration() Then
				Return ValidationTypeEnum.Enumeration
			End If
			Return getValidationType()
		End Get
	End Property
	Public ReadOnly Property Description() As String
		Get
			Return m_Description
		End Get
	End Property

	''' <summary>
	''' Cached per column and rebuilt when the cached control has been disposed, for example with
	''' the form that held it.
	''' </summary>
	Public ReadOnly Property EditingControl() As BaseEdit
		Get

			If IsNothing(m_EditingControl) Then
				m_EditingControl = createNewEditingControl()
			ElseIf m_EditingControl.IsDisposed Then
				m_EditingControl = createNewEditingControl()
			End If
			Return m_EditingControl

		End Get
	End Property
	''' <summary>
	''' Always builds a fresh control and does not touch the cached EditingControl.
	''' </summary>
	Public ReadOnly Property NewEditingControl() As Object
		Get
			Return createNewEditingControl()
		End Get
	End Property

	Public ReadOnly Property Category() As String
		Get
			Return m_Category
		End Get
	End Property

	Public ReadOnly Property TableData() As Boolean
		Get
			Return m_TableData
		End Get
	End Property

	Public Property ParentTable() As String

	Public ReadOnly Property DisplayField() As Boolean
		Get
			Return m_DisplayField
		End Get
	End Property

	Public ReadOnly Property ColumnNameTranslated() As String
		Get
			Return Me.Caption
		End Get
	End Property
	''' <summary>
	''' "T" for a column holding text, "N" for any other.
	''' </summary>
	Public ReadOnly Property ColumnType As String
		Get
			Return If(DataType Is GetType(String), "T", "N")
		End Get
	End Property
	''' <summary>
	''' True for a column that is part of its table's index (the record key).
	''' </summary>
	Public ReadOnly Property IsIdentity As Boolean
		Get
			Dim Owner As MXTable = TryCast(Table, MXTable)
			Return Owner IsNot Nothing AndAlso Owner.Index.Contains(ColumnName)
		End Get
	End Property
	''' <summary>
	''' Position of a link column among the columns of its table; the link columns of a child table
	''' and the matching columns of its parent are paired in this order.
	''' </summary>
	Public ReadOnly Property ChildIndex As Integer
		Get
			Return Ordinal
		End Get
	End Property
	''' <summary>
	''' Returns the same Ordinal as ChildIndex.
	''' </summary>
	Public ReadOnly Property CHIL As Integer
		Get
			Return Ordinal
		End Get
	End Property
	''' <summary>
	''' A display field describes its record: alone when it is its table's only display field.
	''' </summary>
	Public ReadOnly Property DescriptionColumn As TableDescriptionColumns
		Get
			' Example: a table with two display fields gives MultiColumn for each of them; a table
			' with one gives SingleColumn.
			If Not DisplayField Then Return TableDescriptionColumns.None
			' A column not yet attached to a table skips the count and reports SingleColumn.
			If Table IsNot Nothing AndAlso Table.Columns.OfType(Of MXColumn).Count(Function(c) c.DisplayField) > 1 Then Return TableDescriptionColumns.MultiColumn
			Return TableDescriptionColumns.SingleColumn
		End Get
	End Property
	Public ReadOnly Property MessageType As Messages.FieldTypes
		Get
			' Only the message-category short name maps to a message field type.
			If ShortName = GalrorenCol.STR_MESSAGE_CATEGORY_ID_SHORTNAME Then Return Messages.FieldTypes.ICATID
			Return Messages.FieldTypes.None
		End Get
	End Property
	Public ReadOnly Property DeweyCode() As Boolean
		Get
			Return m_DeweyCode
		End Get
	End Property

	Public Property IndexID() As Integer

	Public ReadOnly Property EditMask As Mask.MaskProperties
		Get
			' A mask exists only when the repository item is a text edit; other editors, or none,
			' give Nothing.
			Dim c As RepositoryItem = getUIControlProperties()

			If c Is Nothing OrElse Not TypeOf c Is RepositoryItemTextEdit Then
				Return Nothing
			Else
				Return DirectCast(c, RepositoryItemTextEdit).Mask
			End If
		End Get
	End Property

	Public ReadOnly Property ReferenceTable As MXTable
		Get
			' Only a found table is cached; a Nothing result is recomputed on each read.
			If m_ReferenceTable Is Nothing Then
				m_ReferenceTable = getReferencedTable()
			End If
			Return m_ReferenceTable
		End Get
	End Property
	''' <summary>
	''' ParentTable may list several short names separated by commas. The first one that names
	''' another table in the same DataSet is taken and the loop stops. When recurse is True, the
	''' column with the same name in that table is asked for its own reference, and a deeper table
	''' replaces this one when found.
	''' </summary>
	Protected Function getReferencedTable(Optional recurse As Boolean = True) As MXTable
		Dim parents As String() = Nothing
		Dim parent_table As MXTable = Nothing

		' No parent short name means there is no reference, and the DataSet is not searched.
		If ParentTable Is Nothing OrElse ParentTable = "" Then
			Return Nothing
		End If

		parents = ParentTable.Split(","c)
		parent_table = Nothing

		For Each pl As String In parents
			parent_table = (From tbls As MXTable In
					Table.DataSet.Tables Where tbls.ShortName = pl).FirstOrDefault
			' A listed name that resolves to this column's own table is passed over.
			If Not (IsNothing(parent_table)) AndAlso parent_table IsNot Table Then
				If recurse = False Then
					Exit For
				Else
					' Columns(name) gives Nothing when the parent has no column of that name, in
					' which case the parent table itself is the result.
					Dim parent_column As MXColumn = CType(parent_table.Columns(Me.ColumnName), MXColumn)
					If parent_column IsNot Nothing Then
						Dim parent_ref_table As MXTable = parent_column.getReferencedTable(recurse)
						If parent_ref_table IsNot Nothing Then
							parent_table = parent_ref_table

						End If
					End If
					Exit For
				End If
			End If
		Next

		Return parent_table

	End Function


	Public ReadOnly Property InternalUseOnly() As Boolean
		Get
			Return m_InternalUseOnly
		End Get
	End Property

	Public ReadOnly Property MediaUsage As GalrorenCol.MediaUsageEnum
		Get
			Return m_MediaUsage
		End Get
	End Property

	''' <summary>
	''' Returns the raw m_MaxLength, so -1 means no max_length was given.
	''' </summary>
	Public ReadOnly Property MaxLength2() As Long
		Get
			Return m_MaxLength
		End Get
	End Property

	''' <summary>
	''' With no validator every value passes and ValidationError is left untouched.
	''' </summary>
	Public Function ValidateValue(Value As Object, ByRef ValidationError As String) As Boolean
		If m_Validator Is Nothing Then
			Return True   'not validated
		End If
		Return m_Validator.IsValid(Value, ValidationError)
	End Function

	''' <summary>
	''' Uses only the first range pair, for example {1,99} sets min 1 and max 99; the spin edit's
	''' MaxLength gets m_MaxLength even when it is -1. Nothing happens when there is no range.
	''' </summary>
	Public Sub SetSpinEditRange(spinEdit As SpinEdit)
		Dim range() As Decimal = Me.FirstRange
		If Not range Is Nothing AndAlso Not spinEdit Is Nothing Then
			spinEdit.Properties.MinValue = range(0)
			spinEdit.Properties.MaxValue = range(1)
			spinEdit.Properties.MaxLength = Me.m_MaxLength
		End If
	End Sub

	Public ReadOnly Property FirstRange() As Decimal()
		Get
			If m_Ranges Is Nothing OrElse m_Ranges.Count < 1 Then
				Return Nothing
			End If
			Return m_Ranges.Item(0)
		End Get
	End Property
	''' <summary>
	''' Splits on "-" into {min, max}; a missing second part leaves max at 0, so "7" gives {7,0}.
	''' Once any part is not numeric, every later part in the call uses AscW, so "A-Z" gives
	''' {65,90}.
	''' </summary>
	Public Shared Function SplitRange(range As String, ByRef bTreatAsString As Boolean) As Decimal()
		Dim values As String() = range.Split("-"c)
		Dim min As Decimal = 0
		Dim max As Decimal = 0

		If values.Length > 0 Then
			' An empty part, as in "5-" or "-5", is read as 0, so "-5" gives {0,5}.
			If values(0) = "" Then
				values(0) = "0"
			End If
			If bTreatAsString OrElse Not IsNumeric(values(0)) Then
				min = AscW(values(0))
				bTreatAsString = True
			Else
				min = CDec(values(0))
			End If
		End If

		If values.Length > 1 Then
			If values(1) = "" Then
				values(1) = "0"
			End If
			If bTreatAsString OrElse Not IsNumeric(values(1)) Then
				max = AscW(values(1))
				bTreatAsString = True
			Else
				max = CDec(values(1))
			End If
		End If

		Return {min, max}
	End Function

	''' <summary>
	''' Finds the row the control is editing through its first binding: the BindingContext manager
	''' for that data source gives the current item, which must be a DataRowView.
	''' </summary>
	Protected Shared Function getBoundDataRow(control As Control, columnName As String) As DataRow

		If control.DataBindings.Count <= 0 Then
			m_Logger.ErrorFormat("getBoundDataRow column={0} expected a bound control - but control did not have any data bindings", columnName)
			Return Nothing

		End If

		Dim dataSource As Object = control.DataBindings.Item(0).DataSource
		Dim bindingManager As BindingManagerBase = control.BindingContext(dataSource)
		Dim drv As DataRowView = bindingManager.Current
		Return drv.Row
	End Function

	''' <summary>
	''' Drops the cached objects and the ranges; afterwards FirstRange returns Nothing and the lazy
	''' properties would rebuild their objects.
	''' </summary>
	Protected Overridable Sub MXColumn_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
		m_Ranges = Nothing
		m_Validator = Nothing
		m_RepositoryItem = Nothing
		m_EditingControl = Nothing
		m_ReferenceTable = Nothing
	End Sub

	Public Property TranslateColumnName As Boolean = True
	Public ReadOnly Property DrifaceType As DrifaceTypeEnum
		Get
			Return Me.m_DrifaceType
		End Get
	End Property

	''' <summary>
	''' Byte-backed; getDrifaceType parses these names case-insensitively from the driface_type
	''' attribute.
	''' </summary>
	Public Enum DrifaceTypeEnum As Byte
		unknown = 0
		Percentage = 1
		Value = 2
		UnitValue = 3
		DateTime = 4
		Duration = 5
		Colour = 6
		Weight = 7
		WeightHiRes = 8
		BLOB = 9
		Text = 10
		[String] = 11
		Flag = 12
		Numeric = 13
		Numeric2DP = 14
		NetWeight = 15
		StringNoTr = 16
		Price = 17
		Pricebase = 18
		UOM = 19
		Font = 20
		Nstring = 21
		FileName = 22
		CLOB = 23
		Year = 24
		Character = 25
		Barcode = 26
		Weight2DP = 27
	End Enum

End Class
