-- CalriRoRADSys: SelbeTo's system database (003 frm_vorod: set_data.con_Sys): users, companies
-- and the country/province/district/village lists the consolidated reports filter by.

CREATE TABLE [dbo].[astan] (
    [code_a] char(10) NULL,
    [name_a] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[bakhsh] (
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [name_b] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[dahastan] (
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [name_da] nvarchar(200) NULL
)
GO

-- The columns SelbeTo's start fills from the company's councils (frm_main.4.vb Shown inserts them
-- by position: the company's dehyari columns up to sabt, then E1 and the five scope flags).
CREATE TABLE [dbo].[dehyari] (
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [name_dy] nvarchar(200) NULL,
    [code_posty] nvarchar(50) NULL,
    [tel] nvarchar(50) NULL,
    [fax] nvarchar(50) NULL,
    [adress] nvarchar(500) NULL,
    [arm] image NULL,
    [codeing_p] bit NULL,
    [Sabt] bit NULL,
    [E1] int NULL DEFAULT ((0)),
    [SabtOs] nvarchar(50) NULL,
    [SabtSh] int NULL DEFAULT ((0)),
    [SabtBa] nvarchar(50) NULL,
    [SabtDa] nvarchar(50) NULL,
    [SabtDy] nvarchar(50) NULL
)
GO

-- In the column order of SelbeTo's dtIdDeh (Frm_main.3.vb), which SqlBulkCopy writes by position.
CREATE TABLE [dbo].[dehyarientekab] (
    [Id] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [SabtOs] bit NULL,
    [SabtSh] bit NULL,
    [SabtBa] bit NULL,
    [SabtDa] bit NULL,
    [SabtDy] bit NULL,
    [Sath] nvarchar(50) NULL
)
GO

-- In astan's column order: SelbeTo refreshes it with "insert into Ostan select * from <company>.dbo.astan".
CREATE TABLE [dbo].[Ostan] (
    [code_a] char(10) NULL,
    [name_a] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[sal_mali] (
    [code] numeric(18, 0) NULL,
    [name] nvarchar(200) NULL,
    [shoro] nvarchar(10) NULL,
    [payan] nvarchar(10) NULL,
    [name_sal_gabl] nvarchar(200) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [TabileArgamBeMelion] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[shahrastan] (
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [name_sh] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[shercat] (
    [id] int NULL,
    [name] nvarchar(200) NULL,
    [noe_farei] nvarchar(50) NULL,
    [noe_shakhs] nvarchar(50) NULL,
    [sh_sabt] nvarchar(50) NULL,
    [sh_mali] nvarchar(50) NULL,
    [sh_egtasadi] nvarchar(20) NULL,
    [sharh_faliat] nvarchar(500) NULL,
    [database_name] nvarchar(200) NULL,
    [arm] image NULL,
    [flag] bit NULL,
    [Sabt] bit NULL,
    [pishfarz] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [NomayeshMandeDarphish] int NULL DEFAULT ((0)),
    [system_mali_shahrdari] varbinary(max) NULL,
    [SabtAvamaeHogog] int NULL DEFAULT ((0)),
    [TedadKol] nvarchar(50) NULL,
    [TedadMoein] nvarchar(50) NULL,
    [TedadT1] nvarchar(50) NULL,
    [TedadT2] nvarchar(50) NULL,
    [TedadV2] nvarchar(50) NULL,
    [paysaljari] int NULL DEFAULT ((0)),
    [chappayankarvakarayijoda] int NULL DEFAULT ((0)),
    [SabtHogogBadonSanadMAhGAbl] int NULL DEFAULT ((0)),
    [adammohasebebimemaliyatmoavage] int NULL DEFAULT ((0)),
    [RondkardanHogog] nvarchar(50) NULL,
    [AdamersalSamaneDeh] int NULL DEFAULT ((0)),
    [DeleteSanadSazman] int NULL DEFAULT ((0)),
    [DastrasiKarbaranJadid] int NULL DEFAULT ((0)),
    [Ersal] varbinary(max) NULL,
    [RozeErsal] varbinary(max) NULL,
    [sa] int NULL DEFAULT ((0)),
    [CodingYekta] int NULL DEFAULT ((0)),
    [TIdk] varbinary(max) NULL,
    [DataKh] nvarchar(50) NULL,
    [Sys] nvarchar(50) NULL,
    [ErsalSanad] int NULL DEFAULT ((0)),
    [Bakup] int NULL DEFAULT ((0)),
    [date_system] nvarchar(10) NULL,
    [system_daryaft] varbinary(max) NULL,
    [PatchBakUp] nvarchar(50) NULL,
    [BakupNoe] int NULL DEFAULT ((0)),
    [BakupNoeF] int NULL DEFAULT ((0)),
    [Exite] int NULL DEFAULT ((0)),
    [system_dabirkhane] varbinary(max) NULL,
    [system_payrol] varbinary(max) NULL,
    [system_daramad] varbinary(max) NULL,
    [system_InfoDeh] varbinary(max) NULL,
    [SystemB] varbinary(max) NULL,
    [SystemAV] varbinary(max) NULL,
    [SystemPay] varbinary(max) NULL,
    [SystemGT] varbinary(max) NULL,
    [CountK] varbinary(max) NULL,
    [systemkh] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[User_set] (
    [shercat] bit NULL,
    [poshtiban] bit NULL,
    [bazyabi] bit NULL,
    [goflshabakae] bit NULL,
    [karbaran] bit NULL,
    [tagirramz] bit NULL,
    [malishardari] bit NULL,
    [hogog_dastmozd] bit NULL,
    [dabirkhane] bit NULL,
    [code] numeric(18, 0) NOT NULL,
    [modiriathasabdaridahyari] int NULL,
    [anbar] bit NULL,
    [systemkh] bit NULL,
    CONSTRAINT [PK_User_set] PRIMARY KEY ([code])
)
GO

CREATE TABLE [dbo].[User_Sys] (
    [code] numeric(18, 0) NOT NULL,
    [name] nvarchar(200) NULL,
    [ramze] nvarchar(50) NULL,
    [Gfaal] bit NULL,
    [Bakup] int NULL DEFAULT ((0)),
    [FontChek] nvarchar(50) NULL,
    CONSTRAINT [PK_User] PRIMARY KEY ([code])
)
GO

CREATE TABLE [dbo].[UserD] (
    [code_a] char(10) NOT NULL,
    [id] int NOT NULL,
    [code_sh] char(10) NOT NULL,
    [code_b] char(10) NOT NULL,
    [code_da] char(10) NOT NULL,
    [code_dy] nvarchar(50) NOT NULL,
    [Sath] nvarchar(50) NULL,
    CONSTRAINT [PK_UserD_1] PRIMARY KEY ([id], [code_a], [code_sh], [code_b], [code_da], [code_dy])
)
GO

CREATE TABLE [dbo].[vorod_tajmi] (
    [code] numeric(18, 0) NOT NULL,
    CONSTRAINT [PK_vorod_tajmi] PRIMARY KEY ([code])
)
GO

-- Hand-written part of CalriRoRADSys.

-- Seed: one user who can sign in to SelbeTo (code 1, password "1"; ramze is the password as the
-- suite's text cipher writes it with SelbeTo's key text, Triple DES keyed by MD5 of the key, ECB,
-- Base64, as in 009's Encrypt), with every User_set right. No company, licence or product rows.
INSERT INTO [dbo].[User_Sys] ([code], [name], [ramze]) VALUES (1, N'مدیر سیستم', N'fDVb2zurnAU=')
GO

INSERT INTO [dbo].[User_set] ([code], [shercat], [poshtiban], [bazyabi], [goflshabakae], [karbaran], [tagirramz],
    [malishardari], [hogog_dastmozd], [dabirkhane]) VALUES (1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
GO

-- Views the code reads but never creates or writes, written from their callers where the
-- code does not: a view over the table it shows (b) with the further columns the callers read.

-- Every village with the names of its province, county, district and rural district: SelbeTo's
-- scope picker (Frm_EntakhabGozareshDehyari1) lists from it the villages not yet in
-- dehyarientekab, and frm_main.4.vb reads it by three-part name for the whole list.
CREATE VIEW [dbo].[dehyariShow] AS
SELECT d.*,
       (SELECT TOP (1) o.name_a FROM dbo.Ostan AS o WHERE o.code_a = d.code_a) AS name_a,
       (SELECT TOP (1) s.name_sh FROM dbo.shahrastan AS s WHERE s.code_a = d.code_a AND s.code_sh = d.code_sh) AS name_sh,
       (SELECT TOP (1) b.name_b FROM dbo.bakhsh AS b WHERE b.code_a = d.code_a AND b.code_sh = d.code_sh AND b.code_b = d.code_b) AS name_b,
       (SELECT TOP (1) a.name_da FROM dbo.dahastan AS a WHERE a.code_a = d.code_a AND a.code_sh = d.code_sh AND a.code_b = d.code_b
            AND a.code_da = d.code_da) AS name_da
FROM dbo.dehyari AS d
GO

CREATE VIEW [dbo].[bakhshshow] AS
SELECT b.*
FROM dbo.[bakhsh] AS b
GO

CREATE VIEW [dbo].[dahastanshow] AS
SELECT b.*
FROM dbo.[dahastan] AS b
GO

-- The scope rows of each session (Id) at its deepest chosen level, the highest Sath it holds: the
-- pickers list only the children of the chosen parents, so these rows alone name the session's
-- councils (a single council row is the council that report type 3 opens).
CREATE VIEW [dbo].[dehyarientekabMaxSath] AS
SELECT b.*
FROM dbo.[dehyarientekab] AS b
WHERE b.Sath = (SELECT MAX(m.Sath) FROM dbo.[dehyarientekab] AS m WHERE m.Id = b.Id)
GO

CREATE VIEW [dbo].[shahrastanShow] AS
SELECT b.*
FROM dbo.[shahrastan] AS b
GO

