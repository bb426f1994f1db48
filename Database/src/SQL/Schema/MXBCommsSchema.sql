-- Schema of the MXBCOMMS catalog, written from the entity classes and the raw SQL that use it.
CREATE DATABASE [MXBCOMMS]
GO
USE [MXBCOMMS]
GO
CREATE TABLE [dbo].[BATCH] (
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [NETWORK_ID] bigint NOT NULL,
    [EXECUTED_DATETIME] datetime2(7) NULL,
    [RESULT] int NOT NULL,
    [MXAPI_PID] int NULL,
    [SCALE_ADDRESS] nvarchar(255) NULL,
    [STORE_ID] bigint NOT NULL,
    [JOB_ID] bigint NULL,
    CONSTRAINT [PK_BATCH] PRIMARY KEY ([ID])
)
GO
CREATE TABLE [dbo].[INSTRUCTION] (
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [TABLE_NAME] nvarchar(255) NOT NULL,
    [TABLE_SHORTNAME] nvarchar(255) NOT NULL,
    [RECORD_ID] nvarchar(255) NOT NULL,
    [ACTION_NAME] nvarchar(255) NOT NULL,
    [EXECUTED_DATETIME] datetime2(7) NULL,
    [RESULT] int NOT NULL,
    [ERROR_CODE] nvarchar(max) NOT NULL,
    [BLOB_START] bigint NOT NULL,
    [BLOB_LENGTH] bigint NOT NULL,
    [META_START] bigint NOT NULL,
    [META_LENGTH] bigint NOT NULL,
    [FIELDS_START] bigint NOT NULL,
    [FIELDS_LENGTH] bigint NOT NULL,
    [RESPONSE_START] bigint NOT NULL,
    [RESPONSE_LENGTH] bigint NOT NULL,
    [BATCH_ID] bigint NULL,
    CONSTRAINT [PK_INSTRUCTION] PRIMARY KEY ([ID])
)
GO
CREATE TABLE [dbo].[JOB] (
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [DESCRIPTION] nvarchar(max) NOT NULL,
    [JOB_TYPE] int NOT NULL,
    [POSTED_DATETIME] datetime2(7) NOT NULL,
    [EXECUTED_DATETIME] datetime2(7) NULL,
    [RESULT] int NOT NULL,
    [JOB_STATE] int NOT NULL,
    [TOTAL_INSTRUCTION_COUNT] int NOT NULL,
    [ACKNOWLEDGED] int NOT NULL,
    CONSTRAINT [PK_JOB] PRIMARY KEY ([ID])
)
GO
