-- Schema of the CHANGEDATA catalog (peer change data), written from the raw SQL of ChangeDataManagement.
CREATE DATABASE [CHANGEDATA]
GO
USE [CHANGEDATA]
GO
CREATE TABLE [dbo].[CHANGES] (
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [INSTANCE] nvarchar(255) NOT NULL,
    [TABLE_NAME] nvarchar(255) NOT NULL,
    [CLOB] varbinary(max) NOT NULL,
    CONSTRAINT [PK_CHANGES] PRIMARY KEY ([ID])
)
GO
