-- FENSARO_Dabirkhane: the vendor database that 009 (UpdateFensaroExtract, Form1.cs) reaches at
-- Settings.VendorServer after an update: it reads the current version and records the update.
-- Fensaro's modPublic.cone reaches it too: Bravara's SMS window reads the customer's SMS credit and
-- records each text sent. Only these tables; the rest of the vendor's registry (licences) stays out.
-- No customer rows: a customer's bought SMS count is the vendor's to set.

CREATE TABLE [dbo].[Table_Version] (
    [Version] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[Table_MoshtariyanUpdateSoft] (
    [Id] nvarchar(50) NULL,
    [DateUpdate] nvarchar(10) NULL,
    [Version] nvarchar(50) NULL
)
GO

-- A customer's product (Id: the customer id, shercat.TIdk; SoftName: the product): SMS bought and sent.
CREATE TABLE [dbo].[Table_Moshtariyan] (
    [Id] nvarchar(50) NULL,
    [SoftName] nvarchar(100) NULL,
    [SmsKharid] int NOT NULL DEFAULT ((0)),
    [Sms] int NOT NULL DEFAULT ((0))
)
GO

-- The customers' products with the SMS credit left (SmsM), as Bravara reads it.
CREATE FUNCTION [dbo].[Table_MoshtariyanShow]() RETURNS TABLE AS RETURN
    (SELECT [Id], [SoftName], [SmsKharid] - [Sms] AS [SmsM] FROM [dbo].[Table_Moshtariyan])
GO

-- Each text Bravara sent to a resident: person, household, village, text, date, parts charged.
CREATE TABLE [dbo].[Table_ER_Khanevar_AfradSms] (
    [IdA] int NULL,
    [CodeMelli] nvarchar(50) NULL,
    [CodeKhanevar] int NULL,
    [code_dy] nvarchar(50) NULL,
    [Sms] nvarchar(max) NULL,
    [DateS] nvarchar(10) NULL,
    [TedadSms] int NULL
)
GO
