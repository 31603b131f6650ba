-- Fensaro_Sys: the system database (setting.ini line 2). Fensaro reaches it through
-- set_data.con_Sys (FunQry_Sys); calriro, Miritor and mivirel through Fensaro.set_data.con_Sys.
-- Companies (shercat), users and rights, sign-in logs and record locks (FrmFlag/FrmFlagShow).

CREATE TABLE [dbo].[Address_shercat] (
    [id_shercat] int NULL,
    [Ostan] nvarchar(50) NULL,
    [shahr] nvarchar(50) NULL,
    [code_posti] nvarchar(50) NULL,
    [tel] nvarchar(50) NULL,
    [email] nvarchar(50) NULL,
    [fax] nvarchar(50) NULL,
    [veb_site] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL
)
GO

CREATE TABLE [dbo].[amza_karbar_dabirkhane] (
    [code_karbar] numeric(18, 0) NULL,
    [id] int NULL,
    [sharh] nvarchar(500) NULL,
    [date_shore] nvarchar(10) NULL,
    [date_payan] nvarchar(10) NULL,
    [g_faal] nvarchar(50) NULL,
    [amza] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[FrmFlag] (
    [CodeKarbar] int NULL,
    [FrmName] nvarchar(50) NULL,
    [code] nvarchar(50) NULL,
    [salmali] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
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
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [NomayeshMandeDarphish] int NULL DEFAULT ((0)),
    [system_mali_shahrdari] varbinary(max) NULL,
    [SabtAvamaeHogog] int NULL DEFAULT ((0)),
    -- "1": purchase requests carry the accounts their warehouse receipts post to (Fensaro.set_data.SabtDarkhatKharid).
    [SabtDarkhatKharid] int NULL DEFAULT ((0)),
    [TedadKol] nvarchar(50) NULL,
    [TedadMoein] nvarchar(50) NULL,
    [TedadT1] nvarchar(50) NULL,
    [TedadT2] nvarchar(50) NULL,
    [TedadV2] nvarchar(50) NULL,
    [paysaljari] int NULL DEFAULT ((0)),
    [chappayankarvakarayijoda] int NULL DEFAULT ((0)),
    [SabtHogogBadonSanadMAhGAbl] int NULL DEFAULT ((0)),
    [adammohasebebimemaliyatmoavage] int NULL DEFAULT ((0)),
    [RondkardanHogog] nvarchar(50) NULL DEFAULT ((0)),
    [AdamersalSamaneDeh] int NULL DEFAULT ((0)),
    [DeleteSanadSazman] int NULL DEFAULT ((0)),
    [DastrasiKarbaranJadid] int NULL DEFAULT ((0)),
    [Ersal] varbinary(max) NULL,
    [RozeErsal] varbinary(max) NULL,
    [sa] int NULL DEFAULT ((0)),
    [CodingYekta] int NULL DEFAULT ((0)),
    [TIdk] varbinary(max) NULL,
    [DataKh] nvarchar(50) NULL,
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
    [systemkh] nvarchar(50) NULL,
    [TDP] varbinary(max) NULL,
    [TDG] varbinary(max) NULL,
    [NameFont] nvarchar(100) NULL,
    [SizeFont] int NULL,
    -- The tax-system identity the company form saves. SetDatabase adds these only to a company
    -- database below version 1403008 or with an empty Soft_Version.
    [NameLatin] nvarchar(max) NOT NULL DEFAULT(''),
    [ShenaseMaliyati] nvarchar(max) NOT NULL DEFAULT(''),
    [KilidKhososi] nvarchar(max) NOT NULL DEFAULT(''),
    [KilidOmomi] nvarchar(max) NOT NULL DEFAULT('')
)
GO

CREATE TABLE [dbo].[User_Sys] (
    [code] numeric(18, 0) NOT NULL,
    [name] nvarchar(200) NULL,
    [ramze] nvarchar(50) NULL,
    [Gfaal] bit NULL,
    [Bakup] int NULL DEFAULT ((0)),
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

CREATE TABLE [dbo].[vorod_dabirkhane] (
    [code_p] nvarchar(20) NULL,
    [code] numeric(18, 0) NOT NULL,
    [Pas] nvarchar(50) NULL,
    [j_payesazman] nvarchar(50) NULL,
    CONSTRAINT [PK_vorod_dabirkhane] PRIMARY KEY ([code])
)
GO

CREATE TABLE [dbo].[vorod_payroll] (
    [Pas] nvarchar(50) NULL,
    [code] numeric(18, 0) NOT NULL,
    CONSTRAINT [PK_vorod_payroll] PRIMARY KEY ([code])
)
GO

-- Hand-written part of Fensaro_Sys.

-- calriro's rights per user (Form_Main_mali_a1.13.vb and Fensaro's Frm_tarif_karbar_mali read
-- columns 3 to 44 by position as booleans; column 1 is the name, column 2 the password; the flags
-- after a42 they read by name).
CREATE TABLE [dbo].[Vorod_mali] (
    [code] numeric(18, 0) NOT NULL,
    [name] nvarchar(200) NULL,
    [ramze] nvarchar(200) NULL,
    [a1] bit NOT NULL DEFAULT ((0)),
    [a2] bit NOT NULL DEFAULT ((0)),
    [a3] bit NOT NULL DEFAULT ((0)),
    [a4] bit NOT NULL DEFAULT ((0)),
    [a5] bit NOT NULL DEFAULT ((0)),
    [a6] bit NOT NULL DEFAULT ((0)),
    [a7] bit NOT NULL DEFAULT ((0)),
    [a8] bit NOT NULL DEFAULT ((0)),
    [a9] bit NOT NULL DEFAULT ((0)),
    [a10] bit NOT NULL DEFAULT ((0)),
    [a11] bit NOT NULL DEFAULT ((0)),
    [a12] bit NOT NULL DEFAULT ((0)),
    [a13] bit NOT NULL DEFAULT ((0)),
    [a14] bit NOT NULL DEFAULT ((0)),
    [a15] bit NOT NULL DEFAULT ((0)),
    [a16] bit NOT NULL DEFAULT ((0)),
    [a17] bit NOT NULL DEFAULT ((0)),
    [a18] bit NOT NULL DEFAULT ((0)),
    [a19] bit NOT NULL DEFAULT ((0)),
    [a20] bit NOT NULL DEFAULT ((0)),
    [a21] bit NOT NULL DEFAULT ((0)),
    [a22] bit NOT NULL DEFAULT ((0)),
    [a23] bit NOT NULL DEFAULT ((0)),
    [a24] bit NOT NULL DEFAULT ((0)),
    [a25] bit NOT NULL DEFAULT ((0)),
    [a26] bit NOT NULL DEFAULT ((0)),
    [a27] bit NOT NULL DEFAULT ((0)),
    [a28] bit NOT NULL DEFAULT ((0)),
    [a29] bit NOT NULL DEFAULT ((0)),
    [a30] bit NOT NULL DEFAULT ((0)),
    [a31] bit NOT NULL DEFAULT ((0)),
    [a32] bit NOT NULL DEFAULT ((0)),
    [a33] bit NOT NULL DEFAULT ((0)),
    [a34] bit NOT NULL DEFAULT ((0)),
    [a35] bit NOT NULL DEFAULT ((0)),
    [a36] bit NOT NULL DEFAULT ((0)),
    [a37] bit NOT NULL DEFAULT ((0)),
    [a38] bit NOT NULL DEFAULT ((0)),
    [a39] bit NOT NULL DEFAULT ((0)),
    [a40] bit NOT NULL DEFAULT ((0)),
    [a41] bit NOT NULL DEFAULT ((0)),
    [a42] bit NOT NULL DEFAULT ((0)),
    [taraz_hasab_v] bit NOT NULL DEFAULT ((0)),
    [taraz_j] bit NOT NULL DEFAULT ((0)),
    [daryaft] bit NOT NULL DEFAULT ((0)),
    [nage] bit NOT NULL DEFAULT ((0)),
    [vosol] bit NOT NULL DEFAULT ((0)),
    [odat] bit NOT NULL DEFAULT ((0)),
    [aval_sandog] bit NOT NULL DEFAULT ((0)),
    [aval_bank] bit NOT NULL DEFAULT ((0)),
    [aval_bargashti] bit NOT NULL DEFAULT ((0)),
    [sarrasid] bit NOT NULL DEFAULT ((0)),
    [asnad_daryafti] bit NOT NULL DEFAULT ((0)),
    [gofl_shabake] bit NOT NULL DEFAULT ((0)),
    [bank] bit NOT NULL DEFAULT ((0)),
    [gozaresh_shora] bit NOT NULL DEFAULT ((0)),
    [asnad_batafkik] bit NOT NULL DEFAULT ((0)),
    [tavizcode] bit NOT NULL DEFAULT ((0)),
    [copycode] bit NOT NULL DEFAULT ((0)),
    [daramad] bit NOT NULL DEFAULT ((0)),
    [morordaramad] bit NOT NULL DEFAULT ((0)),
    [RizDaramad] bit NOT NULL DEFAULT ((0)),
    [system_Mali] bit NOT NULL DEFAULT ((0)),
    [NomayeshFish] int NOT NULL DEFAULT ((0)),
    [fish] bit NOT NULL DEFAULT ((0)),
    CONSTRAINT [PK_Vorod_mali] PRIMARY KEY ([code])
)
GO

-- calriro's village-module rights (Form_Main_mali_a1.12.vb reads columns 3 to 44 by position as
-- booleans, like Vorod_mali, and the flags after a42 by name).
CREATE TABLE [dbo].[Vorod_dehyari] (
    [code] numeric(18, 0) NOT NULL,
    [name] nvarchar(200) NULL,
    [ramze] nvarchar(200) NULL,
    [a1] bit NOT NULL DEFAULT ((0)),
    [a2] bit NOT NULL DEFAULT ((0)),
    [a3] bit NOT NULL DEFAULT ((0)),
    [a4] bit NOT NULL DEFAULT ((0)),
    [a5] bit NOT NULL DEFAULT ((0)),
    [a6] bit NOT NULL DEFAULT ((0)),
    [a7] bit NOT NULL DEFAULT ((0)),
    [a8] bit NOT NULL DEFAULT ((0)),
    [a9] bit NOT NULL DEFAULT ((0)),
    [a10] bit NOT NULL DEFAULT ((0)),
    [a11] bit NOT NULL DEFAULT ((0)),
    [a12] bit NOT NULL DEFAULT ((0)),
    [a13] bit NOT NULL DEFAULT ((0)),
    [a14] bit NOT NULL DEFAULT ((0)),
    [a15] bit NOT NULL DEFAULT ((0)),
    [a16] bit NOT NULL DEFAULT ((0)),
    [a17] bit NOT NULL DEFAULT ((0)),
    [a18] bit NOT NULL DEFAULT ((0)),
    [a19] bit NOT NULL DEFAULT ((0)),
    [a20] bit NOT NULL DEFAULT ((0)),
    [a21] bit NOT NULL DEFAULT ((0)),
    [a22] bit NOT NULL DEFAULT ((0)),
    [a23] bit NOT NULL DEFAULT ((0)),
    [a24] bit NOT NULL DEFAULT ((0)),
    [a25] bit NOT NULL DEFAULT ((0)),
    [a26] bit NOT NULL DEFAULT ((0)),
    [a27] bit NOT NULL DEFAULT ((0)),
    [a28] bit NOT NULL DEFAULT ((0)),
    [a29] bit NOT NULL DEFAULT ((0)),
    [a30] bit NOT NULL DEFAULT ((0)),
    [a31] bit NOT NULL DEFAULT ((0)),
    [a32] bit NOT NULL DEFAULT ((0)),
    [a33] bit NOT NULL DEFAULT ((0)),
    [a34] bit NOT NULL DEFAULT ((0)),
    [a35] bit NOT NULL DEFAULT ((0)),
    [a36] bit NOT NULL DEFAULT ((0)),
    [a37] bit NOT NULL DEFAULT ((0)),
    [a38] bit NOT NULL DEFAULT ((0)),
    [a39] bit NOT NULL DEFAULT ((0)),
    [a40] bit NOT NULL DEFAULT ((0)),
    [a41] bit NOT NULL DEFAULT ((0)),
    [a42] bit NOT NULL DEFAULT ((0)),
    [taraz_hasab_v] bit NOT NULL DEFAULT ((0)),
    [taraz_j] bit NOT NULL DEFAULT ((0)),
    [daryaft] bit NOT NULL DEFAULT ((0)),
    [nage] bit NOT NULL DEFAULT ((0)),
    [vosol] bit NOT NULL DEFAULT ((0)),
    [odat] bit NOT NULL DEFAULT ((0)),
    [aval_sandog] bit NOT NULL DEFAULT ((0)),
    [aval_bank] bit NOT NULL DEFAULT ((0)),
    [aval_bargashti] bit NOT NULL DEFAULT ((0)),
    [sarrasid] bit NOT NULL DEFAULT ((0)),
    [asnad_daryafti] bit NOT NULL DEFAULT ((0)),
    [gozaresh_shora] bit NOT NULL DEFAULT ((0)),
    [asnad_batafkik] bit NOT NULL DEFAULT ((0)),
    [budje_g] bit NOT NULL DEFAULT ((0)),
    [budje_ms_d] bit NOT NULL DEFAULT ((0)),
    [budje_ms_h_j] bit NOT NULL DEFAULT ((0)),
    [budje_ms_h_o] bit NOT NULL DEFAULT ((0)),
    [budje_ms_s] bit NOT NULL DEFAULT ((0)),
    [budje_mt_d] bit NOT NULL DEFAULT ((0)),
    [budje_mt_h_d] bit NOT NULL DEFAULT ((0)),
    [budje_mt_h_o] bit NOT NULL DEFAULT ((0)),
    [budje_mt_p_d] bit NOT NULL DEFAULT ((0)),
    [budje_mt_p_h_j] bit NOT NULL DEFAULT ((0)),
    [budje_mt_p_h_o] bit NOT NULL DEFAULT ((0)),
    [budje_mt_p_s] bit NOT NULL DEFAULT ((0)),
    [budje_mt_s] bit NOT NULL DEFAULT ((0)),
    [budje_p_d] bit NOT NULL DEFAULT ((0)),
    [budje_p_h_j] bit NOT NULL DEFAULT ((0)),
    [budje_p_h_o] bit NOT NULL DEFAULT ((0)),
    [budje_p_s] bit NOT NULL DEFAULT ((0)),
    CONSTRAINT [PK_Vorod_dehyari] PRIMARY KEY ([code])
)
GO

