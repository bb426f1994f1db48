' Gives the database layer one shared set of column keys. It holds short-name string constants, a
' few integer identifiers, ready-built XElement column definitions, enumerations of stored code
' values, and one mapping from media usage to media type. Each XElement field is built once by a
' VB XML literal. Its name, short_name and some setting values are pulled from the constants
' declared beside it, so those attributes follow the constants when they are edited. Apart from
' these shared read-only references the module keeps no state, and GetMediaTypeFromUsage is its
' only logic. Several constants hold the same string, so code that starts from a stored value
' cannot tell which constant it came from.
Option Strict On
Option Explicit On

''' <summary>
''' Every member of a Module is shared and reachable without qualification. Const values are copied
''' into the callers that reference them when those callers are compiled, so another assembly keeps
''' an old value until it is rebuilt.
''' </summary>
Public Module GalrorenCol

    ''' <summary>
    ''' These are plain integer identifiers. INT_BUTTON_PICTURE_ITEM_LINK_ID and
    ''' INT_TRACE_TABLE_DATA_NAME_ID both equal 6, so a bare 6 read back from data cannot be mapped
    ''' to one of them.
    ''' </summary>
    Public Const INT_BUTTON_PICTURE_ITEM_LINK_ID As Integer = 6
    Public Const INT_LABEL_PICTURE_ITEM_LINK_ID As Integer = 1
    Public Const INT_BMC_VOUCHER_ONLY_BARCODE As Integer = 4
    Public Const INT_NEGATIVE_BY_COUNT_PRODUCT_TYPE_VALUE As Integer = 99
    Public Const INT_TRACE_TABLE_DATA_NAME_ID As Integer = 6

    ''' <summary>
    ''' STR_MSFNAME_SHORTNAME holds the same text as STR_MEDIA_SOURCE_FILENAME_SHORTNAME further
    ''' down. Both give "MSFNAME", and editing one does not change the other.
    ''' </summary>
    Public Const STR_BLOB_SHORTNAME As String = "BLOB"
    Public Const STR_MSFNAME_SHORTNAME As String = "MSFNAME"
    Public Const STR_MFE_SHORTNAME As String = "MFE"

    ''' <summary>
    ''' Some of the short names from here on reappear as the short_name attribute of the column
    ''' elements below, for example DESC, KID, KTY, MIDS, MID, DBT and SN. What ends up in the
    ''' element is the string value, not the constant name.
    ''' </summary>
    Public Const STR_IPAD_SHORTNAME As String = "IPAD"
    Public Const STR_ISC_SHORTNAME As String = "ISC"
    Public Const STR_PAYID_SHORTNAME As String = "PAYID"
    Public Const STR_PAYMENT_METHOD_ID_SHORTNAME As String = "PMID"
    Public Const STR_PAYMENT_TEXT_SHORTNAME As String = "PTX"
    ''' <summary>
    ''' "DESC" is also the value of STR_TIMEPERIOD_DESCRIPTION, STR_DESCRIPTION_SHORTNAME,
    ''' STR_PLUMACRO_DESC_SHORTNAME, STR_NUTRIENT_DEF_DESC_SHORTNAME and
    ''' STR_PRINT_DATA_DESC_SHORTNAME. XEL_DESC embeds this one, so editing the value here re-keys
    ''' XEL_DESC but leaves those five at "DESC".
    ''' </summary>
    Public Const STR_DESC_SHORTNAME As String = "DESC"
    Public Const STR_SECTION_NAME_SHORTNAME As String = "SEC"
    Public Const STR_PAYMENT_TYPE_SHORTNAME As String = "PYT"
    ''' <summary>
    ''' "PFID" is shared with STR_PRINT_DATA_PRINT_FORMAT_ID_SHORTNAME. The next line pairs it with
    ''' display text; only a few short names here have a long-name constant.
    ''' </summary>
    Public Const STR_PRINT_FORMAT_ID_SHORTNAME As String = "PFID"
    Public Const STR_PRINT_FORMAT_ID_LONGNAME As String = "Print Format ID"
    ''' <summary>
    ''' The receipt and nutritional print-format keys extend "PFID" with a suffix. Matching a key by
    ''' its prefix would therefore catch all three, so keys must be compared whole.
    ''' </summary>
    Public Const STR_PRINT_FORMAT_RECEIPT_ID_SHORTNAME As String = "PFIDRF"
    Public Const STR_PRINT_FORMAT_NUTRITIONAL_SHORTNAME As String = "PFIDNL"
    Public Const STR_CLOB_FILE_SHORTNAME As String = "CLOBFILE"
    Public Const STR_GROUP_ID_SHORTNAME As String = "LGID"
    Public Const STR_PARENT_GROUP_ID_SHORTNAME As String = "LGIDPG"
    Public Const STR_KEYBOARD_ID_SHORTNAME As String = "KID"
    Public Const STR_KEYBOARD_TYPE_SHORTNAME As String = "KTY"
    ''' <summary>
    ''' KDI_SK and KID_SK differ only in their third letter. XEL_KDISK and XEL_KIDSK embed them, and
    ''' their short_name is the only attribute that tells the two elements apart in code.
    ''' </summary>
    Public Const STR_SUB_KEYBOARD_DESIGN_SHORTNAME As String = "KDI_SK"
    Public Const STR_SUB_KEYBOARD_SHORTNAME As String = "KID_SK"
    ''' <summary>
    ''' "CLOB" is also the stem of "CLOBFILE" above, just as "BLOB" stands alone, so a prefix test
    ''' on "CLOB" matches both keys.
    ''' </summary>
    Public Const STR_CLOB_SHORTNAME As String = "CLOB"
    Public Const STR_MEDIA_ID_SHORTNAME As String = "MEID"
    ''' <summary>
    ''' "MEID1" is "MEID" with a digit appended, the same pattern as MEU1 and MEU below.
    ''' </summary>
    Public Const STR_M_PLU_MEDIA_ID_SHORTNAME As String = "MEID1"
    Public Const STR_MARQUEE_SPEED_SHORTNAME As String = "MQS"
    Public Const STR_TRC_AUTO_DELETE_SHORTNAME As String = "TADD"
    Public Const STR_TRC_LIFE_OFFSET_SHORTNAME As String = "TLOH"
    Public Const STR_MACHINE_ID_SHORTNAME As String = "MID"
    Public Const STR_SHORT_MACHINE_ID_SHORTNAME As String = "MIDS"
    ''' <summary>
    ''' STR_MEDIA_USAGE_SHORTNAME is "MEU1", while the next two constants both hold "MEU". Code
    ''' matching on "MEU" reaches that pair and never this one.
    ''' </summary>
    Public Const STR_MEDIA_USAGE_SHORTNAME As String = "MEU1"
    Public Const STR_MEDIA_LINK_USAGE_SHORTNAME As String = "MEU"
    Public Const STR_MEU_SHORTNAME As String = "MEU"
    Public Const STR_MEDIA_HASH_SHORTNAME As String = "HASH"
    Public Const STR_MEDIA_TYPE_SHORTNAME As String = "METY"
    Public Const STR_MEDIA_FILENAME As String = "VFI"
    Public Const STR_MEDIA_LINK_ID_SHORTNAME As String = "MLID"
    Public Const STR_MEDIA_SOURCE_FILENAME_SHORTNAME As String = "MSFNAME"
    ''' <summary>
    ''' Constants from here on that lack an As clause take their type from the literal, which is
    ''' String in every case in this module.
    ''' </summary>
    Public Const STR_UNIT_OF_MEASURE_SHORTNAME = "UOM"
    Public Const STR_PROMOTION_TYPE_SHORTNAME = "PRT"
    Public Const STR_PROMOTION_ENABLED_SHORTNAME = "PC"
    Public Const STR_PROMOTION_PB1_SHORTNAME As String = "PB1"
    Public Const STR_PROMOTION_PB2_SHORTNAME As String = "PB2"
    Public Const STR_PROMOTION_PB3_SHORTNAME As String = "PB3"
    Public Const STR_PROMOTION_P2FS_SHORTNAME As String = "P2FS"
    Public Const STR_PLU_DISCOUNT_TYPE_SHORTNAME As String = "PLUDT"
    ''' <summary>
    ''' "DESCC" differs from "DESC" only by a trailing letter, so it starts with "DESC" and only
    ''' exact matching keeps them apart.
    ''' </summary>
    Public Const STR_COMPUTER_NAME_SHORTNAME As String = "DESCC"
    Public Const STR_DID_SHORTNAME As String = "DID"
    Public Const STR_PLU_SHORTNAME As String = "PLU"
    Public Const STR_DISPLAY_TEXT_SHORTNAME As String = "DYT"
    ''' <summary>
    ''' "DBT" is the short_name that XEL_DBT embeds.
    ''' </summary>
    Public Const STR_DISPLAY_BUTTON_TEXT_SHORTNAME As String = "DBT"
    Public Const STR_DISPLAY_TEXTAREA1_SHORTNAME As String = "GPTA1"
    Public Const STR_EAN_SHORTNAME As String = "EAN"
    Public Const STR_PRICE1_SHORTNAME As String = "P1"
    Public Const STR_COST_PRICE_SHORTNAME As String = "CP"
    Public Const STR_PRODUCT_TYPE_SHORTNAME As String = "PT"
    Public Const STR_PRICE_MULTIPLIER_DIV_SHORTNAME As String = "PMD"
    Public Const STR_PRICE_MULTIPLIER_MULT_SHORTNAME As String = "PMN"
    Public Const STR_CONTAINER_TARE_VALUE_SHORTNAME As String = "CTV"
    Public Const STR_CONTAINER_TARE_ID_SHORTNAME As String = "CID"
    Public Const STR_ICON_ID_SHORTNAME As String = "IID"
    ''' <summary>
    ''' "BID" is repeated as STR_PRINT_DATA_BARCODE_ID_SHORTNAME. The promo voucher key extends it
    ''' to "BIDPV".
    ''' </summary>
    Public Const STR_BARCODE_ID_SHORTNAME As String = "BID"
    Public Const STR_BARCODE_ID_PROMO_VOUCHER_SHORTNAME As String = "BIDPV"
    Public Const STR_TAX_ID_SHORTNAME As String = "TXID"
    Public Const STR_TAX_ID_1_SHORTNAME As String = "TXID1"
    Public Const STR_TAX_ID_2_SHORTNAME As String = "TXID2"
    Public Const STR_TAX_RATE_SHORTNAME As String = "TR"
    Public Const STR_DISCOUNT_ID_SHORTNAME As String = "DSID"
    ''' <summary>
    ''' "ORID" recurs as STR_PRINT_DATA_OPERATOR_ROLE_SHORTNAME. The next three keys add a
    ''' one-letter suffix, the same scheme as the SL, SLH, SLF and SLO keys further down.
    ''' </summary>
    Public Const STR_OPERATOR_ROLE_ID_SHORTNAME As String = "ORID"
    Public Const STR_OPERATOR_ROLE_ID_HALO_SHORTNAME As String = "ORIDH"
    Public Const STR_OPERATOR_ROLE_ID_FUNCTION_SHORTNAME As String = "ORIDF"
    Public Const STR_OPERATOR_ROLE_ID_OPERATOR_SHORTNAME As String = "ORIDO"
    Public Const STR_DISCOUNT_TYPE_SHORTNAME As String = "DST"
    Public Const STR_DISCOUNT_PERCENTAGE_SHORTNAME As String = "DPT"
    Public Const STR_DISCOUNT_AMOUNT_SHORTNAME As String = "DSA"
    Public Const STR_ACCOUNT_ID_SHORTNAME As String = "ACID"
    Public Const STR_ACCOUNT_STATUS_SHORTNAME As String = "ACS"
    Public Const STR_ACCOUNT_NAME_SHORTNAME As String = "ACN"
    Public Const STR_CUSTOMER_BALANCE_SHORTNAME As String = "CB"
    Public Const STR_CUSTOMER_BALANCE_CHECK_SHORTNAME As String = "CBC"
    ''' <summary>
    ''' The two numbered message ids are the base "STRID" with a digit appended, while the category
    ''' key uses a different stem.
    ''' </summary>
    Public Const STR_MESSAGE_ID_SHORTNAME As String = "STRID"
    Public Const STR_MESSAGE_ID_1_SHORTNAME As String = "STRID1"
    Public Const STR_MESSAGE_ID_2_SHORTNAME As String = "STRID2"
    Public Const STR_MESSAGE_CATEGORY_ID_SHORTNAME As String = "STTID"
    Public Const STR_MESSAGE_SHORTNAME As String = "ST1"
    Public Const STR_SCHEDULE_ID_SHORTNAME As String = "SCHID"
    ''' <summary>
    ''' "DTS" is also the value of STR_TIMEPERIOD_START_DATETIME.
    ''' </summary>
    Public Const STR_DATETIME_START_SHORTNAME As String = "DTS"
    Public Const STR_SCHEDULE_RPT_INTERVAL_SHORTNAME As String = "SCHRI"
    Public Const STR_SCHEDULE_TASK_TYPE_SHORTNAME As String = "SCHTT"
    Public Const STR_SCHEDULE_STATUS_SHORTNAME As String = "SCHS"
    Public Const STR_SCHEDULE_LAST_OCCURED_SHORTNAME As String = "SCHLO"
    Public Const STR_SCHEDULE_MESSAGE_SHORTNAME As String = "SCHM"
    Public Const STR_FUNCTION_ID_SHORTNAME As String = "FNID"
    Public Const STR_FUNCTION_ENABLED_SHORTNAME As String = "ENA"
    Public Const STR_FUNCTION_PARAMETER_SHORTNAME As String = "FP"
    ''' <summary>
    ''' "FP2" is "FP" with a digit appended, so FP and FP2 are told apart only by exact comparison.
    ''' </summary>
    Public Const STR_FUNCTION_PARAMETER2_SHORTNAME As String = "FP2"
    Public Const STR_RETURN_HOME_AFTER_USE_SHORTNAME As String = "RHME"
    Public Const STR_FUNCTION_TYPE_SHORTNAME = "FCT"
    Public Const STR_TRACE_SCHEME_ID_SHORTNAME As String = "TSID"
    Public Const STR_ADVERT_ID_SHORTNAME As String = "AID"
    Public Const STR_ADVERT_MEDIA_ID_SHORTNAME As String = "LID"
    Public Const STR_ADVERT_CAPTION_SHORTNAME As String = "ACP"
    Public Const STR_ADVERT_TYPE_SHORTNAME As String = "ATY"
    Public Const STR_ADVERT_ANIMATION_SHORTNAME As String = "MQD"
    Public Const STR_ADVERT_DURATION_SHORTNAME As String = "ADU"
    Public Const STR_ADVERT_SEQUENCE_NUMBER_SHORTNAME As String = "ASQN"
    Public Const STR_ADVERT_BACKGROUND_COLOUR_SHORTNAME As String = "BCMA"
    Public Const STR_ICON_ID_MACHINE_FOOTER As String = "IIDMF"
    Public Const STR_ICON_ID_MACHINE_HEADER As String = "IIDMH"
    Public Const STR_BARCODE_FORMAT_DEFINITION_SHORTNAME As String = "BFD"
    Public Const STR_BARCODE_TYPE_SHORTNAME As String = "BT"
    Public Const STR_BARCODE_MEDIA_CONTROL_SHORTNAME As String = "BMC"
    Public Const STR_TRACE_ATTRIBUTE_ID As String = "TAID"
    Public Const STR_CURRENCY_ID As String = "CYID"
    Public Const STR_DENOMINATION_ID As String = "DNMID"
    Public Const STR_PLAYLIST_ID_SHORTNAME As String = "PYID"
    Public Const STR_PLAYLIST_CAPTION_SHORTNAME As String = "PYCP"
    Public Const STR_OPERATOR_ID_SHORTNAME As String = "OPID"
    Public Const STR_OPERATOR_NAME_SHORTNAME As String = "ONM"
    Public Const STR_SERIAL_NUMBER_SHORTNAME As String = "SN"
    Public Const STR_EFT_SYSTEM_TYPE_SHORTNAME As String = "TYPE"
    Public Const STR_PROPORTIONAL_TARE_VALUE_SHORTNAME = "PTV"
    Public Const STR_NOMINAL_WEIGHT_VALUE_SHORTNAME = "NWV"
    Public Const STR_NOMINAL_WEIGHT_ID_SHORTNAME = "NWID"
    Public Const STR_NOMINAL_VOLUME_SHORTNAME = "NV"
    Public Const STR_MAC_ADDRESS_SHORTNAME = "MAC"
    ''' <summary>
    ''' These two values begin with digits. The constant names put STR_ and a spelled-out position
    ''' in front because a VB identifier cannot start with a digit.
    ''' </summary>
    Public Const STR_64_KEY_KEYBOARD_FITTED_SHORTNAME As String = "64KKF"
    Public Const STR_117_KEY_KEYBOARD_FITTED_SHORTNAME As String = "117KKF"
    Public Const STR_PCB_NUMBER_SHORTNAME As String = "PCBN"
    Public Const STR_BARCODE_PRICE_DIVIDER_SHORTNAME As String = "BPD"
    Public Const STR_SCALE_ITEM_TYPE_SHORTNAME As String = "SPT"
    ''' <summary>
    ''' "SL" recurs as STR_PRINT_DATA_SECURITY_LEVEL_SHORTNAME.
    ''' </summary>
    Public Const STR_SECURITY_LEVEL_SHORTNAME As String = "SL"
    Public Const STR_SECURITY_LEVEL_HALO_SHORTNAME As String = "SLH"
    Public Const STR_SECURITY_LEVEL_FUNCTION_SHORTNAME As String = "SLF"
    Public Const STR_SECURITY_LEVEL_OPERATOR_SHORTNAME As String = "SLO"
    Public Const STR_DIAG_LOG_READ_CONTROL_SHORTNAME As String = "DLRC"
    Public Const STR_DIAG_LOG_TEXT_SHORTNAME As String = "DLST"
    Public Const STR_ITEM_LOGO_CONTROL_SHORTNAME As String = "PLULC"
    Public Const STR_ITEM_LOGO_PROMO_MODE_SHORTNAME As String = "PLULPM"
    Public Const STR_ITEM_LOGO_TYPE_SHORTNAME As String = "PLULT"
    Public Const STR_DATE_PRINT_CONTROL1_SHORTNAME As String = "DPC1"
    Public Const STR_DATE_PRINT_CONTROL2_SHORTNAME As String = "DPC2"
    Public Const STR_DATE_PRINT_CONTROL3_SHORTNAME As String = "DPC3"
    Public Const STR_ALLOW_CHANGE_SHORTNAME As String = "ALC"
    Public Const STR_ALLOW_REFUND_SHORTNAME As String = "AR"
    Public Const STR_OPEN_DRAWER_SHORTNAME As String = "ODW"
    Public Const STR_FORCED_AMOUNT_ENTRY_SHORTNAME As String = "FAE"
    Public Const STR_MAXIMUM_AMOUNT_SHORTNAME As String = "MXA"
    Public Const STR_MINIMUM_AMOUNT_SHORTNAME As String = "MA"
    Public Const STR_PRESET_AMOUNT_SHORTNAME As String = "PSA"
    Public Const STR_TRACEABLE_PLU_SHORTNAME As String = "TPLU"
    Public Const STR_REPORT_CONFIG_TWO_PERIODS_SHORTNAME As String = "RCTP"
    Public Const STR_SALES_AMOUNT_SHORTNAME As String = "SA"
    Public Const STR_SALES_AMOUNT_GROSS_SHORTNAME As String = "SAG"
    ''' <summary>
    ''' STR_NEGATIVE_BY_COUNT_SHORTNAME holds "PB", which is also the stem of the PB1 to PB3
    ''' promotion keys above.
    ''' </summary>
    Public Const STR_NEGATIVE_BY_COUNT_SHORTNAME As String = "PB"
    Public Const STR_FORCED_TARE_SHORTNAME As String = "FT"
    Public Const STR_APPLICATION_MENU_ID_SHORTNAME As String = "AMID"
    Public Const STR_DEWEY_CODE_SHORTNAME As String = "DWC"
    Public Const STR_AI_TEXT_SHORTNAME As String = "AIT"
    Public Const STR_TRACE_RECORD_TYPE_SHORTNAME As String = "TRT"
    Public Const STR_KEY_LAYOUT_SALES_MODE_SHORTNAME As String = "KLSM"
    Public Const STR_KEY_LAYOUT_MANAGER_MODE_SHORTNAME As String = "KLMM"
    Public Const STR_LANG_NUM_REF_SHORTNAME As String = "LNR"
    Public Const STR_EVENT_ID_SHORTNAME = "EID"
    Public Const STR_EVENT_TYPE_SHORTNAME = "ET"
    ''' <summary>
    ''' The keyboard keys below come in pairs: KDID plus a suffix for the design, and KID plus the
    ''' same suffix for the keyboard. The user-function (U) and TK suffixes appear only as design
    ''' constants.
    ''' </summary>
    Public Const STR_KEYBOARD_DESIGN_ID_ITEM_SHORTNAME = "KDIDP"
    Public Const STR_KEYBOARD_ID_ITEM_SHORTNAME = "KIDP"
    Public Const STR_KEYBOARD_DESIGN_ID_FUNCTION_SHORTNAME = "KDIDF"
    Public Const STR_KEYBOARD_ID_FUNCTION_SHORTNAME = "KIDF"
    Public Const STR_KEYBOARD_DESIGN_ID_DEDICATED_SHORTNAME = "KDIDD"
    Public Const STR_KEYBOARD_ID_DEDICATED_SHORTNAME = "KIDD"
    Public Const STR_KEYBOARD_DESIGN_ID_OPERATOR_SHORTNAME = "KDIDO"
    Public Const STR_KEYBOARD_ID_OPERATOR_SHORTNAME = "KIDO"
    Public Const STR_KEYBOARD_DESIGN_ID_PAYMENT_SHORTNAME = "KDIDPAY"
    Public Const STR_KEYBOARD_ID_PAYMENT_SHORTNAME = "KIDPAY"
    Public Const STR_KEYBOARD_DESIGN_ID_USER_FUNCTION_SHORTNAME = "KDIDU"
    Public Const STR_KEYBOARD_DESIGN_ID_TK_SHORTNAME = "KDIDTK"
    Public Const STR_KEYBOARD_DESIGN_ID_ITEM2_SHORTNAME = "KDIDP2"
    Public Const STR_KEYBOARD_ID_ITEM2_SHORTNAME = "KIDP2"


    ''' <summary>
    ''' In the time-period block "DESC" and "DTS" repeat values defined above. The weekday flags
    ''' each get their own suffix: Thursday and Sunday take two letters, which keeps them distinct
    ''' from Tuesday (TPDT) and Saturday (TPDS).
    ''' </summary>
    Public Const STR_TIMEPERIOD_ID As String = "TPID"
    Public Const STR_TIMEPERIOD_DESCRIPTION As String = "DESC"
    Public Const STR_TIMEPERIOD_TEXT As String = "TPT"
    Public Const STR_TIMEPERIOD_MON As String = "TPDM"
    Public Const STR_TIMEPERIOD_TUE As String = "TPDT"
    Public Const STR_TIMEPERIOD_WED As String = "TPDW"
    Public Const STR_TIMEPERIOD_THUR As String = "TPDTH"
    Public Const STR_TIMEPERIOD_FRI As String = "TPDF"
    Public Const STR_TIMEPERIOD_SAT As String = "TPDS"
    Public Const STR_TIMEPERIOD_SUN As String = "TPDSU"
    Public Const STR_TIMEPERIOD_START_DATETIME As String = "DTS"
    ''' <summary>
    ''' "DTE" is shared with STR_PRINT_DATA_EXPIRY_DATETIME_SHORTNAME, and "DTED" two lines down is
    ''' shared with STR_OFFERS_ENDDATE_SHORTNAME.
    ''' </summary>
    Public Const STR_TIMEPERIOD_END_DATETIME As String = "DTE"
    Public Const STR_TIMEPERIOD_START_DATE As String = "DTSD"
    Public Const STR_TIMEPERIOD_END_DATE As String = "DTED"
    Public Const STR_TIMEPERIOD_START_TIME As String = "DTST"
    Public Const STR_TIMEPERIOD_END_TIME As String = "DTET"

    ''' <summary>
    ''' "DESC" on the next line repeats once more. The qualifying-group key is the stem of the six
    ''' numbered keys, so "MMGID" &amp; n for n from 1 to 6 yields the same strings; for example, n
    ''' = 3 gives "MMGID3".
    ''' </summary>
    Public Const STR_OFFERS_ID_SHORTNAME As String = "MMID"
    Public Const STR_DESCRIPTION_SHORTNAME As String = "DESC"
    Public Const STR_QUALIFYING_GROUP_ID_SHORTNAME = "MMGID"
    Public Const STR_QUALIFYING_GROUP_ID1_SHORTNAME As String = "MMGID1"
    Public Const STR_QUALIFYING_GROUP_ID2_SHORTNAME As String = "MMGID2"
    Public Const STR_QUALIFYING_GROUP_ID3_SHORTNAME As String = "MMGID3"
    Public Const STR_QUALIFYING_GROUP_ID4_SHORTNAME As String = "MMGID4"
    Public Const STR_QUALIFYING_GROUP_ID5_SHORTNAME As String = "MMGID5"
    Public Const STR_QUALIFYING_GROUP_ID6_SHORTNAME As String = "MMGID6"
    Public Const STR_OFFERS_VOUCHER_ID_SHORTNAME As String = "PVID"
    Public Const STR_OFFERS_MINIMUM_SPEND_SHORTNAME As String = "MMS"
    Public Const STR_OFFERS_ENDDATE_SHORTNAME As String = "DTED"
    Public Const STR_OFFERS_VOUCHER_TYPE_SHORTNAME As String = "PDVT"
    ''' <summary>
    ''' "DESC" recurs as the description key of this block as well.
    ''' </summary>
    Public Const STR_PLUMACRO_ID_SHORTNAME As String = "PMACID"
    Public Const STR_PLUMACRO_GROUP_ID_SHORTNAME As String = "PPGID"
    Public Const STR_PLUMACRO_AUTO_PRINT_SHORTNAME As String = "APRT"
    Public Const STR_PLUMACRO_DESC_SHORTNAME As String = "DESC"

    ''' <summary>
    ''' The nutrient-definition block reuses "DESC" too. Its other keys are short uppercase codes
    ''' with no shared stem.
    ''' </summary>
    Public Const STR_NUTRIENT_DEF_ID_SHORTNAME = "NDID"
    Public Const STR_NUTRIENT_DEF_DESC_SHORTNAME = "DESC"
    Public Const STR_NUTRIENT_DEF_HGM_SHORTNAME = "HGM"
    Public Const STR_NUTRIENT_DEF_LGM_SHORTNAME = "LGM"
    Public Const STR_NUTRIENT_DEF_LMT_SHORTNAME = "LMT"
    Public Const STR_NUTRIENT_DEF_MGM_SHORTNAME = "MGM"
    Public Const STR_NUTRIENT_DEF_MHT_SHORTNAME = "MHT"
    Public Const STR_NUTRIENT_DEF_NGM_SHORTNAME = "NGM"
    Public Const STR_NUTRIENT_DEF_NDP_SHORTNAME = "NDP"
    Public Const STR_NUTRIENT_DEF_RDA_SHORTNAME = "RDA"
    Public Const STR_NUTRIENT_DEF_NUOM_SHORTNAME = "NUOM"
    Public Const STR_NUTRIENT_DEF_RDAT_SHORTNAME = "RDAT"

    ''' <summary>
    ''' These product-nutrient keys share no common prefix. "PFIDP" starts with "PFID", like the
    ''' print-format keys, so only whole-string comparison separates them.
    ''' </summary>
    Public Const STR_PRODUCT_NUTRIENTS_SS As String = "SS"
    Public Const STR_PRODUCT_NUTRIENTS_SSU As String = "SSU"
    Public Const STR_PRODUCT_NUTRIENTS_SPC As String = "SPC"
    Public Const STR_PRODUCT_NUTRIENTS_SSD As String = "SSD"
    Public Const STR_PRODUCT_NUTRIENTS_SPD As String = "SPD"
    Public Const STR_PRODUCT_NUTRIENTS_PSM As String = "PSM"
    Public Const STR_PRODUCT_NUTRIENTS_SMU As String = "SMU"
    Public Const STR_PRODUCT_NUTRIENTS_PFIDP As String = "PFIDP"
    Public Const STR_PRODUCT_NUTRIENTS_NPC As String = "NPC"
    Public Const STR_PRODUCT_NUTRIENTS_CPSM As String = "CPSM"
    ''' <summary>
    ''' "MPT_DESC" is "MPT" &amp; "_DESC", the only key in this group built with an underscore
    ''' suffix.
    ''' </summary>
    Public Const STR_OFFERS_MOV As String = "MOV"
    Public Const STR_OFFERS_MPT As String = "MPT"
    Public Const STR_OFFERS_MPT_DESC As String = "MPT_DESC"
    Public Const STR_OFFERS_NUMBER_OF_ITEMS As String = "MPQ"

    Public Const STR_PACK_RUN_PKID As String = "PKID"

    ''' <summary>
    ''' The print-data block reuses BID, ORID, PFID, DESC and SL from above. They are separate
    ''' constants, so changing one set leaves the other untouched.
    ''' </summary>
    Public Const STR_PRINT_DATA_ID_SHORTNAME As String = "PDID"
    Public Const STR_PRINT_DATA_BARCODE_ID_SHORTNAME As String = "BID"
    Public Const STR_PRINT_DATA_OPERATOR_ROLE_SHORTNAME As String = "ORID"
    Public Const STR_PRINT_DATA_PRINT_FORMAT_ID_SHORTNAME As String = "PFID"
    ''' <summary>
    ''' "PFID2" extends "PFID" with a digit, in the same way as the numbered prompt-control keys
    ''' DPMC1 and DPMC2 below.
    ''' </summary>
    Public Const STR_PRINT_DATA_PRINT_FORMAT_ID2_SHORTNAME As String = "PFID2"
    Public Const STR_PRINT_DATA_PRINTER_ID_SHORTNAME As String = "PID"
    Public Const STR_PRINT_DATA_EXPIRY_DATETIME_SHORTNAME As String = "DTE"
    Public Const STR_PRINT_DATA_DATE_PROMPT_CONTROL_SHORTNAME As String = "DPMC1"
    Public Const STR_PRINT_DATA_DATE_PROMPT_CONTROL2_SHORTNAME As String = "DPMC2"
    Public Const STR_PRINT_DATA_DESC_SHORTNAME As String = "DESC"
    Public Const STR_PRINT_DATA_OPERATING_MODE_CONTROL_SHORTNAME As String = "PDOMC"
    Public Const STR_PRINT_DATA_PRINTER_CHOICE_SHORTNAME As String = "PRCH"
    Public Const STR_PRINT_DATA_SECURITY_LEVEL_SHORTNAME As String = "SL"
    Public Const STR_PRINT_DATA_WEIGH_CONTROL_SHORTNAME As String = "WC"

    ''' <summary>
    ''' Keys here are dotted paths made of an XM prefix, a section (GENERAL, EFT or NETWORK) and a
    ''' setting name. For example, STR_XM_NETWORK_HOST_PORT splits on the dots into XM, NETWORK and
    ''' HOST_PORT.
    ''' </summary>
    Public Const STR_XM_GENERAL_ADD_FUNCTION As String = "XM.GENERAL.ADD_FUNCTION"
    Public Const STR_XM_GENERAL_ADDLABEL_BARCODE As String = "XM.GENERAL.ADDLABEL_BARCODE"
    Public Const STR_XM_GENERAL_ADDLABEL_SUMMARYFORMAT As String = "XM.GENERAL.ADDLABEL_SUMMARYFORMAT"
    Public Const STR_XM_EFT_EFT_SYSTEM_TYPE As String = "XM.EFT.EFT_SYSTEM_TYPE"
    Public Const STR_XM_GENERAL_TRANSACTION_STORAGE As String = "XM.GENERAL.TRANSACTION_STORAGE"
    Public Const STR_XM_GENERAL_TRANSACTION_FILTER As String = "XM.GENERAL.TRANSACTION_FILTER"
    Public Const STR_XM_GENERAL_TRANSACTION_BUFFER As String = "XM.GENERAL.TRANSACTION_BUFFER"
    Public Const STR_XM_GENERAL_RECEIPT_HEADER_LOGO As String = "XM.GENERAL.RECEIPT_HEADER_LOGO"
    Public Const STR_XM_GENERAL_RECEIPT_FOOTER_LOGO As String = "XM.GENERAL.RECEIPT_FOOTER_LOGO"
    Public Const STR_XM_GENERAL_CUSTOMER_LOGO As String = "XM.GENERAL.CUSTOMER_LOGO"
    Public Const STR_XM_GENERAL_SPEAKER_VOLUME As String = "XM.GENERAL.SPEAKER_VOLUME"
    Public Const STR_XM_GENERAL_KEYBOARD_HIERARCHY As String = "XM.GENERAL.KEYBOARD_HIERARCHY"
    Public Const STR_XM_GENERAL_OPEN_ROLE_ID As String = "XM.GENERAL.OPEN_ROLE_ID"
    ''' <summary>
    ''' The value reads CORPORATELOGO with no underscore, unlike the constant's name and the other
    ''' logo keys. Anything that stores or compares this key has to use this exact text.
    ''' </summary>
    Public Const STR_XM_GENERAL_CORPORATE_LOGO As String = "XM.GENERAL.CORPORATELOGO"
    Public Const STR_XM_GENERAL_ACCOUNT_CHARGED_FORMAT As String = "XM.GENERAL.ACCOUNT_CHARGED_FORMAT"
    Public Const STR_XM_GENERAL_ACCOUNT_RECEIVED_FORMAT As String = "XM.GENERAL.ACCOUNT_RECEIVED_FORMAT"
    Public Const STR_XM_GENERAL_FLOAT_SLIP_FORMAT As String = "XM.GENERAL.FLOAT_SLIP_FORMAT"
    Public Const STR_XM_GENERAL_NO_SALE_SLIP_FORMAT As String = "XM.GENERAL.NO_SALE_SLIP_FORMAT"
    Public Const STR_XM_GENERAL_PAID_OUT_SLIP_FORMAT As String = "XM.GENERAL.PAID_OUT_SLIP_FORMAT"
    Public Const STR_XM_GENERAL_PICK_UP_SLIP_FORMAT As String = "XM.GENERAL.PICK_UP_SLIP_FORMAT"
    Public Const STR_XM_GENERAL_PRE_WEIGH_SLIP_FORMAT As String = "XM.GENERAL.PRE_WEIGH_SLIP_FORMAT"
    Public Const STR_XM_GENERAL_RECEIPT_BODY_SECTION As String = "XM.GENERAL.RECEIPT_BODY_SECTION"
    Public Const STR_XM_GENERAL_REFUND_SLIP_FORMAT As String = "XM.GENERAL.REFUND_SLIP_FORMAT"
    Public Const STR_XM_GENERAL_STOCK_NO_PRICES_FORMAT As String = "XM.GENERAL.STOCK_NO_PRICES_FORMAT"
    Public Const STR_XM_GENERAL_STOCK_PRICES_FORMAT As String = "XM.GENERAL.STOCK_PRICES_FORMAT"
    Public Const STR_XM_GENERAL_STOCK_SLIP_FORMAT As String = "XM.GENERAL.STOCK_SLIP_FORMAT"
    Public Const STR_XM_GENERAL_SUBTOTAL_RECEIPT_FORMAT As String = "XM.GENERAL.SUBTOTAL_RECEIPT_FORMAT"
    Public Const STR_XM_GENERAL_TALON_FORMAT As String = "XM.GENERAL.TALON_FORMAT"
    Public Const STR_XM_GENERAL_SHOW_ALL_TABLES As String = "XM.GENERAL.SHOW_ALL_TABLES"
    ''' <summary>
    ''' Despite its _SHORTNAME suffix, this constant holds a dotted XM.GENERAL path like its
    ''' neighbours.
    ''' </summary>
    Public Const STR_XM_GENERAL_TOTALISING_SHORTNAME As String = "XM.GENERAL.TOTALISING"
    Public Const STR_XM_NETWORK_HOST_PORT As String = "XM.NETWORK.HOST_PORT"
    Public Const STR_XM_NETWORK_SCALE_PORT As String = "XM.NETWORK.SCALE_PORT"

    ''' <summary>
    ''' These two values sit outside the dotted XM scheme. "PFIDPPL" again starts with "PFID".
    ''' </summary>
    Public Const STR_SYS_PPFC As String = "PPFC"
    Public Const STR_SYS_PFIDPPL As String = "PFIDPPL"

    Public Const STR_USAGE_SHORTNAME As String = "USAGE"
    Public Const STR_TRACE_CODE_SHORTNAME As String = "TRC"
    Public Const STR_R76_GRAVITY_SHORTNAME As String = "R76GRA"
    ''' <summary>
    ''' These values join two parts with an underscore, unlike most short names above.
    ''' </summary>
    Public Const STR_TRANSACTION_TOTAL_AMOUNT_SHORTNAME As String = "TRN_TTA"
    Public Const STR_TRANS_LINE_PLU_EAN_SHORTNAME As String = "PLU_EAN"
    Public Const STR_TRANS_LINE_TOTAL_QUANTITY_SHORTNAME As String = "TRNLN_TQ"
    Public Const STR_TRANS_LINE_TOTAL_PRICE_SHORTNAME As String = "TRNLN_TP"
    ''' <summary>
    ''' The Band ID pair feeds the short_name and name attributes of XEL_BANDID below.
    ''' </summary>
    Public Const STR_BAND_ID_SHORTNAME As String = "BANDID"
    Public Const STR_BAND_ID_LONGNAME As String = "Band ID"

    ''' <summary>
    ''' It begins with an underscore, like the _TS, _CF and _NETID short names below.
    ''' </summary>
    Public Const STR_FORCE_SHORTNAME = "_FORCE"


    'Function IDs
    Public Const INT_FUNCTION_102 As Integer = 102
    ''' <summary>
    ''' ReadOnly fixes only the array reference, not its contents. Any code in the project can still
    ''' reassign its four elements, and every other reader sees the change. Membership is found by
    ''' comparing values; for example, Array.IndexOf(INT_FREQUENT_SHOPPER_IDS, 7) gives 2, and 8
    ''' gives -1.
    ''' </summary>
    Public ReadOnly INT_FREQUENT_SHOPPER_IDS() As Integer = {5, 6, 7, 9}

    'Same field definition in every cf base file.
    Public Const STR_MX_BUSINESS_FIELD_CATEGORY As String = "MX Specific"
    Public Const STR_MEDIATYPE_INTERNAL_SHORTNAME As String = "MEDIA_TYPE" '<-- Does not exist in DB.
    ''' <summary>
    ''' The long name becomes the element's name attribute and the short name its short_name, so
    ''' this column's display text is "Type".
    ''' </summary>
    Public Const STR_MEDIATYPE_INTERNAL_LONGNAME As String = "Type"
    ''' <summary>
    ''' It is built once, the first time the module is used, and every reader shares this one
    ''' XElement. ReadOnly only stops the field from being reassigned, so editing the element's
    ''' attributes or children changes it for all later readers. It is the only column element here
    ''' with custom="true", and it has a single Receive action and a max_length of 2000.
    ''' </summary>
    Public ReadOnly XEL_MEDIATYPE_INTERNAL_FIELD As XElement = <column name=<%= STR_MEDIATYPE_INTERNAL_LONGNAME %> short_name=<%= STR_MEDIATYPE_INTERNAL_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="string" driface_type="string" unused="false" max_length="2000" default="" abml="false" editable="true" custom="true" configuration="false" dewey_code="false" table_data="false" display_field="false">
                                                       <actions>
                                                           <action data_code="9645" data_direction="Receive">INTERNAL</action>
                                                       </actions>
                                                       <description></description>
                                                       <rules></rules>
                                                   </column>
    Public Const STR_DATETIME_SHORTNAME As String = "DT"
    Public Const STR_DATETIME_LONGNAME As String = "Date and Time"
    ''' <summary>
    ''' Every other column element in this module sets r76 and datamainrownumber, but this one sets
    ''' neither, so reading those attributes from it returns Nothing. Its actions element is also
    ''' empty.
    ''' </summary>
    Public ReadOnly XEL_DATETIME_FIELD As XElement = <column name=<%= STR_DATETIME_LONGNAME %> short_name=<%= STR_DATETIME_SHORTNAME %> validation_type="string" driface_type="datetime" unused="false" max_length="30" default="" abml="false" editable="true" custom="false" configuration="false" table_data="false" display_field="false">
                                                     <actions/>
                                                     <description/>
                                                     <comments/>
                                                     <rules></rules>
                                                 </column>
    Public Const STR_TS_SHORTNAME As String = "_TS"
    Public Const STR_TS_LONGNAME As String = "_TS"
    ''' <summary>
    ''' Both actions carry the same data code and Send direction and differ only in their text,
    ''' Write or INTERNAL. XEL_CF_FIELD follows the same pattern.
    ''' </summary>
    Public ReadOnly XEL_TS_FIELD As XElement = <column name=<%= STR_TS_LONGNAME %> short_name=<%= STR_TS_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="string" driface_type="datetime" unused="false" max_length="30" default="" abml="false" editable="true" custom="false" configuration="false" table_data="false" display_field="false">
                                               <actions>
                                                   <action data_code="24063" data_direction="Send">Write</action>
                                                   <action data_code="24063" data_direction="Send">INTERNAL</action>
                                               </actions>
                                               <description/>
                                               <comments></comments>
                                               <rules></rules>
                                           </column>
    ''' <summary>
    ''' These change-flag values are written into the settings of XEL_CF_FIELD through embedded
    ''' expressions, giving Unchanged 0, Changed 1 and Deleted 2. That element's default attribute
    ''' is the literal "0", not a reference to INT_CF_UNCHANGED, so changing this constant does not
    ''' move the default.
    ''' </summary>
    Public Const INT_CF_UNCHANGED As Integer = 0
    Public Const INT_CF_CHANGED As Integer = 1
    Public Const INT_CF_DELETED As Integer = 2
    Public Const STR_CF_SHORTNAME As String = "_CF"
    Public Const STR_CF_LONGNAME As String = "_CF"
    ''' <summary>
    ''' Each embedded Integer constant becomes attribute text; for example, INT_CF_DELETED renders
    ''' as value="2". With validation_type enumeration, the settings list holds the allowed values,
    ''' and no max_length is set.
    ''' </summary>
    Public ReadOnly XEL_CF_FIELD As XElement = <column name=<%= STR_CF_LONGNAME %> short_name=<%= STR_CF_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="enumeration" driface_type="numeric" unused="false" default="0" editable="true" custom="false" configuration="false" table_data="false" display_field="false">
                                               <actions>
                                                   <action data_code="1030" data_direction="Send">Write</action>
                                                   <action data_code="1030" data_direction="Send">INTERNAL</action>
                                               </actions>
                                               <description></description>
                                               <rules></rules>
                                               <settings>
                                                   <setting name="Unchanged" value=<%= INT_CF_UNCHANGED %>/>
                                                   <setting name="Changed" value=<%= INT_CF_CHANGED %>/>
                                                   <setting name="Deleted" value=<%= INT_CF_DELETED %>/>
                                               </settings>
                                           </column>
    Public Const STR_NETID_SHORTNAME As String = "_NETID"
    Public Const STR_NETID_LONGNAME As String = "_NETID"
    ''' <summary>
    ''' The range 1-9999 and max_length 4 agree, since the largest allowed value, 9999, has four
    ''' digits. The default of 1 sits at the bottom of the range, so a new row starts with a valid
    ''' value. Its two actions use different data codes.
    ''' </summary>
    Public ReadOnly XEL_NETID_FIELD As XElement = <column name=<%= STR_NETID_LONGNAME %> short_name=<%= STR_NETID_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="1-9999" max_length="4" default="1" editable="true" custom="false" configuration="false" table_data="false" display_field="false">
                                                  <actions>
                                                      <action data_code="639010" data_direction="Send">WRITE</action>
                                                      <action data_code="839011" data_direction="Send">INTERNAL</action>
                                                  </actions>
                                                  <description/>
                                                  <rules></rules>
                                              </column>
    ''' <summary>
    ''' This is the only column element here with display_field="true". Its name is the literal
    ''' "Description", not a constant, while short_name comes from STR_DESC_SHORTNAME, so editing
    ''' that constant re-keys this element.
    ''' </summary>
    Public ReadOnly XEL_DESC As XElement = <column name="Description" short_name=<%= STR_DESC_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="string" driface_type="string" unused="false" max_length="250" default="" abml="false" editable="true" custom="false" configuration="false" table_data="false" display_field="true">
                   <actions>
                       <action data_code="24061" data_direction="Send">WRITE</action>
                       <action data_code="324561" data_direction="Receive">INTERNAL</action>
                   </actions>
                   <description/>
                   <comments></comments>
                   <rules></rules>
               </column>
    ''' <summary>
    ''' These are default keyboard design ids stored as strings, one per KDIDx column: P, F, U, D,
    ''' O, PAY and TK take "1" to "7" in that order. Because they are String, Option Strict On
    ''' requires an explicit conversion before any numeric comparison. The default attributes of the
    ''' XEL_KDIDx elements below are literals and are not tied to these constants.
    ''' </summary>
    Public Const STR_DEFAULT_KDIDP_VALUE As String = "1"
    Public Const STR_DEFAULT_KDIDF_VALUE As String = "2"
    Public Const STR_DEFAULT_KDIDU_VALUE As String = "3"
    Public Const STR_DEFAULT_KDIDD_VALUE As String = "4"
    Public Const STR_DEFAULT_KDIDO_VALUE As String = "5"
    Public Const STR_DEFAULT_KDIDPAY_VALUE As String = "6"
    Public Const STR_DEFAULT_KDIDTK_VALUE As String = "7"
    ''' <summary>
    ''' Every value is set explicitly, in three bands: 10 to 18, 50 to 55 and 60 to 81. Reordering
    ''' members changes nothing, but a stored number in a gap (such as 13, or 19 to 49) converts to
    ''' a value with no name, and the default 0 has no member either.
    ''' </summary>
    Public Enum KeyboardTypeEnum
        MSeries117Keys = 10
        MSeries64Keys = 11
        MSeriesTK = 12
        M2Series117Keys = 14
        M2Series65Keys = 15
        M2SeriesTouch24Key = 16
        M2SeriesTouch5Key = 17
        MSeriesTK2 = 18
        IM42Key = 50
        IM60Key = 51
        IM80KeyTK1 = 52
        IM80KeyTK2 = 53
        XSSeries58Key = 54
        XSSeriesTK = 55

        XMMain = 60
        XMMoreBar = 61
        XMFixed = 62
        XMPayment = 63
        XMUserFunctions = 64
        XMOperators = 65
        BTN = 70
        ARTSN = 71
        ARTSO = 72
        AmendBDN = 73
        AmendBSO = 74
        AmendCI = 75
        PalletScreen = 76
        ArtWorksMDH = 77
        AmendLDL = 78
        CustomCommandKeyboard = 79
        CustomCommandIdleHeaderKeyboard = 80
        CustomCommandIdleFooterKeyboard = 81
    End Enum
    ''' <summary>
    ''' Keyboard Type (KTY) values that MXColumnWithLookup filters the keyboard designs by, for the
    ''' keyboard id columns (KDIDx) of XM/XT and XS series scales.
    ''' </summary>
    Public Enum KBType
        ''' <summary>
        ''' Each member takes its number from KeyboardTypeEnum, so CType between the two enums keeps
        ''' the value; DepartmentKeyboard is 60, the same as XMMain. Only eight of the keyboard
        ''' types have a member here.
        ''' </summary>
        SelectKeyboard = KeyboardTypeEnum.XSSeries58Key
        TenkeyKeyboard = KeyboardTypeEnum.XSSeriesTK
        DepartmentKeyboard = KeyboardTypeEnum.XMMain
        Parked = KeyboardTypeEnum.XMMoreBar
        FunctionKeyboard = KeyboardTypeEnum.XMFixed
        Payment = KeyboardTypeEnum.XMPayment
        UserDefinedFunction = KeyboardTypeEnum.XMUserFunctions
        ''' <summary>
        ''' Option is a VB keyword, so the member is declared in square brackets.
        ''' </summary>
        [Option] = KeyboardTypeEnum.XMOperators
    End Enum
    ''' <summary>
    ''' The range 0-999999 fits max_length 6 exactly, since 999999 is the largest six-digit number.
    ''' The same range and length recur in the keyboard design columns and in XEL_BANDID.
    ''' </summary>
    Public ReadOnly XEL_KID As XElement = <column name="Keyboard ID" short_name=<%= STR_KEYBOARD_ID_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="0-999999" max_length="6" default="0" editable="true" custom="false" configuration="false" table_data="false" display_field="false">
                  <actions>
                      <action data_code="608011" data_direction="Send">WRITE</action>
                      <action data_code="708511" data_direction="Receive">INTERNAL</action>
                  </actions>
                  <description>(KEY FIELD) The unique identifier of one of a number of keyboard layouts.</description>
                  <comments></comments>
                  <rules></rules>
              </column>
    ''' <summary>
    ''' Its range of 0-999999 is far wider than the values named in KeyboardTypeEnum (10 to 81), so
    ''' the range attribute alone does not hold a value to a named member.
    ''' </summary>
    Public ReadOnly XEL_KTY As XElement = <column name="Keyboard Type" short_name=<%= STR_KEYBOARD_TYPE_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="0-999999" max_length="6" default="0" editable="true" custom="false" configuration="false" table_data="false" display_field="false">
                  <actions>
                      <action data_code="608041" data_direction="Send">WRITE</action>
                      <action data_code="708041" data_direction="Receive">INTERNAL</action>
                  </actions>
                  <description>The type of a scale keyboard</description>
                  <comments></comments>
                  <rules></rules>
              </column>
    ''' <summary>
    ''' Its display name "Keyboard ID" is the same as XEL_KID's, so only short_name tells the two
    ''' apart. Its three action codes are shared with XEL_KIDSK, XEL_KDIDD, XEL_KDIDU and
    ''' XEL_KDIDTK.
    ''' </summary>
    Public ReadOnly XEL_KDISK As XElement = <column name="Keyboard ID" short_name=<%= STR_SUB_KEYBOARD_DESIGN_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="0-999999" max_length="6" default="0" editable="true" custom="false" configuration="true" parent_shortname="DKYB" table_data="false" display_field="false">
                   <actions>
                       <action data_code="46388" data_direction="Send">WRITE</action>
                       <action data_code="346888" data_direction="Receive">READONE</action>
                       <action data_code="546888" data_direction="Receive">READ</action>
                   </actions>
                   <description/>
                   <comments></comments>
                   <rules></rules>
               </column>
    ''' <summary>
    ''' Unlike XEL_KDISK, this element has no parent_shortname attribute. Apart from that, and its
    ''' name and short_name, its attributes and actions match XEL_KDISK's.
    ''' </summary>
    Public ReadOnly XEL_KIDSK As XElement = <column name="Sub Keyboard ID" short_name=<%= STR_SUB_KEYBOARD_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="0-999999" max_length="6" default="0" editable="true" custom="false" configuration="true" table_data="false" display_field="false">
                   <actions>
                       <action data_code="46388" data_direction="Send">WRITE</action>
                       <action data_code="346888" data_direction="Receive">READONE</action>
                       <action data_code="546888" data_direction="Receive">READ</action>
                   </actions>
                   <description/>
                   <comments></comments>
                   <rules></rules>
               </column>
    ''' <summary>
    ''' The three design columns from here differ only in name, short_name and default. XEL_KDIDU
    ''' defaults to "3" and the other two to "0".
    ''' </summary>
    Public ReadOnly XEL_KDIDD As XElement = <column name="Keyboard Design ID (dedicated Keys)" short_name=<%= STR_KEYBOARD_DESIGN_ID_DEDICATED_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="0-999999" max_length="6" default="0" editable="true" custom="false" configuration="true" parent_shortname="DKYB" table_data="false" display_field="false">
                    <actions>
                        <action data_code="46388" data_direction="Send">WRITE</action>
                        <action data_code="346888" data_direction="Receive">READONE</action>
                        <action data_code="546888" data_direction="Receive">READ</action>
                    </actions>
                    <description/>
                    <comments></comments>
                    <rules></rules>
                </column>
    Public ReadOnly XEL_KDIDU As XElement = <column name="Keyboard Design ID (User Functions)" short_name=<%= STR_KEYBOARD_DESIGN_ID_USER_FUNCTION_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="0-999999" max_length="6" default="3" editable="true" custom="false" configuration="true" parent_shortname="DKYB" table_data="false" display_field="false">
                    <actions>
                        <action data_code="46388" data_direction="Send">WRITE</action>
                        <action data_code="346888" data_direction="Receive">READONE</action>
                        <action data_code="546888" data_direction="Receive">READ</action>
                    </actions>
                    <description/>
                    <comments></comments>
                    <rules></rules>
                </column>
    Public ReadOnly XEL_KDIDTK As XElement = <column name="Keyboard Design ID (TK)" short_name=<%= STR_KEYBOARD_DESIGN_ID_TK_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="0-999999" max_length="6" default="0" editable="true" custom="false" configuration="true" parent_shortname="DKYB" table_data="false" display_field="false">
                     <actions>
                         <action data_code="46388" data_direction="Send">WRITE</action>
                         <action data_code="346888" data_direction="Receive">READONE</action>
                         <action data_code="546888" data_direction="Receive">READ</action>
                     </actions>
                     <description/>
                     <comments></comments>
                     <rules></rules>
                 </column>
    ''' <summary>
    ''' It has range 0-99 with max_length 2, and it shares editable false and configuration true
    ''' with XEL_MID. XEL_MID differs by being a string of up to 50 characters.
    ''' </summary>
    Public ReadOnly XEL_MIDS As XElement = <column name="Machine ID (Short ID)" short_name=<%= STR_SHORT_MACHINE_ID_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="0-99" max_length="2" default="0" editable="false" custom="false" configuration="true" table_data="false" display_field="false">
                   <actions>
                       <action data_code="46387" data_direction="Send">WRITE</action>
                       <action data_code="346887" data_direction="Receive">READONE</action>
                       <action data_code="546387" data_direction="Receive">READ</action>
                   </actions>
                   <description/>
                   <comments></comments>
                   <rules></rules>
               </column>
    Public ReadOnly XEL_MID As XElement = <column name="Machine ID" short_name=<%= STR_MACHINE_ID_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="string" driface_type="string" unused="false" max_length="50" default="" abml="false" editable="false" custom="false" configuration="true" table_data="false" display_field="false">
                  <actions>
                      <action data_code="46023" data_direction="Send">WRITE</action>
                      <action data_code="346523" data_direction="Receive">READONE</action>
                      <action data_code="546523" data_direction="Receive">READ</action>
                  </actions>
                  <description/>
                  <comments/>
                  <rules></rules>
              </column>
    ''' <summary>
    ''' Its configuration attribute is false, unlike the machine and keyboard design columns above,
    ''' and it has one Send and two Receive actions.
    ''' </summary>
    Public ReadOnly XEL_DBT As XElement = <column name="Display Button Text" short_name=<%= STR_DISPLAY_BUTTON_TEXT_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="string" driface_type="string" unused="false" max_length="250" default="" abml="false" editable="true" custom="false" configuration="false" table_data="false" display_field="false">
                  <actions>
                      <action data_code="1197" data_direction="Send">WRITE</action>
                      <action data_code="8697" data_direction="Receive">READONE</action>
                      <action data_code="9697" data_direction="Receive">READ</action>
                  </actions>
                  <description>The text associated with the ITEM button.</description>
                  <comments></comments>
                  <rules></rules>
              </column>
    ''' <summary>
    ''' It has only Receive actions and no WRITE entry. Its driface_type of text and its abml="true"
    ''' set it apart from every other string column in this module.
    ''' </summary>
    Public ReadOnly XEL_SN As XElement = <column name="Serial Number" short_name=<%= STR_SERIAL_NUMBER_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="string" driface_type="text" unused="false" max_length="30" default="" abml="true" editable="true" custom="false" configuration="false" table_data="false" display_field="false">
                 <actions>
                     <action data_code="346701" data_direction="Receive">READONE</action>
                     <action data_code="546701" data_direction="Receive">READ</action>
                 </actions>
                 <description>The serial identification number of the scale.</description>
                 <comments></comments>
                 <rules></rules>
             </column>
    ''' <summary>
    ''' Both of its actions are Send, WRITE and DELETEONE, and parent_shortname ties it to BAND. Its
    ''' name and short_name come from the Band ID constants.
    ''' </summary>
    Public ReadOnly XEL_BANDID As XElement = <column name=<%= STR_BAND_ID_LONGNAME %> short_name=<%= STR_BAND_ID_SHORTNAME %> r76="false" datamainrownumber="999999" validation_type="range" driface_type="numeric" unused="false" range="0-999999" max_length="6" default="0" editable="true" custom="false" configuration="false" parent_shortname="BAND" table_data="false" display_field="false">
                                                  <actions>
                                                      <action data_code="640010" data_direction="Send">WRITE</action>
                                                      <action data_code="840011" data_direction="Send">DELETEONE</action>
                                                  </actions>
                                                  <description/>
                                                  <rules></rules>
                                              </column>
    ''' <summary>
    ''' It is declared Long and equals the top of XEL_BANDID's range, 999999, so it is the largest
    ''' band id that column accepts.
    ''' </summary>
    Public Const ALL_BANDS_ID As Long = 999999
    ''' <summary>
    ''' Disabled is 0, which is also the value of any unassigned field of this type. The same holds
    ''' for Closed, Disabled and SafeHandlingLogo in the next three enums.
    ''' </summary>
    Public Enum NegativeByCountEnum
        Disabled = 0
        Enabled = 1
    End Enum
    Public Enum ScaleItemTypeEnum
        Closed = 0
        Open = 1
    End Enum
    ''' <summary>
    ''' The values are sparse: 1, 5 to 7, 9 and 10 have no member, so a stored value in one of those
    ''' slots converts to an unnamed value. An unset field holds 0, which is PriceBreak.
    ''' </summary>
    Public Enum PromotionTypeEnum
        PriceBreak = 0
        ItemFree = 2
        WeightFree = 3
        Markdown = 4
        Voucher = 8
        DiscountTotalPrice = 11
        TimedMarkdown = 12
    End Enum
    Public Enum LogoControlEnum
        Disabled = 0
        Enabled = 1
    End Enum
    Public Enum LogoTypeEnum
        SafeHandlingLogo = 0
        PLULogoReference = 1
    End Enum
    ''' <summary>
    ''' Members run without a gap from 0 to 18, so every stored value in that span maps to a name.
    ''' 0, the value of an unset field, is Disabled.
    ''' </summary>
    Public Enum PaymentTypeEnum
        Disabled = 0
        LocalCash = 1
        ForeignCash = 2
        CreditCard = 3
        Account = 4
        Coupon = 5
        General = 6
        TradeAccount = 7
        RoundedCash = 8
        Cash = 9
        Cheque = 10
        ChequeCard = 11
        DebitCard = 12
        FoodStamp = 13
        GiftCertificate = 14
        TravelersCheque = 15
        WICCheck = 16
        SendCheck = 17
        EFT = 18
    End Enum
    ''' <summary>
    ''' Only 2 and 7 are named here. A field of this type that is left unset holds 0, which matches
    ''' neither.
    ''' </summary>
    Public Enum AdvertTypeXSSeries
        Picture = 2
        Marquee = 7
    End Enum
    ''' <summary>
    ''' Static is a VB keyword and needs brackets here. 0 and 1 are unnamed, so an unset field
    ''' matches no animation.
    ''' </summary>
    Public Enum AdvertAnimationXSSeries
        RightToLeft = 2
        TopToBottom = 3
        BottomToTop = 4
        [Static] = 8
    End Enum
    ''' <summary>
    ''' The members are numbered 1 to 7 with no 0 member, so an unassigned value reads as 0 and
    ''' matches no task type.
    ''' </summary>
    Public Enum ScheduleTypeEnum
        Reboot = 1
        BackupDatabase = 2
        BackupTransactions = 3
        MaintenanceWarning = 4
        ResetLoggingLevel = 5
        SaveLogFile = 6
        SoftwareUpdate = 7
    End Enum
    ''' <summary>
    ''' Only unknown is given a value, and the rest count up from it: picture is 0, sound 1, movie 2
    ''' and document 3. Inserting a member shifts every later number.
    ''' </summary>
    Public Enum MediaTypeEnum
        unknown = -1
        picture
        sound
        movie
        document
    End Enum
    ''' <summary>
    ''' The same counting rule applies: LabelLogo is 0, ButtonPicture 1, Advert 2, ScreenLogo 3,
    ''' TrainingMedia 4, Audio 5, General 6 and Document 7. Adding a member in the middle renumbers
    ''' every stored usage after it.
    ''' </summary>
    Public Enum MediaUsageEnum
        unknown = -1
        LabelLogo
        ButtonPicture
        Advert
        ScreenLogo
        TrainingMedia
        Audio
        General
        Document
    End Enum
    ''' <summary>
    ''' Maps a usage to the kind of media it holds. No usage maps to movie, so MediaTypeEnum.movie
    ''' is never returned from here.
    ''' </summary>
    Public Function GetMediaTypeFromUsage(ByVal mediaUsage As MediaUsageEnum) As MediaTypeEnum
        Select Case mediaUsage
            ' Four usages count as pictures; for example, General (6) returns picture (0).
            Case MediaUsageEnum.ScreenLogo, MediaUsageEnum.ButtonPicture, MediaUsageEnum.LabelLogo, MediaUsageEnum.General
                Return MediaTypeEnum.picture
            Case MediaUsageEnum.Audio
                Return MediaTypeEnum.sound
            Case MediaUsageEnum.Document
                Return MediaTypeEnum.document
            ' Advert, TrainingMedia, unknown and any number outside the enum all land here. For
            ' example, Advert (2) returns unknown (-1), so callers must handle unknown even for
            ' named usages.
            Case Else
                Return MediaTypeEnum.unknown
        End Select
    End Function

End Module
