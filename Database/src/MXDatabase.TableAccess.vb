' Gives the MXDatabase DataSet named access to its MXTable members, passes design, SQL and scale
' work on to those tables, builds scale function parameter definitions from an XML resource, and
' holds configuration properties. Most table getters call GetTableByShortName, which scans Tables
' in order and returns the first match or Nothing, so callers must check for Nothing before use.
' The lookups cast every member of Tables to MXTable, and LINQ's Cast throws if any table is a
' different type. A temp database (IsTemp) skips the bulk save and scale-update passes entirely.
Option Strict On
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.IO
Imports MxDatabaseMX4000
Imports Localisation
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports MXGridLookup
Imports CommonUtilities
Imports SystemDB

Partial Public Class MXDatabase
   Inherits DataSet


#Region "Constants"


#End Region
#Region "Enumerators"
   ''' <summary>
   ''' Enumerates the different types of designs stored externally (to the database)
   ''' </summary>
   ''' <remarks></remarks>

#End Region
#Region "Private Variables"

   ''' <summary>
   ''' These back the public properties in the Properties region, and the setters store whatever
   ''' they are given without checks.
   ''' </summary>
   Private _CapabilityFileName As String
   Private _Filename As String
   Private _ProjectFolder As String
   Private _IsConversionDatabase As Boolean
   Private _LabelDesignLocation As String
   Private _KeyboardDesignLocation As String
   Private _ImportMode As Boolean

   ''' <summary>
   ''' Writes the network identity of NS into a new row and adds it already accepted. Nothing
   ''' happens if Row is Nothing.
   ''' </summary>
   Private Sub AddScaleData(Table As MXTable, Row As [DataRow], NS As NetworkScale)
      Dim Col_NetId As String
      Dim Col_MachId As String
      Dim Col_SN As String

      ' Each lookup maps a fixed short column code to the table's long column name; a Nothing
      ' result skips the matching write below.
      Col_NetId = Table.GetColumnLongName("_NETID")
      Col_MachId = Table.GetColumnLongName("MID")
      Col_SN = Table.GetColumnLongName("SN")

      If Row IsNot Nothing Then
         ' This write needs a column literally named "_NETID", because DataRow's string indexer
         ' throws ArgumentException when the column is missing. It happens even when Col_NetId
         ' maps to a different long name, which then gets the same value too.
         Row("_NETID") = NS.NetworkID

         If Col_NetId IsNot Nothing Then
            Row(Col_NetId) = NS.NetworkID
         End If

         If Col_MachId IsNot Nothing Then
            Row(Col_MachId) = NS.PhysicalMachineID
         End If

         If Col_SN IsNot Nothing Then
            Row(Col_SN) = NS.SerialNumber
         End If

         ' AcceptChanges right after Add sets the row to Unchanged, so DataSet change tracking
         ' does not report it as Added or pending.
         Table.Rows.Add(Row)
         Row.AcceptChanges()
      End If
   End Sub

   ''' <summary>
   ''' Replaces the table's contents with a single default record from SQLCEDatabaseFunctions, so
   ''' the table ends with zero or one row. An unknown short name does nothing, and unlike
   ''' AddScaleData the row is left in the Added state.
   ''' </summary>
   Private Sub AddDefaultData(TableShortName As String)
      Dim Table As MXTable
      Dim Row As IMDbDataRow

      Table = GetTableByShortName(TableShortName)

      If Table IsNot Nothing Then
         Table.Clear()

         Row = SQLCEDatabaseFunctions.GetOrCreateDefaultRecord(Table)

         If Row IsNot Nothing Then
            Table.Rows.Add(Row.GetDataRow(Table))
         End If
      End If
   End Sub

   ''' <summary>
   ''' Empties the table and reloads it from the SQL database through the shared helper. An unknown
   ''' short name leaves everything untouched.
   ''' </summary>
   Private Sub AddScaleSpecificData(TableShortName As String)
      Dim Table As MXTable

      Table = GetTableByShortName(TableShortName)

      If Table IsNot Nothing Then
         Table.Clear()
         SQLCEDatabaseFunctions.LoadIMDBTableFromSQLDatabase(Table)
      End If
   End Sub

   ''' <summary>
   ''' Each MXTable saves its own data, in the order the tables appear in the collection.
   ''' </summary>
   Public Sub SaveDataToSQLDatabase()
      If IsTemp Then Exit Sub

      m_Logger.Debug("Saving data to SQL Server from current database")

      For Each Table As MXTable In Tables
         Table.SaveDataToSQLDatabase()
      Next
   End Sub

   ''' <summary>
   ''' Each table receives the same scale sequence and applies its own configuration to it. A temp
   ''' database leaves the scales unchanged.
   ''' </summary>
   Public Sub UpdateScalesFromDatabase(NetworkScales As Generic.IEnumerable(Of NetworkScale))
      If IsTemp Then Exit Sub

      m_Logger.Debug("Updating network scales with configuration data from current database")

      For Each Table As MXTable In Tables
         Table.UpdateScalesFromDatabase(NetworkScales)
      Next
   End Sub
   ''' <summary>
   ''' Keyboard designs go to the DKYB table and label designs to the LFMT table. Any other type
   ''' returns 0. If the chosen table is absent, the function ends without a Return and VB yields
   ''' the Integer default, also 0, so callers cannot tell the two cases apart.
   ''' </summary>
   Public Function AddUpdateDesign(DesignType As ExternalDesignTypeEnum, ID As Integer, KeyboardType As Integer, Name As String, Filename As String, ChangeFlag As Integer, Loading As Boolean) As Integer
      Dim Table As MXTable

      Select Case DesignType
         Case ExternalDesignTypeEnum.Keyboard
            Table = GetKeyboardDesignTable()
         Case ExternalDesignTypeEnum.Label
            Table = GetLabelDesignTable()
         Case Else
            Return 0I
      End Select

      If Table IsNot Nothing Then Return Table.AddUpdateDesign(ID, KeyboardType, Name, Filename, ChangeFlag, Loading)
   End Function
   ''' <summary>
   ''' Adds every entry of Keyboards to the DKYB_SK table for DesignID. If that table is absent, the
   ''' call does nothing.
   ''' </summary>
   Public Sub AddKeyboardsForDesign(DesignID As Integer, Keyboards As Dictionary(Of Integer, String))
      Dim Table As MXTable

      Table = GetSubKeyboardsTable()

      If Table IsNot Nothing Then
         Table.AddKeyboardsForDesign(DesignID, Keyboards)
      End If
   End Sub
   ''' <summary>
   ''' Picks the table the same way as AddUpdateDesign. An unknown type or a missing table makes the
   ''' delete a silent no-op.
   ''' </summary>
   Public Sub DeleteDesign(DesignType As ExternalDesignTypeEnum, ID As Integer)
      Dim Table As MXTable

      Select Case DesignType
         Case ExternalDesignTypeEnum.Keyboard
            Table = GetKeyboardDesignTable()
         Case ExternalDesignTypeEnum.Label
            Table = GetLabelDesignTable()
         Case Else
            Return
      End Select

      If Table IsNot Nothing Then Table.DeleteDesign(ID)
   End Sub
   ''' <summary>
   ''' Builds one ScaleFunction per function element in Resources\FunctionParameterDefinitions.xml.
   ''' The file is read only while m_FunctionParameterDefinitions is Nothing, so if that field is
   ''' already set, or the file is missing, the returned list is empty.
   ''' </summary>
   Private Function LoadFunctionParameterDefinitions() As List(Of ScaleFunction)
      Dim FPDefinitions As List(Of ScaleFunction)
      Dim filenane As String
      Dim document As XDocument
      Dim bool_optional As Boolean
      Dim NewFunc As ScaleFunction

      Dim p_default As String

      FPDefinitions = New List(Of ScaleFunction)

      If m_FunctionParameterDefinitions Is Nothing Then
         filenane = IO.Path.Combine(Globals.ApplicationLocation, "Resources", "FunctionParameterDefinitions.xml")

         If File.Exists(filenane) Then
            document = XDocument.Load(filenane)

            ' The id attribute goes through CInt, so a missing or non-numeric id throws and stops
            ' the whole load.
            For Each fnelem As XElement In document.<function_parameters>.<function>
               NewFunc = New ScaleFunction(CInt(fnelem.@<id>))

               With NewFunc
                  For Each pelem As XElement In fnelem.<parameter>
                     p_default = pelem.@<default_value>

                     Dim enumvalues = New Dictionary(Of String, String)()
                     ' ifvalues maps an enumeration key to a pair of strings taken from its FP and
                     ' FP2 attributes; only data_type 8 fills it.
                     Dim ifvalues = New Dictionary(Of String, String())()

                     ' data_type 6 reads key/value enumeration pairs, 8 reads the same pairs plus
                     ' the FP/FP2 pair, and 9 builds its choices from the menu structure file. Any
                     ' other type leaves both dictionaries empty. Dictionary.Add throws
                     ' ArgumentException on a repeated key.
                     If pelem.@<data_type> = "6" Then
                        For Each e As XElement In pelem.<enumeration>
                           enumvalues.Add(e.@<key>, e.@<value>)
                        Next
                     ElseIf pelem.@<data_type> = "8" Then
                        For Each e As XElement In pelem.<enumeration>
                           enumvalues.Add(e.@<key>, e.@<value>)
                           ifvalues.Add(e.@<key>, New String() {e.@<FP>, e.@<FP2>})
                        Next
                     ElseIf pelem.@<data_type> = "9" Then
                        'load vals from the menu structure xml file
                        Dim doc As XDocument
                        Dim elems As IEnumerable(Of XElement)

                        ' The menu file is loaded again for every type-9 parameter. Each menu
                        ' element at any depth adds its id as a key and its name as the value.
                        doc = XDocument.Load(Me.m_MenuStructureFile)
                        elems = doc.Descendants("menu")

                        For Each e As XElement In elems
                           enumvalues.Add(e.@<id>, e.@<name>)
                        Next
                     End If

                     ' visible goes through Boolean.Parse, so a missing or invalid value throws.
                     ' optional goes through TryParse and falls back to False. For example,
                     ' optional="yes" gives False, while visible="yes" throws FormatException.
                     .AddParameter(CInt(pelem.@<id>),
                                   pelem.@<desc>,
                                   pelem.@<field_shortname>,
                                   CType(CInt(pelem.@<data_type>), ScaleFunctionParameter.DataTypeEnum),
                                   pelem.@<table_shortname>,
                                   pelem.@<key_shortname>,
                                   pelem.@<filter>,
                                   pelem.@<filter_column_shortname>,
                                   Boolean.Parse(pelem.@<visible>),
                                   p_default,
                                   If(Boolean.TryParse(pelem.@<optional>, bool_optional), bool_optional, False),
                                   enumvalues,
                                   ifvalues)
                  Next
               End With

               ' The function is added only after all of its parameters are built, so an exception
               ' partway through leaves it out.
               FPDefinitions.Add(NewFunc)
            Next
         End If
      End If

      Return FPDefinitions
   End Function

   ''' <summary>
   ''' Scans Tables in collection order and returns the first table whose ShortName equals the
   ''' argument, or Nothing when none does.
   ''' </summary>
   Public Function GetTableByShortName(ShortName As String) As MXTable
      Return (From tbls As MXTable In Tables.Cast(Of MXTable)()
              Where tbls.ShortName = ShortName
              Select tbls).FirstOrDefault

   End Function

   ''' <summary>
   ''' Uses the same search as GetTableByShortName but returns the table's DataTable name. An
   ''' unknown code gives Nothing.
   ''' </summary>
   Public Function GetTableLongName(ShortName As String) As String

      Return (From tbls As MXTable In Tables.Cast(Of MXTable)()
              Where tbls.ShortName = ShortName
              Select tbls.TableName).FirstOrDefault
   End Function

   ''' <summary>
   ''' Returns the translated display name for a short code, or Nothing when no table has that code.
   ''' </summary>
   Public Function GetTableLongNameTranslated(ShortName As String) As String
      Return (From tbls As MXTable In Tables.Cast(Of MXTable)()
              Where tbls.ShortName = ShortName
              Select tbls.TableNameTranslated).FirstOrDefault
   End Function

   Public Function GetTableShortNameFromTranslatedName(TranslatedName As String) As String
      Return GetTableShortNameFromTranslatedName(Me, TranslatedName)
   End Function
   ''' <summary>
   ''' Shared so it can run on any DataSet whose tables are all MXTable. It is the reverse of
   ''' GetTableLongNameTranslated and returns the first short name whose translated name matches.
   ''' </summary>
   Public Shared Function GetTableShortNameFromTranslatedName(dataset As DataSet, TranslatedName As String) As String
      Return (From tbls As MXTable In dataset.Tables.Cast(Of MXTable)()
              Where tbls.TableNameTranslated = TranslatedName
              Select tbls.ShortName).FirstOrDefault
   End Function


   ''' <summary>
   ''' Returns the corrected table short name, for those weird cases where there is a difference between the slu database and MX4000
   ''' </summary>
   ''' <param name="ShortName"></param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Private Shared Function GetCorrectedTableShortName(ShortName As String) As String
      ' For example, "PLUTEXT" returns "PLU", and any other code, such as "DEPT", comes back
      ' unchanged.
      Select Case ShortName
         Case "PLUTEXT"
            Return "PLU"
         Case Else
            Return ShortName
      End Select
   End Function

   ''' <summary>
   ''' Each Get…Table accessor wraps one fixed short code and returns Nothing if this database has
   ''' no such table.
   ''' </summary>
   Public Function GetAdvertTable() As MXTable
      Return GetTableByShortName("ADV")
   End Function

   Public Function GetAdvertInPlaylistTable() As MXTable
      Return GetTableByShortName("ADVINPL")
   End Function

   Public Function GetAssetTable() As MXTable
      Return GetTableByShortName("ASSET")
   End Function

   Public Function GetBarcodeTable() As MXTable
      Return GetTableByShortName("BCODE")
   End Function

   Public Function GetContainerTable() As MXTable
      Return GetTableByShortName("CONT")
   End Function

   Public Function GetContainerInITEMTable() As MXTable
      Return GetTableByShortName("CONTINPLU")
   End Function

   Public Function GetDepartmentTable() As MXTable
      Return GetTableByShortName("DEPT")
   End Function

   Public Function GetDepartmentDefaultsTable() As MXTable
      Return GetTableByShortName("DID_DEFAULTS")
   End Function

   Public Function GetDiscountTable() As MXTable
      Return GetTableByShortName("DISC")
   End Function

   Public Function GetFunctionTable() As MXTable
      Return GetTableByShortName("FNCT")
   End Function

   Public Function GetFunctionInRoleTable() As MXTable
      Return GetTableByShortName("FIR")
   End Function

   Public Function GetGroupTable() As MXTable
      Return GetTableByShortName("PLUGRP")
   End Function

   Public Function GetGroupDefaultsTable() As MXTable
      Return GetTableByShortName("LGID_DEFAULTS")
   End Function

   Public Function GetKeyboardDesignTable() As MXTable
      Return GetTableByShortName("DKYB")
   End Function

   Public Function GetSubKeyboardsTable() As MXTable
      Return GetTableByShortName("DKYB_SK")
   End Function

   Public Function GetLabelDesignTable() As MXTable
      Return GetTableByShortName("LFMT")
   End Function

   Public Function GetLedgerTable() As MXTable
      Return GetTableByShortName("LDG")
   End Function

   Public Function GetLocalPrinterTable() As MXTable
      Return GetTableByShortName("LPC")
   End Function
   ''' <summary>
   ''' Retreieves the table that stores the logo's on the machine
   ''' </summary>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Public Function GetLogoTable() As MXTable
      Return GetTableByShortName("ICON")
   End Function

   Public Function GetMachineTable() As MXTable
      Return GetTableByShortName("MACH")
   End Function

   Public Function GetMachineDefaultsTable() As MXTable
      Return GetTableByShortName("MACHDEFAULTS")
   End Function

   Public Function GetMediaTable() As MXTable
      Return GetTableByShortName("MEDIA")
   End Function

   Public Function GetMenuSecurityTable() As MXTable
      Return GetTableByShortName("MENUSEC")
   End Function

   Public Function GetMessageTable() As MXTable
      Return GetTableByShortName("MSG")
   End Function

   Public Function GetMessageCategoryTable() As MXTable
      Return GetTableByShortName("MSGN")
   End Function

   Public Function GetPlaylistTable() As MXTable
      Return GetTableByShortName("ADVPL")
   End Function

   Public Function GetNetworkParametersTable() As MXTable
      Return GetTableByShortName("SYS")
   End Function

   Public Function GetNetworkParametersDefaultsTable() As MXTable
      Return GetTableByShortName("SYSDEFAULTS")
   End Function

   Public Function GetScaleSettingsTable() As MXTable
      Return GetTableByShortName("SS")
   End Function

   Public Function GetScaleSettingsDefaultsTable() As MXTable
      Return GetTableByShortName("SSDEFAULTS")
   End Function

   Public Function GetOperatorTable() As MXTable
      Return GetTableByShortName("OPR")
   End Function

   Public Function GetOperatorRoleTable() As MXTable
      Return GetTableByShortName("ORL")
   End Function

   Public Function GetPaymentTypeTable() As MXTable
      ' The chosen table depends on the upper-cased ScaleType. XM series uses PAY; IM, M, XS and
      ' XSM series use PAYKEY; any other scale type gets Nothing.
      If ScaleType = STR_XM_SERIES Then
         Return GetTableByShortName("PAY")
      ElseIf ScaleType = STR_IM_SERIES OrElse _
         ScaleType = STR_M_SERIES OrElse _
         ScaleType = STR_XS_SERIES OrElse _
         ScaleType = STR_XSM_SERIES Then
         Return GetTableByShortName("PAYKEY")
      End If

      Return Nothing
   End Function

   Public Function GetTimePeriodTable() As MXTable
      Return GetTableByShortName("TMPRD")
   End Function

   Public Function GetEftTable() As MXTable
      Return GetTableByShortName("EFT")
   End Function

   ''' <summary>
   ''' Returns PAYKEY whatever the scale type, unlike GetPaymentTypeTable.
   ''' </summary>
   Public Function GetPaymentKeyTable() As MXTable
      Return GetTableByShortName("PAYKEY")
   End Function
   Public Function GetProductTable() As MXTable
      Return GetTableByShortName("PLU")
   End Function

   Public Function GetProductAdvertTable() As MXTable
      Return GetTableByShortName("IAL")
   End Function

   Public Function GetProductIconsTable() As MXTable
      Return GetTableByShortName("PLUICONS")
   End Function

   Public Function GetBestSellersTable() As MXTable
      Return GetTableByShortName("PLUDATES")
   End Function

   Public Function GetProductSchemeTable() As MXTable
      Return GetTableByShortName("PLUSCH")
   End Function

   Public Function GetProductTimePeriodLinkTable() As MXTable
      Return GetTableByShortName("PLUTP")
   End Function

   Public Function GetProductTraceRecordLinkTable() As MXTable
      Return GetTableByShortName("RFLOTPLU")
   End Function

   Public Function GetScheduleTable() As MXTable
      Return GetTableByShortName("SCHED")
   End Function

   Public Function GetTraceAttributeTable() As MXTable
      Return GetTableByShortName("TRATT")
   End Function

   Public Function GetTraceSchemeTable() As MXTable
      Return GetTableByShortName("TRSCH")
   End Function

   Public Function GetTransactionTable() As MXTable
      Return GetTableByShortName("TRN")
   End Function

   Public Function GetTransactionLineTable() As MXTable
      Return GetTableByShortName("TRNLN")
   End Function

   Public Function GetOffersTable() As MXTable
      Return GetTableByShortName("MM")
   End Function

   Public Function GetOffersProductItemsInGroupTable() As MXTable
      Return GetTableByShortName("MMI")
   End Function

   Public Function GetOffersQualifyingGroupTable() As MXTable
      Return GetTableByShortName("MMG")
   End Function

   Public Function GetPluMacroTable() As MXTable
      Return GetTableByShortName("PLUMAC")
   End Function

   Public Function GetNutrientDefinitionTable() As MXTable
      Return GetTableByShortName("NUTR")
   End Function

   Public Function GetProductNutrientsTable() As MXTable
      Return GetTableByShortName("PLUNUTRI")
   End Function

   Public Function GetPackRunTable() As MXTable
      Return GetTableByShortName("PR")
   End Function

   Public Function GetDataNameTable() As MXTable
      Return GetTableByShortName("LUTAB")
   End Function

   Public Function GetBandTable() As MXTable
      Return GetTableByShortName("BAND")
   End Function

   Public Function GetPLUInBandTable() As MXTable
      ' Looks the table up by its DataTable name rather than by short code, and keeps the result
      ' in PLUInBandTableCache. If the table is missing, the name indexer returns Nothing, nothing
      ' is cached, and the next call searches again. CType throws if the table is not an MXTable.
      If PLUInBandTableCache Is Nothing Then
         PLUInBandTableCache = CType(Me.Tables("ITEM in Band"), MXTable)
      End If

      Return PLUInBandTableCache
   End Function

   Public Function GetPromotionVoucherTable() As MXTable
      Return GetTableByShortName("PVCHR")
   End Function

   Public Function GetPrintDataTable() As MXTable
      Return GetTableByShortName("PRND")
   End Function

   Public Function GetTaxRateTable() As MXTable
      Return GetTableByShortName("TAX")
   End Function

   Public Function GetOperatingModesTable() As MXTable
      Return GetTableByShortName("MODES")
   End Function

   Public Function GetElectronicShelfLabelTable() As MXTable
      Return GetTableByShortName("ESL")
   End Function

#Region "Properties"
   Public Property CapabilityFileName As String
      Get
         Return _CapabilityFileName
      End Get
      Set(value As String)
         _CapabilityFileName = value
      End Set
   End Property

   Public Property Filename As String
      Get
         Return _Filename
      End Get
      Set(value As String)
         _Filename = value
      End Set
   End Property

   Public Property ProjectFolder As String
      Get
         Return _ProjectFolder
      End Get
      Set(value As String)
         _ProjectFolder = value
      End Set
   End Property

   Public ReadOnly Property CapabilityFile As XDocument
      Get
         Return m_CapabilityFile
      End Get
   End Property

   Public ReadOnly Property ScaleType As String
      Get
         ' Upper-cased on every read, so comparisons against the scale type constants do not
         ' depend on how m_ScaleType was stored.
         Return m_ScaleType.ToUpperInvariant()
      End Get
   End Property

   Public ReadOnly Property Version As String
      Get
         Return m_Version
      End Get
   End Property

   ''' <summary>
   ''' Packs each dot-separated part into two decimal digits. For example, "4.2.15" gives
   ''' ((4)*100+2)*100+15 = 40215. This keeps ordering right only while every part is below 100.
   ''' CInt throws on a non-numeric part, and enough parts overflow Integer.
   ''' </summary>
   Public ReadOnly Property VersionNumber As Integer
      Get
         Dim VersionParts As String()
         Dim Result As Integer

         VersionParts = m_Version.Split("."c)
         Result = 0

         For Each Part As String In VersionParts
            Result *= 100
            Result += CInt(Part)
         Next

         Return Result
      End Get
   End Property

   ''' <summary>
   ''' Reports m_IsDatabaseChanged. This property never sets or clears it.
   ''' </summary>
   Public ReadOnly Property IsChanged As Boolean
      Get
         Return m_IsDatabaseChanged
      End Get
   End Property

   ''' <summary>
   ''' When True, SaveDataToSQLDatabase and UpdateScalesFromDatabase return immediately.
   ''' </summary>
   Public ReadOnly Property IsTemp As Boolean
      Get
         Return m_Temp
      End Get
   End Property

   ''' <summary>
   ''' Shadows only hides the base member from callers that hold an MXDatabase reference. Both paths
   ''' read and write the same DataSet.EnforceConstraints value.
   ''' </summary>
   Public Shadows Property EnforceConstraints As Boolean
      Get
         Return MyBase.EnforceConstraints
      End Get
      Set(value As Boolean)
         MyBase.EnforceConstraints = value
      End Set
   End Property

   ''' <summary>
   ''' Backed by Globals.IsLoading, so the flag is shared by all MXDatabase instances rather than
   ''' stored per database.
   ''' </summary>
   Public Shared Property IsLoadingData As Boolean
      Get
         Return Globals.IsLoading
      End Get
      Set(value As Boolean)
         Globals.IsLoading = value
      End Set
   End Property

   Public Property IsConversionDatabase As Boolean
      Get
         Return _IsConversionDatabase
      End Get
      Set(value As Boolean)
         _IsConversionDatabase = value
      End Set
   End Property

   ''' <summary>
   ''' Exposes m_FunctionParameterDefinitions directly. It stays Nothing until something assigns it,
   ''' and callers receive the live list.
   ''' </summary>
   Public ReadOnly Property FunctionParameterDefinitions As List(Of ScaleFunction)
      Get
         Return m_FunctionParameterDefinitions
      End Get
   End Property

   Public Property LabelDesignLocation As String
      Get
         Return _LabelDesignLocation
      End Get
      Set(value As String)
         _LabelDesignLocation = value
      End Set
   End Property

   Public Property KeyboardDesignLocation As String
      Get
         Return _KeyboardDesignLocation
      End Get
      Set(value As String)
         _KeyboardDesignLocation = value
      End Set
   End Property

   ''' <summary>
   ''' Plain flag; its getter and setter run no logic of their own.
   ''' </summary>
   Public Property ImportMode As Boolean
      Get
         Return _ImportMode
      End Get
      Set(value As Boolean)
         _ImportMode = value
      End Set
   End Property
#End Region

#End Region
End Class