-- The integrated system's users (Fensaro's Frm_tarif_karbar_yekparche: code, name, password).
CREATE TABLE [dbo].[vorod_yekparche] (
    [code] numeric(18, 0) NOT NULL,
    [name] nvarchar(200) NULL,
    [ramze] nvarchar(200) NULL,
    CONSTRAINT [PK_vorod_yekparche] PRIMARY KEY ([code])
)
GO

-- SelbeTo's rights (Frm_main.3.vb reads columns 3 to 5 by position as booleans).
CREATE TABLE [dbo].[vorod_tajmi] (
    [code] numeric(18, 0) NOT NULL,
    [name] nvarchar(200) NULL,
    [ramze] nvarchar(200) NULL,
    [a1] bit NOT NULL DEFAULT ((0)),
    [a2] bit NOT NULL DEFAULT ((0)),
    [a3] bit NOT NULL DEFAULT ((0)),
    CONSTRAINT [PK_vorod_tajmi] PRIMARY KEY ([code])
)
GO

-- Rights per user that Frm_main.5.vb reads (False disables a menu item or button).
CREATE TABLE [dbo].[User_set] (
    [code] numeric(18, 0) NOT NULL,
    [shercat] bit NOT NULL DEFAULT ((0)),
    [poshtiban] bit NOT NULL DEFAULT ((0)),
    [bazyabi] bit NOT NULL DEFAULT ((0)),
    [goflshabakae] bit NOT NULL DEFAULT ((0)),
    [karbaran] bit NOT NULL DEFAULT ((0)),
    [tagirramz] bit NOT NULL DEFAULT ((0)),
    [malishardari] bit NOT NULL DEFAULT ((0)),
    [hogog_dastmozd] bit NOT NULL DEFAULT ((0)),
    [dabirkhane] bit NOT NULL DEFAULT ((0)),
    [anbar] bit NOT NULL DEFAULT ((0)),
    [systemkh] bit NOT NULL DEFAULT ((0)),
    [modiriathasabdaridahyari] int NOT NULL DEFAULT ((0)),
    CONSTRAINT [PK_User_set] PRIMARY KEY ([code])
)
GO

