' Defines MXTable as a DataTable that also raises INotifyPropertyChanged notifications, and
' declares its vocabulary of public string constants together with its state fields. Fields marked
' Shared hold one value for the whole process, which every MXTable instance sees, while the other
' fields belong to each table separately.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Transactions


Partial Public Class MXTable
    Inherits DataTable
    Implements INotifyPropertyChanged

#Region "Constants"

    ''' <summary>
    ''' These are Const values, so they are copied into any code that uses them when that code is
    ''' compiled. Changing a value here only takes effect in another assembly after that assembly is
    ''' rebuilt. Each short-name value in this region differs from every other one, so a lookup
    ''' keyed on these codes finds only one match.
    ''' </summary>
    Public Const STR_DEPT_SHORTNAME As String = "DEPT"
    ''' <summary>
    ''' The two _DEFAULTS codes append "_DEFAULTS" to a base code (DID, LGID). The MACH, SYS and SS
    ''' defaults codes below append "DEFAULTS" with no underscore, so code that builds these names
    ''' from a base must handle both forms.
    ''' </summary>
    Public Const STR_DID_DEFAULTS_SHORTNAME As String = "DID_DEFAULTS"
    ''' <summary>
    ''' The _LONGNAME constants hold readable display text rather than codes. Only a few entries
    ''' have one, so a long name cannot be assumed for every short name.
    ''' </summary>
    Public Const STR_DID_DEFAULTS_LONGNAME As String = "Department Level Product Defaults"
    Public Const STR_LGID_DEFAULTS_SHORTNAME As String = "LGID_DEFAULTS"
    Public Const STR_LGID_DEFAULTS_LONGNAME As String = "Group Level Product Defaults"
    Public Const STR_MESSAGECATEGORY_SHORTNAME As String = "MSGN"
    Public Const STR_MACH_SHORTNAME As String = "MACH"
    Public Const STR_MACH_DEFAULTS_SHORTNAME As String = "MACHDEFAULTS"
    Public Const STR_MEDIA_SHORTNAME As String = "MEDIA"
    Public Const STR_DISCOUNT_SHORTNAME As String = "DISC"
    Public Const STR_GROUP_SHORTNAME As String = "PLUGRP"
    Public Const STR_MESSAGE_SHORTNAME As String = "MSG"
    Public Const STR_LOCALPRINTER_SHORTNAME As String = "LPC"
    Public Const STR_PLU_SHORTNAME As String = "PLU"
    Public Const STR_PLUICONS_SHORTNAME As String = "PLUICONS"
    Public Const STR_TRACESCHEME_SHORTNAME As String = "TRSCH"
    Public Const STR_PLUSCHEME_SHORTNAME As String = "PLUSCH"
    Public Const STR_ADVERT_SHORTNAME As String = "ADV"
    Public Const STR_PLUADVERT_SHORTNAME As String = "IAL"
    Public Const STR_SCHEDULE_SHORTNAME As String = "SCHED"
    Public Const STR_FUNCTION_SHORTNAME As String = "FNCT"
    Public Const STR_OPERATORROLE_SHORTNAME As String = "ORL"
    Public Const STR_FUNCTIONINROLE_SHORTNAME As String = "FIR"
    Public Const STR_MENUSECURITY_SHORTNAME As String = "MENUSEC"
    Public Const STR_OPERATOR_SHORTNAME As String = "OPR"
    Public Const STR_NETWORKPARAMETERS_SHORTNAME As String = "SYS"
    Public Const STR_NETWORKPARAMETERS_DEFAULTS_SHORTNAME As String = "SYSDEFAULTS"
    Public Const STR_LEDGER_SHORTNAME As String = "LDG"
    Public Const STR_LOGO_SHORTNAME As String = "ICON"
    Public Const STR_PLAYLIST_SHORTNAME As String = "ADVPL"
    Public Const STR_ADVERTINPLAYLIST_SHORTNAME As String = "ADVINPL"
    Public Const STR_PAYMENTTYPE_SHORTNAME As String = "PAY"
    Public Const STR_EFT_SHORTNAME As String = "EFT"
    Public Const STR_PAYMENTKEY_SHORTNAME As String = "PAYKEY"
    Public Const STR_TRACEATTRIBUTE_SHORTNAME As String = "TRATT"
    Public Const STR_BARCODE_SHORTNAME As String = "BCODE"
    Public Const STR_THEME_SHORTNAME As String = "THEME"
    Public Const STR_TRACE_BARCODE_ATTRIB_SHORTNAME As String = "TCBA"
    Public Const STR_TRACE_BARCODE_INPUT_SHORTNAME As String = "TCIB"
    Public Const STR_MODES_SHORTNAME As String = "MODES"
    Public Const STR_CONT_SHORTNAME As String = "CONT"
    Public Const STR_CONTINPLU_SHORTNAME As String = "CONTINPLU"
    Public Const STR_CONTENTS_SHORTNAME As String = "CNTNT"
    Public Const STR_CONTENTS_INPLU_SHORTNAME As String = "PLUCNTNT"
    Public Const STR_TIME_PERIOD_SHORTNAME As String = "TMPRD"
    Public Const STR_TRACE_RECORD_SHORTNAME As String = "TRACE"
    Public Const STR_ITEM_LOTLINK_SHORTNAME As String = "RLOT"
    ''' <summary>
    ''' The name has no _SHORTNAME suffix, but it holds a short code in the same style as its
    ''' neighbours.
    ''' </summary>
    Public Const STR_ITEM_TIMEPERIODLINK As String = "PLUTP"
    Public Const STR_LABEL_FORMAT_SHORTNAME As String = "LFMT"
    Public Const STR_KEYBOARD_SHORTNAME As String = "DKYB"
    Public Const STR_SUB_KEYBOARDS_SHORTNAME As String = "DKYB_SK"
    Public Const STR_ALL_TOTALS_SHORTNAME As String = "ALLTOT"
    Public Const STR_TAX_SHORTNAME As String = "TAX"
    Public Const STR_ASSET_SHORTNAME As String = "ASSET"
    Public Const STR_BEST_SELLER_SHORTNAME As String = "PLUDATES"
    Public Const STR_ITEM_BIN_LOOKUP_SHORTNAME As String = "BLU"
    Public Const STR_KEY_SHORTNAME As String = "KEY"
    Public Const STR_TRANSACTION_SHORTNAME As String = "TRN"
    Public Const STR_TRANSACTION_LINE_SHORTNAME As String = "TRNLN"
    Public Const STR_ITEM_COSTPRICE_SHORTNAME As String = "CP"
    Public Const STR_ITEM_GROUP_ID_SHORTNAME As String = "LGID"
    Public Const STR_ITEM_RETAILPRICE_SHORTNAME As String = "P1"
    Public Const STR_ITEM_MARGIN_SHORTNAME As String = "MARG"
    Public Const STR_DENOMINATION_SHORTNAME As String = "DNM"
    Public Const STR_PLU_TEXT_SHORTNAME As String = "PLUTEXT"
    Public Const STR_SCALE_SETTINGS_SHORTNAME As String = "SS"
    Public Const STR_SCALE_SETTINGS_DEFAULTS_SHORTNAME As String = "SSDEFAULTS"
    Public Const STR_OFFERS_SHORTNAME As String = "MM"
    Public Const STR_OFFERS_PRODUCT_ITEMS_IN_GROUP_SHORTNAME As String = "MMI"
    Public Const STR_OFFERS_QUALIFYING_GROUP_SHORTNAME As String = "MMG"
    Public Const STR_PLU_MACRO_SHORTNAME As String = "PLUMAC"
    Public Const STR_NUTRIENT_DEFINITION_SHORTNAME As String = "NUTR"
    Public Const STR_PRODUCT_NUTRIENTS_SHORTNAME As String = "PLUNUTRI"
    Public Const STR_PACK_RUN_SHORTNAME As String = "PR"
    Public Const STR_PLU_EDITOR_CUSTOMISATION_SHORTNAME As String = "PLUEDIT"
    Public Const STR_AUDIT_MODE_CONTROL_SHORTNAME As String = "AMC"
    Public Const STR_SCROLL_ASSIGN_SHORTNAME As String = "SCRA"
    Public Const STR_TOTALS_BATCH_REPORT_SHORTNAME As String = "TOTBR"
    Public Const STR_PACK_RUN_LEVEL_NAME_SHORTNAME As String = "PRLN"
    Public Const STR_ADD_LABEL_SHORTNAME As String = "ADL"
    Public Const STR_INFORMATION_VOUCHER_SHORTNAME As String = "IVCHR"
    Public Const STR_PRINT_DATA_SHORTNAME As String = "PRND"
    Public Const STR_PROMOTION_VOUCHER_SHORTNAME As String = "PVCHR"
    Public Const STR_MULTIPLE_ITEM_PROMOTION_SHORTNAME As String = "PP"
    Public Const STR_APP_IDENTIFIER_DEWEY_CODE_SHORTNAME As String = "DWYAI"
    Public Const STR_SECURITY_LOG_REPORT_SHORTNAME As String = "SLOGR"
    Public Const STR_EVENT_LOG_REPORT_SHORTNAME As String = "ELR"
    Public Const STR_DIAGNOSTICS_SHORTNAME As String = "DIAG"
    Public Const STR_TRACEABLE_ITEM_SHORTNAME As String = "RFLOTPLU"
    Public Const STR_MENU_SHORTCUTS_SHORTNAME As String = "MENULNK"
    Public Const STR_TRACE_DATA_NAMES_SHORTNAME As String = "LUTAB"
    Public Const STR_BAND_SHORTNAME As String = "BAND"
    Public Const STR_PLU_IN_BAND_SHORTNAME As String = "PLUBAND"
    Public Const STR_PLU_IN_BAND_LONGNAME As String = "ITEM in Band"
    Public Const STR_LPC_LONGNAME As String = "Local Printer Configuration"
    Public Const STR_NOMINAL_WEIGHT_SHORTNAME As String = "NOMWGHT"
    Public Const STR_SURCHARGE_SHORTNAME As String = "SURC"
    Public Const STR_ELECTRONIC_SHELF_LABEL_SHORTNAME As String = "ESL"

#End Region

    ''' <summary>
    ''' As Shared ReadOnly fields, these references can be set only in a shared constructor or in
    ''' their declaration. ReadOnly fixes the reference but not the XElement contents, so any change
    ''' made to the tree is seen by all tables. Each name matches a short code above (ORL, BAND,
    ''' PLUBAND).
    ''' </summary>
    Public Shared ReadOnly XEL_ORL As XElement
    Public Shared ReadOnly XEL_BAND As XElement
    Public Shared ReadOnly XEL_PLUBAND As XElement

    Private m_MSFNAMELongName As String
    Private m_MFELongName As String
    ''' <summary>
    ''' This is typed Object, so it can hold a value of any type, including DBNull.Value. It starts
    ''' as Nothing.
    ''' </summary>
    Private m_PreviousValue As Object
    Private m_CostPriceManagementChangingFlag As Boolean
    ''' <summary>
    ''' This reference field starts as Nothing until a list is assigned, so reading it before then
    ''' finds no list.
    ''' </summary>
    Private m_TableIndexXML As List(Of XElement)
    Private m_newRow As DataRow
    ''' <summary>
    ''' These three long names are Shared, so a value set through one table replaces it for every
    ''' MXTable. The two long-name fields above are instance fields and differ per table.
    ''' </summary>
    Private Shared m_BandIDLongName As String
    Private Shared m_DIDLongName As String
    Private Shared m_PLULongName As String

    ''' <summary>
    ''' Because it is declared with Implements, binding code that works through
    ''' INotifyPropertyChanged subscribes to this event.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' These Boolean flags start as False for each new table.
    ''' </summary>
    Private m_processingRowChange As Boolean
    Private m_CopyingFlag As Boolean
    ''' <summary>
    ''' This single Shared flag is visible to every MXTable in the process. While it is True, it
    ''' reads as True from any table, not only from the table that set it.
    ''' </summary>
    Private Shared m_processingBandPricees As Boolean

End Class
