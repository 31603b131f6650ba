-- FENSARO_Dabirkhane: the vendor database that 009 (UpdateFensaroExtract, Form1.cs) reaches at
-- Settings.VendorServer after an update: it reads the current version and records the update.
-- Only these two tables; the rest of the vendor's registry (licences, customers) stays out.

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