-- Menu rights per user and part, as Frm_K_User creates it (it runs that CREATE TABLE only when the
-- users form opens, while calriro reads the table at start).
CREATE TABLE [dbo].[VorodAll] (
    [IdKarbar] [int] NOT NULL,
    [Sys] [nvarchar](50) NOT NULL,
    [Menu] [nvarchar](100) NOT NULL,
    [ZirMenu] [nvarchar](100) NOT NULL,
    [Noe] [nvarchar](50) NOT NULL,
    CONSTRAINT [PK_VorodAll] PRIMARY KEY ([IdKarbar], [Sys], [Menu], [ZirMenu], [Noe])
)
GO

-- Seed: one user who can sign in (code 1, password "1"; ramze is the password as the suite's text
-- cipher writes it with the key "alid": Triple DES keyed by MD5 of the key, ECB, Base64, as in
-- 009's Encrypt), with every right of User_set. No company, licence or product rows.
INSERT INTO [dbo].[User_Sys] ([code], [name], [ramze], [Gfaal]) VALUES (1, N'مدیر سیستم', N'iukqIOdamsk=', 0)
GO

INSERT INTO [dbo].[User_set] ([code], [shercat], [poshtiban], [bazyabi], [goflshabakae], [karbaran], [tagirramz],
    [malishardari], [hogog_dastmozd], [dabirkhane], [anbar], [systemkh], [modiriathasabdaridahyari])
VALUES (1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
GO

-- Record locks with the name of the user holding them (mivirel's FrmFlagShow over User_Sys, the
-- user table of this database).
CREATE VIEW [dbo].[FrmFlagShow] AS
SELECT dbo.FrmFlag.CodeKarbar, dbo.User_Sys.name AS NameKarbar, dbo.FrmFlag.FrmName, dbo.FrmFlag.code,
       dbo.FrmFlag.salmali, dbo.FrmFlag.code_a, dbo.FrmFlag.code_sh, dbo.FrmFlag.code_b, dbo.FrmFlag.code_da,
       dbo.FrmFlag.code_dy
FROM dbo.FrmFlag INNER JOIN dbo.User_Sys ON dbo.FrmFlag.CodeKarbar = dbo.User_Sys.code
GO

