-- Schema of the ZALVIRIO catalog, written from the entity classes and the raw SQL that use it.
CREATE DATABASE [ZALVIRIO]
GO
USE [ZALVIRIO]
GO
CREATE TABLE [dbo].[ACTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [NETID] int NOT NULL,
    [ACID] nvarchar(100) NOT NULL,
    [ACN] nvarchar(255) NULL,
    [VAL] decimal(18, 4) NULL,
    [ABAL] decimal(18, 4) NULL,
    CONSTRAINT [PK_ACTOT] PRIMARY KEY ([COLLECT_DATE], [NETID], [ACID])
)
GO
CREATE TABLE [dbo].[ALERT] (
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [DATE] datetime2(7) NOT NULL,
    [SOURCE] nvarchar(255) NOT NULL,
    [TYPE] int NOT NULL,
    [MESSAGE] nvarchar(max) NOT NULL,
    [BLOB] varbinary(max) NULL,
    [ACKNOWLEDGED] int NOT NULL,
    [ACTION] int NOT NULL,
    [DISPLAYED] int NOT NULL,
    [JOB_ID] bigint NULL,
    CONSTRAINT [PK_ALERT] PRIMARY KEY ([ID])
)
GO
CREATE TABLE [dbo].[ALLERGEN] (
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [NAME] nvarchar(255) NOT NULL,
    CONSTRAINT [PK_ALLERGEN] PRIMARY KEY ([ID])
)
GO
CREATE TABLE [dbo].[CNTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [NETID] int NOT NULL,
    [CNID] nvarchar(100) NOT NULL,
    [ACID] nvarchar(255) NULL,
    [ACNM] nvarchar(255) NULL,
    [CDATE] nvarchar(255) NULL,
    [CNN] nvarchar(255) NULL,
    [L1TXT] nvarchar(255) NULL,
    [L2TXT] nvarchar(255) NULL,
    [L3TXT] nvarchar(255) NULL,
    [ORID] nvarchar(100) NOT NULL,
    [L1CNT] int NULL,
    [L2CNT] int NULL,
    [L3CNT] int NULL,
    [CNPK] int NULL,
    [CNPR] decimal(18, 4) NULL,
    [CNWG] decimal(18, 4) NULL,
    [CNTR] decimal(18, 4) NULL,
    [CNIT] int NULL,
    CONSTRAINT [PK_CNTOT] PRIMARY KEY ([COLLECT_DATE], [NETID], [CNID], [ORID])
)
GO
CREATE TABLE [dbo].[CUSTOM_REPORT_COLUMNS] (
    [COLUMN_NAME] nvarchar(100) NOT NULL,
    [DATA_TYPE] nvarchar(255) NOT NULL,
    [INTERNAL] int NOT NULL,
    CONSTRAINT [PK_CUSTOM_REPORT_COLUMNS] PRIMARY KEY ([COLUMN_NAME])
)
GO
CREATE TABLE [dbo].[DEPT] (
    [DID] int NOT NULL,
    [DESC] nvarchar(255) NOT NULL,
    CONSTRAINT [PK_DEPT] PRIMARY KEY ([DID])
)
GO
CREATE TABLE [dbo].[DTOT] (
    [DID] int NOT NULL,
    [CAG] decimal(18, 4) NULL,
    [CWIG] decimal(18, 4) NULL,
    [HDID] int NULL,
    [PPAG] decimal(18, 4) NULL,
    [PPWIG] decimal(18, 4) NULL,
    [RC] int NULL,
    [RA] decimal(18, 4) NULL,
    [RTC] int NULL,
    [RWIG] decimal(18, 4) NULL,
    [RWG] decimal(18, 4) NULL,
    [SAG] decimal(18, 4) NULL,
    [SWIG] decimal(18, 4) NULL,
    [TCG] int NULL,
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [NETID] int NOT NULL,
    [CIG] int NULL,
    [CWG] decimal(18, 4) NULL,
    [PIG] int NULL,
    [PWG] decimal(18, 4) NULL,
    [RIG] int NULL,
    [SIG] int NULL,
    [SWG] decimal(18, 4) NULL,
    CONSTRAINT [PK_DTOT] PRIMARY KEY ([DID], [COLLECT_DATE], [NETID])
)
GO
CREATE TABLE [dbo].[ELR] (
    [NETID] int NOT NULL,
    [MID] int NOT NULL,
    [EID] int NOT NULL,
    [OPID] int NOT NULL,
    [ET] int NOT NULL,
    [DT] datetime2(7) NOT NULL,
    CONSTRAINT [PK_ELR] PRIMARY KEY ([NETID], [MID], [EID])
)
GO
CREATE TABLE [dbo].[GTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [MRDA] decimal(18, 4) NULL,
    [MRDC] int NULL,
    [NSC] int NULL,
    [OAG] decimal(18, 4) NULL,
    [OC] int NULL,
    [SURC] decimal(18, 4) NULL,
    [PPAG] decimal(18, 4) NULL,
    [RC] int NULL,
    [RDSA] decimal(18, 4) NULL,
    [RFA] decimal(18, 4) NULL,
    [RFC] int NULL,
    [RA] decimal(18, 4) NULL,
    [RTC] int NULL,
    [SA] decimal(18, 4) NULL,
    [SAG] decimal(18, 4) NULL,
    [SATR0] decimal(18, 4) NULL,
    [SATR1] decimal(18, 4) NULL,
    [SATR2] decimal(18, 4) NULL,
    [SATR3] decimal(18, 4) NULL,
    [SATR4] decimal(18, 4) NULL,
    [SATR5] decimal(18, 4) NULL,
    [SATR6] decimal(18, 4) NULL,
    [SATR7] decimal(18, 4) NULL,
    [SATR8] decimal(18, 4) NULL,
    [SATR9] decimal(18, 4) NULL,
    [TCG] int NULL,
    [VA] decimal(18, 4) NULL,
    [VC] int NULL,
    [CAG] decimal(18, 4) NULL,
    [NETID] int NOT NULL,
    [ROAL] decimal(18, 4) NULL,
    CONSTRAINT [PK_GTOT] PRIMARY KEY ([COLLECT_DATE], [NETID])
)
GO
CREATE TABLE [dbo].[HTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [PRID] int NOT NULL,
    [RC] int NULL,
    [CAG] decimal(18, 4) NULL,
    [PPAG] decimal(18, 4) NULL,
    [SAG] decimal(18, 4) NULL,
    [TCG] int NULL,
    [CA] decimal(18, 4) NULL,
    [PDT] int NOT NULL,
    [PPA] decimal(18, 4) NULL,
    [SA] decimal(18, 4) NULL,
    [TC] int NULL,
    [NETID] int NOT NULL,
    CONSTRAINT [PK_HTOT] PRIMARY KEY ([COLLECT_DATE], [PRID], [PDT], [NETID])
)
GO
CREATE TABLE [dbo].[IMDB_DEFAULTS] (
    [TABLENAME] nvarchar(100) NOT NULL,
    [RECORD] varbinary(max) NOT NULL,
    CONSTRAINT [PK_IMDB_DEFAULTS] PRIMARY KEY ([TABLENAME])
)
GO
CREATE TABLE [dbo].[IMDB_MM] (
    [MMID] bigint NOT NULL,
    [DESC] nvarchar(255) NULL,
    [MPT] int NOT NULL,
    [MOV] decimal(18, 4) NOT NULL,
    [MPQ] int NOT NULL,
    [TP_DESC] nvarchar(255) NULL,
    [MPT_DESC] nvarchar(255) NOT NULL,
    CONSTRAINT [PK_IMDB_MM] PRIMARY KEY ([MMID])
)
GO
CREATE TABLE [dbo].[IMDB_MMG] (
    [MMGID] int NOT NULL,
    [DESC] nvarchar(255) NOT NULL,
    CONSTRAINT [PK_IMDB_MMG] PRIMARY KEY ([MMGID])
)
GO
CREATE TABLE [dbo].[IMDB_MMI] (
    [DID_DESC] nvarchar(100) NOT NULL,
    [PLU] bigint NOT NULL,
    [MMGID] int NOT NULL,
    [DYT] nvarchar(255) NOT NULL,
    CONSTRAINT [PK_IMDB_MMI] PRIMARY KEY ([DID_DESC], [PLU], [MMGID])
)
GO
CREATE TABLE [dbo].[IMDB_MMQL] (
    [MMID] bigint NOT NULL,
    [MMGID] int NOT NULL,
    [GROUP_ID] int NOT NULL,
    [CAPTION] nvarchar(255) NOT NULL,
    CONSTRAINT [PK_IMDB_MMQL] PRIMARY KEY ([MMID], [MMGID], [GROUP_ID])
)
GO
CREATE TABLE [dbo].[IMDB_RECORDS] (
    [MID] int NOT NULL,
    [NETID] int NOT NULL,
    [TABLE_NAME] nvarchar(100) NOT NULL,
    [ROW_ID] nvarchar(100) NOT NULL,
    [RECORD] varbinary(max) NOT NULL,
    CONSTRAINT [PK_IMDB_RECORDS] PRIMARY KEY ([MID], [NETID], [TABLE_NAME], [ROW_ID])
)
GO
CREATE TABLE [dbo].[LGTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [LGID] int NOT NULL,
    [CAG] decimal(18, 4) NULL,
    [CWIG] decimal(18, 4) NULL,
    [PPAG] decimal(18, 4) NULL,
    [PPWIG] decimal(18, 4) NULL,
    [RA] decimal(18, 4) NULL,
    [RTC] int NULL,
    [RWIG] decimal(18, 4) NULL,
    [SAG] decimal(18, 4) NULL,
    [SWIG] decimal(18, 4) NULL,
    [TCG] int NULL,
    [NETID] int NOT NULL,
    [CIG] int NULL,
    [CWG] decimal(18, 4) NULL,
    [PIG] int NULL,
    [PWG] decimal(18, 4) NULL,
    [RIG] int NULL,
    [RWG] decimal(18, 4) NULL,
    [SIG] int NULL,
    [SWG] decimal(18, 4) NULL,
    CONSTRAINT [PK_LGTOT] PRIMARY KEY ([COLLECT_DATE], [LGID], [NETID])
)
GO
CREATE TABLE [dbo].[MCTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [MID] int NOT NULL,
    [CAG] decimal(18, 4) NULL,
    [FLA] decimal(18, 4) NULL,
    [LCA] decimal(18, 4) NULL,
    [MRDA] decimal(18, 4) NULL,
    [MRDC] int NULL,
    [NSC] int NULL,
    [OA] decimal(18, 4) NULL,
    [OC] int NULL,
    [POA] decimal(18, 4) NULL,
    [POC] int NULL,
    [SURC] decimal(18, 4) NULL,
    [PUA] decimal(18, 4) NULL,
    [PUC] int NULL,
    [PPAG] decimal(18, 4) NULL,
    [RC] int NULL,
    [RCPM1] int NULL,
    [RCPM2] int NULL,
    [RCPM3] int NULL,
    [RCPM4] int NULL,
    [RCPM5] int NULL,
    [RCPM6] int NULL,
    [RCPM7] int NULL,
    [RCPM8] int NULL,
    [RCPM9] int NULL,
    [RCPM10] int NULL,
    [RCPM11] int NULL,
    [RCPM12] int NULL,
    [RCPM13] int NULL,
    [RCPM14] int NULL,
    [RCPM15] int NULL,
    [ROA] decimal(18, 4) NULL,
    [ROAL] decimal(18, 4) NULL,
    [RFA] decimal(18, 4) NULL,
    [RFC] int NULL,
    [RA] decimal(18, 4) NULL,
    [RTC] int NULL,
    [SAG] decimal(18, 4) NULL,
    [SAPM1] decimal(18, 4) NULL,
    [SAPM2] decimal(18, 4) NULL,
    [SAPM3] decimal(18, 4) NULL,
    [SAPM4] decimal(18, 4) NULL,
    [SAPM5] decimal(18, 4) NULL,
    [SAPM6] decimal(18, 4) NULL,
    [SAPM7] decimal(18, 4) NULL,
    [SAPM8] decimal(18, 4) NULL,
    [SAPM9] decimal(18, 4) NULL,
    [SAPM10] decimal(18, 4) NULL,
    [SAPM11] decimal(18, 4) NULL,
    [SAPM12] decimal(18, 4) NULL,
    [SAPM13] decimal(18, 4) NULL,
    [SAPM14] decimal(18, 4) NULL,
    [SAPM15] decimal(18, 4) NULL,
    [TCG] int NULL,
    [VA] decimal(18, 4) NULL,
    [VC] int NULL,
    [NETID] int NOT NULL,
    [PAYMENT_TYPE_SALES_ID] bigint NULL,
    CONSTRAINT [PK_MCTOT] PRIMARY KEY ([COLLECT_DATE], [MID], [NETID])
)
GO
CREATE TABLE [dbo].[METADATA] (
    [NAME] nvarchar(100) NOT NULL,
    [VALUE] nvarchar(max) NOT NULL,
    CONSTRAINT [PK_METADATA] PRIMARY KEY ([NAME])
)
GO
CREATE TABLE [dbo].[MM] (
    [MMID] bigint NOT NULL,
    [DESC] nvarchar(255) NOT NULL,
    CONSTRAINT [PK_MM] PRIMARY KEY ([MMID])
)
GO
CREATE TABLE [dbo].[MXSETTINGS] (
    [NAME] nvarchar(100) NOT NULL,
    [VALUE] nvarchar(max) NOT NULL,
    CONSTRAINT [PK_MXSETTINGS] PRIMARY KEY ([NAME])
)
GO
CREATE TABLE [dbo].[NETWORK] (
    [NETID] int NOT NULL,
    [DESC] nvarchar(255) NULL,
    [SCALE_TYPE] nvarchar(255) NULL,
    [SCALE_PHASE] nvarchar(255) NULL,
    [NETWORK_PARAMETERS] varbinary(max) NULL,
    [COLLECT_TOTALS] int NOT NULL,
    [ENABLED] int NOT NULL,
    [TIMESTAMP] datetime2(7) NULL,
    [DISABLED_BY_DETECT] int NOT NULL,
    [STORE_ID] bigint NULL,
    CONSTRAINT [PK_NETWORK] PRIMARY KEY ([NETID])
)
GO
CREATE TABLE [dbo].[OFTOT] (
    [OFID] bigint NOT NULL,
    [COST] decimal(18, 4) NULL,
    [CNT] int NULL,
    [VAL] decimal(18, 4) NULL,
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [NETID] int NOT NULL,
    [MM_MMID] bigint NULL,
    CONSTRAINT [PK_OFTOT] PRIMARY KEY ([OFID], [COLLECT_DATE], [NETID])
)
GO
CREATE TABLE [dbo].[OPR] (
    [OPID] int NOT NULL,
    [ONM] nvarchar(255) NULL,
    CONSTRAINT [PK_OPR] PRIMARY KEY ([OPID])
)
GO
CREATE TABLE [dbo].[OTOT] (
    [OPID] int NOT NULL,
    [CAG] decimal(18, 4) NULL,
    [FLA] decimal(18, 4) NULL,
    [LCA] decimal(18, 4) NULL,
    [MRDA] decimal(18, 4) NULL,
    [MRDC] int NULL,
    [NSC] int NULL,
    [OA] decimal(18, 4) NULL,
    [OC] int NULL,
    [POA] decimal(18, 4) NULL,
    [POC] int NULL,
    [SURC] decimal(18, 4) NULL,
    [PUA] decimal(18, 4) NULL,
    [PUC] int NULL,
    [PPAG] decimal(18, 4) NULL,
    [RC] int NULL,
    [RCPM1] int NULL,
    [RCPM2] int NULL,
    [RCPM3] int NULL,
    [RCPM4] int NULL,
    [RCPM5] int NULL,
    [RCPM6] int NULL,
    [RCPM7] int NULL,
    [RCPM8] int NULL,
    [RCPM9] int NULL,
    [RCPM10] int NULL,
    [RCPM11] int NULL,
    [RCPM12] int NULL,
    [RCPM13] int NULL,
    [RCPM14] int NULL,
    [RCPM15] int NULL,
    [RIC] int NULL,
    [ROA] decimal(18, 4) NULL,
    [ROAL] decimal(18, 4) NULL,
    [RFA] decimal(18, 4) NULL,
    [RFC] int NULL,
    [RA] decimal(18, 4) NULL,
    [RTC] int NULL,
    [SAG] decimal(18, 4) NULL,
    [SAPM1] decimal(18, 4) NULL,
    [SAPM2] decimal(18, 4) NULL,
    [SAPM3] decimal(18, 4) NULL,
    [SAPM4] decimal(18, 4) NULL,
    [SAPM5] decimal(18, 4) NULL,
    [SAPM6] decimal(18, 4) NULL,
    [SAPM7] decimal(18, 4) NULL,
    [SAPM8] decimal(18, 4) NULL,
    [SAPM9] decimal(18, 4) NULL,
    [SAPM10] decimal(18, 4) NULL,
    [SAPM11] decimal(18, 4) NULL,
    [SAPM12] decimal(18, 4) NULL,
    [SAPM13] decimal(18, 4) NULL,
    [SAPM14] decimal(18, 4) NULL,
    [SAPM15] decimal(18, 4) NULL,
    [TRA] decimal(18, 4) NULL,
    [TCG] int NULL,
    [VA] decimal(18, 4) NULL,
    [VC] int NULL,
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [NETID] int NOT NULL,
    [PAYMENT_TYPE_SALES_ID] bigint NULL,
    CONSTRAINT [PK_OTOT] PRIMARY KEY ([OPID], [COLLECT_DATE], [NETID])
)
GO
CREATE TABLE [dbo].[OTOTSALES] (
    [OPID] int NOT NULL,
    [LCA] decimal(18, 4) NULL,
    [RCPM1] int NULL,
    [RCPM2] int NULL,
    [RCPM3] int NULL,
    [RCPM4] int NULL,
    [RCPM5] int NULL,
    [RCPM6] int NULL,
    [RCPM7] int NULL,
    [RCPM8] int NULL,
    [RCPM9] int NULL,
    [RCPM10] int NULL,
    [RCPM11] int NULL,
    [RCPM12] int NULL,
    [RCPM13] int NULL,
    [RCPM14] int NULL,
    [RCPM15] int NULL,
    [SAPM1] decimal(18, 4) NULL,
    [SAPM2] decimal(18, 4) NULL,
    [SAPM3] decimal(18, 4) NULL,
    [SAPM4] decimal(18, 4) NULL,
    [SAPM5] decimal(18, 4) NULL,
    [SAPM6] decimal(18, 4) NULL,
    [SAPM7] decimal(18, 4) NULL,
    [SAPM8] decimal(18, 4) NULL,
    [SAPM9] decimal(18, 4) NULL,
    [SAPM10] decimal(18, 4) NULL,
    [SAPM11] decimal(18, 4) NULL,
    [SAPM12] decimal(18, 4) NULL,
    [SAPM13] decimal(18, 4) NULL,
    [SAPM14] decimal(18, 4) NULL,
    [SAPM15] decimal(18, 4) NULL,
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [NETID] int NOT NULL,
    [PAYMENT_TYPE_SALES_ID] bigint NULL,
    CONSTRAINT [PK_OTOTSALES] PRIMARY KEY ([OPID], [COLLECT_DATE], [NETID])
)
GO
CREATE TABLE [dbo].[PAY] (
    [PAYID] int NOT NULL,
    [DESC] nvarchar(255) NULL,
    [PYT] int NOT NULL,
    [TYPE_DESC] nvarchar(255) NULL,
    CONSTRAINT [PK_PAY] PRIMARY KEY ([PAYID])
)
GO
CREATE TABLE [dbo].[PAYMENT_TYPE_SALES] (
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [TOTAL_NAME] nvarchar(255) NOT NULL,
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [NETID] int NULL,
    [MID] int NULL,
    [OPID] int NULL,
    [PYT1] decimal(18, 4) NOT NULL,
    [PYT2] decimal(18, 4) NOT NULL,
    [PYT3] decimal(18, 4) NOT NULL,
    [PYT4] decimal(18, 4) NOT NULL,
    [PYT5] decimal(18, 4) NOT NULL,
    [PYT6] decimal(18, 4) NOT NULL,
    [PYT7] decimal(18, 4) NOT NULL,
    [PYT8] decimal(18, 4) NOT NULL,
    [PYT9] decimal(18, 4) NOT NULL,
    [PYT10] decimal(18, 4) NOT NULL,
    [PYT11] decimal(18, 4) NOT NULL,
    [PYT12] decimal(18, 4) NOT NULL,
    [PYT13] decimal(18, 4) NOT NULL,
    [PYT14] decimal(18, 4) NOT NULL,
    [PYT15] decimal(18, 4) NOT NULL,
    [PYT16] decimal(18, 4) NOT NULL,
    [PYT17] decimal(18, 4) NOT NULL,
    [PYT18] decimal(18, 4) NOT NULL,
    [PYT19] decimal(18, 4) NOT NULL,
    [PYT20] decimal(18, 4) NOT NULL,
    [PYT0] decimal(18, 4) NOT NULL,
    CONSTRAINT [PK_PAYMENT_TYPE_SALES] PRIMARY KEY ([ID])
)
GO
CREATE TABLE [dbo].[PLU] (
    [DID] int NOT NULL,
    [PLU] bigint NOT NULL,
    [DYT] nvarchar(255) NULL,
    [CP] decimal(18, 4) NULL,
    [LGID] int NULL,
    [EAN] nvarchar(255) NULL,
    [P1] decimal(18, 4) NULL,
    [PT] int NULL,
    [PMD] int NULL,
    CONSTRAINT [PK_PLU] PRIMARY KEY ([DID], [PLU])
)
GO
CREATE TABLE [dbo].[PLUGRP] (
    [LGID] int NOT NULL,
    [DESC] nvarchar(255) NULL,
    [LGIDPG] int NULL,
    CONSTRAINT [PK_PLUGRP] PRIMARY KEY ([LGID])
)
GO
CREATE TABLE [dbo].[PLUTOT] (
    [DID] int NOT NULL,
    [PLU] bigint NOT NULL,
    [CAGX] decimal(18, 4) NULL,
    [CWIGX] decimal(18, 4) NULL,
    [DESC] nvarchar(255) NULL,
    [OAX] decimal(18, 4) NULL,
    [OCX] decimal(18, 4) NULL,
    [OWIX] decimal(18, 4) NULL,
    [PPAGX] decimal(18, 4) NULL,
    [PPWIGX] decimal(18, 4) NULL,
    [PAX] decimal(18, 4) NULL,
    [PWIGX] decimal(18, 4) NULL,
    [PTC] int NULL,
    [QU] int NOT NULL,
    [RFA] decimal(18, 4) NULL,
    [RFC] int NULL,
    [RA] decimal(18, 4) NULL,
    [RTCX] decimal(18, 4) NULL,
    [RWIGX] decimal(18, 4) NULL,
    [SAGX] decimal(18, 4) NULL,
    [SWIGX] decimal(18, 4) NULL,
    [FAX] decimal(18, 4) NULL,
    [TCGX] int NULL,
    [UOM] int NOT NULL,
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [NETID] int NOT NULL,
    [RAX] decimal(18, 4) NULL,
    CONSTRAINT [PK_PLUTOT] PRIMARY KEY ([DID], [PLU], [QU], [UOM], [COLLECT_DATE], [NETID])
)
GO
CREATE TABLE [dbo].[PRTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [PKID] int NOT NULL,
    [ACIDC] nvarchar(100) NOT NULL,
    [PKCL1] int NULL,
    [PKCL2] int NULL,
    [PKCL3] int NULL,
    [PRON] nvarchar(100) NOT NULL,
    [SA] decimal(18, 4) NULL,
    [TNW] decimal(18, 4) NULL,
    [TTWI] decimal(18, 4) NULL,
    [TTT] decimal(18, 4) NULL,
    [NETID] int NOT NULL,
    CONSTRAINT [PK_PRTOT] PRIMARY KEY ([COLLECT_DATE], [PKID], [ACIDC], [PRON], [NETID])
)
GO
CREATE TABLE [dbo].[PTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [DID] int NOT NULL,
    [PLU] bigint NOT NULL,
    [TPID] int NOT NULL,
    [PA] decimal(18, 4) NULL,
    [PI] int NULL,
    [PWG] decimal(18, 4) NULL,
    [FA] decimal(18, 4) NULL,
    [NETID] int NOT NULL,
    CONSTRAINT [PK_PTOT] PRIMARY KEY ([COLLECT_DATE], [DID], [PLU], [TPID], [NETID])
)
GO
CREATE TABLE [dbo].[PVCHR] (
    [PVID] int NOT NULL,
    [DESC] nvarchar(255) NULL,
    CONSTRAINT [PK_PVCHR] PRIMARY KEY ([PVID])
)
GO
CREATE TABLE [dbo].[ROLE] (
    [ID] nvarchar(100) NOT NULL,
    CONSTRAINT [PK_ROLE] PRIMARY KEY ([ID])
)
GO
CREATE TABLE [dbo].[SCALE] (
    [MID] int IDENTITY(1,1) NOT NULL,
    [NETID] int NOT NULL,
    [DESC] nvarchar(255) NOT NULL,
    [IPAD] nvarchar(255) NOT NULL,
    [ISC] int NOT NULL,
    [PORT] int NOT NULL,
    [SERVICE_PORT] int NOT NULL,
    [REMOTE_PORT] int NOT NULL,
    [TRANSACTION_PORT] int NOT NULL,
    [MACHINE_RECORD] varbinary(max) NULL,
    [MAC_ADDRESS] nvarchar(255) NULL,
    [PLATFORM] nvarchar(255) NOT NULL,
    [SCALE_SETTINGS_RECORD] varbinary(max) NULL,
    [SERIAL_NUMBER] nvarchar(255) NULL,
    [PHYSICAL_MID] int NULL,
    [DISABLED_BY_DETECT] int NOT NULL,
    [PORT_FORWARDED] int NOT NULL,
    [VERSION] nvarchar(255) NOT NULL,
    [ONLINE] int NOT NULL,
    [PING_TIMESTAMP] datetime2(7) NULL,
    CONSTRAINT [PK_SCALE] PRIMARY KEY ([MID], [NETID])
)
GO
CREATE TABLE [dbo].[SCHEDULED_TASKS] (
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [TYPE] int NOT NULL,
    [INTERVAL] int NOT NULL,
    [LAST_OCCURRED] datetime2(7) NULL,
    [LAST_RESULT] int NOT NULL,
    [ENABLED] int NOT NULL,
    [JOB_ID] bigint NULL,
    [EXECUTION_TIME] time(7) NOT NULL,
    [NEXT_EXECUTION_DATE] datetime2(7) NOT NULL,
    [NEXT_EXECUTION_TIME] time(7) NOT NULL,
    CONSTRAINT [PK_SCHEDULED_TASKS] PRIMARY KEY ([ID])
)
GO
CREATE TABLE [dbo].[SCTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [ADWPM1] decimal(18, 4) NULL,
    [ADWPM2] decimal(18, 4) NULL,
    [ADWPM3] decimal(18, 4) NULL,
    [ADWPM4] decimal(18, 4) NULL,
    [ADWPM5] decimal(18, 4) NULL,
    [ADWPM6] decimal(18, 4) NULL,
    [ADWPM7] decimal(18, 4) NULL,
    [ADWPM8] decimal(18, 4) NULL,
    [ADWPM9] decimal(18, 4) NULL,
    [ADWPM10] decimal(18, 4) NULL,
    [ADWPM11] decimal(18, 4) NULL,
    [ADWPM12] decimal(18, 4) NULL,
    [ADWPM13] decimal(18, 4) NULL,
    [ADWPM14] decimal(18, 4) NULL,
    [ADWPM15] decimal(18, 4) NULL,
    [CA] decimal(18, 4) NULL,
    [DSA] decimal(18, 4) NULL,
    [DSC] int NULL,
    [FLA] decimal(18, 4) NULL,
    [LCA] decimal(18, 4) NULL,
    [NSC] int NULL,
    [OA] decimal(18, 4) NULL,
    [OC] int NULL,
    [POA] decimal(18, 4) NULL,
    [POC] int NULL,
    [PYC1] int NULL,
    [PYC2] int NULL,
    [PYC3] int NULL,
    [PYC4] int NULL,
    [PYC5] int NULL,
    [PYC6] int NULL,
    [PYC7] int NULL,
    [PYC8] int NULL,
    [PYC9] int NULL,
    [PYC10] int NULL,
    [PYC11] int NULL,
    [PYC12] int NULL,
    [PYC13] int NULL,
    [PYC14] int NULL,
    [PYC15] int NULL,
    [PUA] decimal(18, 4) NULL,
    [PUC] int NULL,
    [PPA] decimal(18, 4) NULL,
    [RC] int NULL,
    [ROA] decimal(18, 4) NULL,
    [ROAL] decimal(18, 4) NULL,
    [RFA] decimal(18, 4) NULL,
    [RFC] int NULL,
    [RA] decimal(18, 4) NULL,
    [RTC] int NULL,
    [SA] decimal(18, 4) NULL,
    [SA1] decimal(18, 4) NULL,
    [SA2] decimal(18, 4) NULL,
    [SA3] decimal(18, 4) NULL,
    [SA4] decimal(18, 4) NULL,
    [SA5] decimal(18, 4) NULL,
    [SA6] decimal(18, 4) NULL,
    [SA7] decimal(18, 4) NULL,
    [SA8] decimal(18, 4) NULL,
    [SA9] decimal(18, 4) NULL,
    [SA10] decimal(18, 4) NULL,
    [SA11] decimal(18, 4) NULL,
    [SA12] decimal(18, 4) NULL,
    [SA13] decimal(18, 4) NULL,
    [SA14] decimal(18, 4) NULL,
    [SA15] decimal(18, 4) NULL,
    [TC] int NULL,
    [VA] decimal(18, 4) NULL,
    [VC] int NULL,
    [NETID] int NOT NULL,
    [PAYMENT_TYPE_SALES_ID] bigint NULL,
    CONSTRAINT [PK_SCTOT] PRIMARY KEY ([COLLECT_DATE], [NETID])
)
GO
CREATE TABLE [dbo].[SECURED_FUNCTIONS_IN_ROLE] (
    [ID] int NOT NULL,
    [ROLE] nvarchar(100) NOT NULL,
    CONSTRAINT [PK_SECURED_FUNCTIONS_IN_ROLE] PRIMARY KEY ([ID], [ROLE])
)
GO
CREATE TABLE [dbo].[STORE] (
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [NAME] nvarchar(255) NOT NULL,
    [TEL] nvarchar(255) NULL,
    [FAX] nvarchar(255) NULL,
    [EMAIL] nvarchar(255) NULL,
    [BAND] int NOT NULL,
    [CONTACT_NAME] nvarchar(255) NULL,
    [ADDRESS_LINE_1] nvarchar(255) NULL,
    [ADDRESS_LINE_2] nvarchar(255) NULL,
    [ADDRESS_LINE_3] nvarchar(255) NULL,
    [ADDRESS_LINE_4] nvarchar(255) NULL,
    [POSTCODE] nvarchar(255) NULL,
    CONSTRAINT [PK_STORE] PRIMARY KEY ([ID])
)
GO
CREATE TABLE [dbo].[TAX] (
    [TXID] int NOT NULL,
    [DESC] nvarchar(255) NULL,
    CONSTRAINT [PK_TAX] PRIMARY KEY ([TXID])
)
GO
CREATE TABLE [dbo].[TAXTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [TXID] int NOT NULL,
    [TR] decimal(18, 4) NULL,
    [SA] decimal(18, 4) NULL,
    [SAG] decimal(18, 4) NULL,
    [NETID] int NOT NULL,
    CONSTRAINT [PK_TAXTOT] PRIMARY KEY ([COLLECT_DATE], [TXID], [NETID])
)
GO
CREATE TABLE [dbo].[TRCTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [DID] int NOT NULL,
    [PLU] bigint NOT NULL,
    [GTIN] bigint NOT NULL,
    [TRID] nvarchar(100) NOT NULL,
    [TSID] int NOT NULL,
    [CWT] decimal(18, 4) NULL,
    [DTC] datetime2(7) NULL,
    [DTFP] datetime2(7) NULL,
    [DTLP] datetime2(7) NULL,
    [DTE] datetime2(7) NULL,
    [DTSL] datetime2(7) NULL,
    [DTS] datetime2(7) NULL,
    [PTL] decimal(18, 4) NULL,
    [PPW] decimal(18, 4) NULL,
    [PMRW] decimal(18, 4) NULL,
    [PMW] decimal(18, 4) NULL,
    [RQTY] decimal(18, 4) NULL,
    [RP] int NULL,
    [RA] decimal(18, 4) NULL,
    [RWIG] decimal(18, 4) NULL,
    [RTTC] int NULL,
    [RWG] decimal(18, 4) NULL,
    [RW] int NULL,
    [SWG] decimal(18, 4) NULL,
    [TTA] decimal(18, 4) NULL,
    [TTWI] decimal(18, 4) NULL,
    [KEYS] nvarchar(255) NULL,
    [TTM] int NULL,
    [TWL] decimal(18, 4) NULL,
    [TWU] decimal(18, 4) NULL,
    [TC] int NULL,
    [NETID] int NOT NULL,
    CONSTRAINT [PK_TRCTOT] PRIMARY KEY ([COLLECT_DATE], [DID], [PLU], [GTIN], [TRID], [TSID], [NETID])
)
GO
CREATE TABLE [dbo].[USER] (
    [ID] nvarchar(100) NOT NULL,
    [PASSWORD] nvarchar(255) NOT NULL,
    [NAME] nvarchar(255) NOT NULL,
    [LASTLOGIN] datetime2(7) NULL,
    [FEATURECODE] int NOT NULL,
    CONSTRAINT [PK_USER] PRIMARY KEY ([ID])
)
GO
CREATE TABLE [dbo].[VTOT] (
    [COLLECT_DATE] datetime2(7) NOT NULL,
    [PVID] int NOT NULL,
    [VICNT] int NOT NULL,
    [VRCNT] int NOT NULL,
    [NETID] int NOT NULL,
    CONSTRAINT [PK_VTOT] PRIMARY KEY ([COLLECT_DATE], [PVID], [NETID])
)
GO
CREATE TABLE [dbo].[USER_IN_ROLE] (
    [ROLE_ID] nvarchar(100) NOT NULL,
    [USER_ID] nvarchar(100) NOT NULL,
    CONSTRAINT [PK_USER_IN_ROLE] PRIMARY KEY ([ROLE_ID], [USER_ID])
)
GO
