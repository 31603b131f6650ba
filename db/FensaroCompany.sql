-- FensaroCompany: the company (village council) database. Fensaro, calriro, Miritor and Bravara
-- reach it through Fensaro.set_data.con; its name is Fensaro_Sys.dbo.shercat.database_name.
-- Fensaro's company creation (Frm_EP_Company1) attaches the template data\DataEmpty\FENSARO_Data.mdf
-- as [FENSAROAllEmpaty] and renames it to the new company's name: this script is that template.
-- Base schema as the code expects it before its own upgrade (Bravara's ClassCreatData, calriro's and
-- Miritor's ALTERs) runs on top: tables, columns, views, functions and procedures the code creates or
-- adds itself are left to the code. Fensaro's sign-in upgrade (Frm_vorod.SetDatabase) is the exception:
-- it returns at once on the template's version 1403008, so what it gives a company is here.

CREATE TABLE [dbo].[AddressAll] (
    [name] nvarchar(200) NULL,
    [nam] nvarchar(50) NULL,
    [Noe_sh] int NULL,
    [Noe_f] nvarchar(50) NULL,
    [ShEgtesadi] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL,
    [ShMeli] nvarchar(50) NULL,
    [IdOs] int NULL,
    [IdSh] int NULL,
    [id] int NULL,
    [CodePosti] nvarchar(50) NULL,
    [v1] int NULL,
    [t1] numeric(18, 0) NULL,
    [m] int NULL,
    [g] int NULL,
    [k] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [t2] int NULL,
    [salmali] int NULL,
    [v2] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[amzakonadegan] (
    [code] numeric(18, 0) NULL,
    [amzakonade] nvarchar(20) NULL,
    [semat] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [date_as] nvarchar(10) NULL,
    [date_ta] nvarchar(10) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [AsKarbar] nvarchar(50) NULL,
    [AsEmza] nvarchar(50) NULL,
    [amza] image NULL
)
GO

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

CREATE TABLE [dbo].[bank] (
    [name_b] nvarchar(200) NULL,
    [code_b] char(10) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_ba] nvarchar(50) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [salmali] int NULL,
    [name] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[boje] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [mab_m] int NULL,
    [mab_af] int NULL,
    [mab_ka] int NULL,
    [code_h] char(20) NULL,
    [fahal] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [sabt_b] int NULL DEFAULT ((0)),
    [sabt_m] bit NULL DEFAULT ((0)),
    [code_t2] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[boje_a] (
    [code_dy] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL
)
GO

CREATE TABLE [dbo].[Budget_Omrani_Amaliat] (
    [salmali] int NULL,
    [code_sh] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] char(10) NULL,
    [code_sha] int NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[Budget_Omrani_Vahed] (
    [salmali] int NULL,
    [code_sh] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] char(10) NULL,
    [code_sha] int NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[budje_date] (
    [salmali] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [date_pishnahadi] nvarchar(10) NULL,
    [date_mosavab] nvarchar(10) NULL,
    [date_motamem] nvarchar(10) NULL,
    [date_motamem_p] nvarchar(10) NULL,
    [sabt_daramad_pishnahadi] int NULL DEFAULT ((0)),
    [sabt_hazinejari_pishnahadi] int NULL DEFAULT ((0)),
    [sabt_daramad_mosavab] int NULL DEFAULT ((0)),
    [sabt_hazinejari_mosavab] int NULL DEFAULT ((0)),
    [sabt_daramad_motamem] int NULL DEFAULT ((0)),
    [sabt_hazinejari_motamem] int NULL DEFAULT ((0)),
    [sabt_daramad_motamem_p] int NULL DEFAULT ((0)),
    [sabt_hazinejari_motamem_p] int NULL DEFAULT ((0)),
    [flag_daramad] int NULL DEFAULT ((0)),
    [flag_hazinejari] int NULL DEFAULT ((0)),
    [sabt_pishnahadi] int NULL DEFAULT ((0)),
    [sabt_mosavab] int NULL DEFAULT ((0)),
    [sabt_motamem] int NULL DEFAULT ((0)),
    [sabt_motamem_p] int NULL DEFAULT ((0)),
    [flag_sabt] int NULL DEFAULT ((0)),
    [flag_daramad_mosavab] int NULL DEFAULT ((0)),
    [flag_hazinejari_mosavab] int NULL DEFAULT ((0)),
    [flag_sabt_mosavab] int NULL DEFAULT ((0)),
    [flag_daramad_p_motamem] int NULL DEFAULT ((0)),
    [flag_hazinejari_p_motamem] int NULL DEFAULT ((0)),
    [flag_sabt_p_motamem] int NULL DEFAULT ((0)),
    [flag_daramad_motamem] int NULL DEFAULT ((0)),
    [flag_hazinejari_motamem] int NULL DEFAULT ((0)),
    [flag_sabt_motamem] int NULL DEFAULT ((0)),
    [LoadeAvalD] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[budje_masaref] (
    [sharh] nvarchar(500) NULL,
    [MabP] numeric(18, 0) NULL DEFAULT ((0)),
    [MabMs] numeric(18, 0) NULL DEFAULT ((0)),
    [MabMtP] numeric(18, 0) NULL DEFAULT ((0)),
    [MabMt] numeric(18, 0) NULL DEFAULT ((0)),
    [id] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [salmali] int NULL,
    [darsadp] numeric(18, 0) NULL DEFAULT ((0)),
    [darsadmd] numeric(18, 0) NULL DEFAULT ((0)),
    [darsadmtp] numeric(18, 0) NULL DEFAULT ((0)),
    [darsadmt] numeric(18, 0) NULL DEFAULT ((0)),
    [MabPM] numeric(18, 0) NULL DEFAULT ((0)),
    [MabMsM] nvarchar(50) NULL,
    [MabMtPM] nvarchar(50) NULL,
    [MabMtM] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[budje_pishnahadi_daramad] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [mab_p_v_g_dore_gabl] numeric(18, 0) NULL DEFAULT ((0)),
    [mab_p_b_m_dore_gabl] numeric(18, 0) NULL DEFAULT ((0)),
    [mab_p_v_g_sa_mabna_baravord] numeric(18, 0) NULL DEFAULT ((0)),
    [mab_p_v_g_noh_mabna_baravord] numeric(18, 0) NULL DEFAULT ((0)),
    [mab_boje_p] numeric(18, 0) NULL DEFAULT ((0)),
    [sahm_jari] float NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [mab_boje_m] numeric(18, 0) NULL DEFAULT ((0)),
    [sahm_jari_m] float NULL DEFAULT ((0)),
    [mab_boje_motamem] numeric(18, 0) NULL DEFAULT ((0)),
    [sahm_jarie_motamem] float NULL DEFAULT ((0)),
    [mab_boje_motamem_p] numeric(18, 0) NULL DEFAULT ((0)),
    [sahm_jarie_motamem_p] float NULL DEFAULT ((0)),
    [DateSabt] nvarchar(10) NULL,
    [MR5] float NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[budje_pishnahadi_daramadi_a] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [mab_p_v_g_dore_gabl] numeric(18, 0) NULL DEFAULT ((0)),
    [mab_p_b_m_dore_gabl] numeric(18, 0) NULL DEFAULT ((0)),
    [mab_p_v_g_sa_mabna_baravord] numeric(18, 0) NULL DEFAULT ((0)),
    [mab_p_v_g_noh_mabna_baravord] numeric(18, 0) NULL DEFAULT ((0)),
    [mab_boje_p] numeric(18, 0) NULL DEFAULT ((0)),
    [sahm_jari] float NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [mab_boje_m] numeric(18, 0) NULL DEFAULT ((0)),
    [sahm_jari_m] float NULL DEFAULT ((0)),
    [mab_boje_motamem] numeric(18, 0) NULL DEFAULT ((0)),
    [sahm_jarie_motamem] float NULL DEFAULT ((0)),
    [mab_boje_motamem_p] numeric(18, 0) NULL DEFAULT ((0)),
    [sahm_jarie_motamem_p] float NULL DEFAULT ((0)),
    [DateSabt] nvarchar(10) NULL,
    [MR5] float NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[budje_pishnahadi_hazinejari] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [tadad_g_salmagabl] numeric(10, 0) NULL,
    [mab_g_salmagabl] numeric(18, 0) NULL,
    [tadad_mosavab_salgab] numeric(10, 0) NULL,
    [mab_mosavab_salgabl] float NULL,
    [tadad_pishnadi] numeric(10, 0) NULL,
    [mab_pishnadi] numeric(18, 0) NULL,
    [tadad_mosavab] numeric(10, 0) NULL,
    [mab_mosavab] numeric(18, 0) NULL,
    [tadad_motamem] numeric(10, 0) NULL,
    [mab_motamem] numeric(18, 0) NULL,
    [tadad_motamem_p] numeric(10, 0) NULL,
    [mab_motamem_p] numeric(18, 0) NULL,
    [DateSabt] nvarchar(10) NULL,
    [Mab1] numeric(18, 0) NOT NULL DEFAULT ((0)),
    [Mab2] numeric(18, 0) NOT NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[budje_pishnahadi_hazinejariE] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [tadad_g_salmagabl] numeric(10, 0) NULL,
    [mab_g_salmagabl] numeric(18, 0) NULL,
    [tadad_mosavab_salgab] numeric(10, 0) NULL,
    [mab_mosavab_salgabl] float NULL,
    [tadad_pishnadi] numeric(10, 0) NULL,
    [mab_pishnadi] numeric(18, 0) NULL,
    [tadad_mosavab] numeric(10, 0) NULL,
    [mab_mosavab] numeric(18, 0) NULL,
    [tadad_motamem] numeric(10, 0) NULL,
    [mab_motamem] numeric(18, 0) NULL,
    [tadad_motamem_p] numeric(10, 0) NULL,
    [mab_motamem_p] numeric(18, 0) NULL,
    [DateSabt] nvarchar(10) NULL,
    [code_gv] smallint NULL,
    [code_zv] smallint NULL,
    [code_m1] int NULL,
    [code_m2] int NULL,
    [code_m3] int NULL
)
GO

CREATE TABLE [dbo].[budje_pishnahadi_hazineomrani] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [pi_salshoro] numeric(18, 0) NULL DEFAULT ((0)),
    [pi_salpayan] numeric(18, 0) NULL DEFAULT ((0)),
    [pi_modateejra] numeric(18, 0) NULL DEFAULT ((0)),
    [pi_olaviat] numeric(18, 0) NULL DEFAULT ((0)),
    [pi_address] nvarchar(500) NULL,
    [pi_karfarma] nvarchar(50) NULL,
    [pi_paymani] bit NULL DEFAULT ((0)),
    [pi_amani] bit NULL DEFAULT ((0)),
    [pi_garardadi] bit NULL DEFAULT ((0)),
    [pi_sayer] bit NULL DEFAULT ((0)),
    [pi_moamalati] bit NULL DEFAULT ((0)),
    [pi_tamalok] bit NULL DEFAULT ((0)),
    [pi_ejrayi] bit NULL DEFAULT ((0)),
    [pi_jadid] bit NULL DEFAULT ((0)),
    [pi_nimasakhte] bit NULL DEFAULT ((0)),
    [pi_mostamer] bit NULL DEFAULT ((0)),
    [ms_salshoro] numeric(18, 0) NULL DEFAULT ((0)),
    [ms_salpayan] numeric(18, 0) NULL DEFAULT ((0)),
    [ms_modateejra] numeric(18, 0) NULL DEFAULT ((0)),
    [ms_olaviat] numeric(18, 0) NULL DEFAULT ((0)),
    [ms_address] nvarchar(500) NULL,
    [ms_karfarma] nvarchar(50) NULL,
    [ms_paymani] bit NULL DEFAULT ((0)),
    [ms_amani] bit NULL DEFAULT ((0)),
    [ms_garardadi] bit NULL DEFAULT ((0)),
    [ms_sayer] bit NULL DEFAULT ((0)),
    [ms_moamalati] bit NULL DEFAULT ((0)),
    [ms_tamalok] bit NULL DEFAULT ((0)),
    [ms_ejrayi] bit NULL DEFAULT ((0)),
    [ms_jadid] bit NULL DEFAULT ((0)),
    [ms_nimasakhte] bit NULL DEFAULT ((0)),
    [ms_mostamer] bit NULL DEFAULT ((0)),
    [mt_salshoro] numeric(18, 0) NULL DEFAULT ((0)),
    [mt_salpayan] numeric(18, 0) NULL DEFAULT ((0)),
    [mt_modateejra] numeric(18, 0) NULL DEFAULT ((0)),
    [mt_olaviat] numeric(18, 0) NULL DEFAULT ((0)),
    [mt_address] nvarchar(500) NULL,
    [mt_karfarma] nvarchar(50) NULL,
    [mt_paymani] bit NULL DEFAULT ((0)),
    [mt_amani] bit NULL DEFAULT ((0)),
    [mt_garardadi] bit NULL DEFAULT ((0)),
    [mt_sayer] bit NULL DEFAULT ((0)),
    [mt_moamalati] bit NULL DEFAULT ((0)),
    [mt_tamalok] bit NULL DEFAULT ((0)),
    [mt_ejrayi] bit NULL DEFAULT ((0)),
    [mt_jadid] bit NULL DEFAULT ((0)),
    [mt_nimasakhte] bit NULL DEFAULT ((0)),
    [mt_mostamer] bit NULL DEFAULT ((0)),
    [p_mt_salshoro] numeric(18, 0) NULL DEFAULT ((0)),
    [p_mt_salpayan] numeric(18, 0) NULL DEFAULT ((0)),
    [p_mt_modateejra] numeric(18, 0) NULL DEFAULT ((0)),
    [p_mt_olaviat] numeric(18, 0) NULL DEFAULT ((0)),
    [p_mt_address] nvarchar(500) NULL,
    [p_mt_karfarma] nvarchar(50) NULL,
    [p_mt_paymani] bit NULL DEFAULT ((0)),
    [p_mt_amani] bit NULL DEFAULT ((0)),
    [p_mt_garardadi] bit NULL DEFAULT ((0)),
    [p_mt_sayer] bit NULL DEFAULT ((0)),
    [p_mt_moamalati] bit NULL DEFAULT ((0)),
    [p_mt_tamalok] bit NULL DEFAULT ((0)),
    [p_mt_ejrayi] bit NULL DEFAULT ((0)),
    [p_mt_jadid] bit NULL DEFAULT ((0)),
    [p_mt_nimasakhte] bit NULL DEFAULT ((0)),
    [p_mt_mostamer] bit NULL DEFAULT ((0)),
    [flag] bit NULL DEFAULT ((0)),
    [pi_sabt] bit NULL DEFAULT ((0)),
    [ms_sabt] bit NULL DEFAULT ((0)),
    [mt_sabt] bit NULL DEFAULT ((0)),
    [p_mt_sabt] bit NULL DEFAULT ((0)),
    [flag_mosavab] bit NULL DEFAULT ((0)),
    [flag_p_motamem] bit NULL DEFAULT ((0)),
    [flag_motamem] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[budje_pishnahadi_hazineomrani_amaliatproge] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [pi_amaliat] int NULL DEFAULT ((0)),
    [pi_vahed] nvarchar(50) NULL,
    [pi_magdar] nvarchar(50) NULL,
    [pi_hazinevahed] nvarchar(50) NULL,
    [pi_dalayel] nvarchar(50) NULL,
    [ms_amaliat] int NULL DEFAULT ((0)),
    [ms_vahed] int NULL DEFAULT ((0)),
    [ms_magdar] int NULL DEFAULT ((0)),
    [ms_hazinevahed] int NULL DEFAULT ((0)),
    [ms_dalayel] nvarchar(50) NULL,
    [mt_amaliat] int NULL,
    [mt_vahed] int NULL,
    [mt_magdar] int NULL,
    [mt_hazinevahed] int NULL,
    [mt_dalayel] nvarchar(50) NULL,
    [p_mt_amaliat] int NULL DEFAULT ((0)),
    [p_mt_vahed] int NULL DEFAULT ((0)),
    [p_mt_magdar] int NULL DEFAULT ((0)),
    [p_mt_hazinevahed] int NULL DEFAULT ((0)),
    [p_mt_dalayel] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[budje_pishnahadi_hazineomrani_manabetamin] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [pi_manbae_tamin] nvarchar(50) NULL,
    [pi_etabar_pishnahadi] numeric(18, 0) NULL DEFAULT ((0)),
    [ms_manbae_tamin] nvarchar(50) NULL,
    [ms_etabar_pishnahadi] numeric(18, 0) NULL DEFAULT ((0)),
    [mt_manbae_tamin] nvarchar(50) NULL,
    [mt_etabar_pishnahadi] numeric(18, 0) NULL,
    [p_mt_manbae_tamin] nvarchar(50) NULL,
    [p_mt_etabar_pishnahadi] numeric(18, 0) NULL DEFAULT ((0)),
    [amalkardSalhagabl] nvarchar(50) NULL,
    [amalkardSalgabl] nvarchar(50) NULL,
    [etebarsalbad] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[Coding] (
    [CodeA] char(10) NULL,
    [CodeSh] char(10) NULL,
    [CodeB] char(10) NULL,
    [CodeDa] char(10) NULL,
    [CodeDy] nvarchar(50) NULL,
    [salmali] int NULL,
    [codeg] int NULL,
    [codek] int NULL,
    [CodeM] int NULL,
    [codet1] int NULL,
    [codet2] int NULL,
    [CodeH] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [Sath] int NULL,
    [Sabt] bit NULL
)
GO

CREATE TABLE [dbo].[d_bigani] (
    [name] nvarchar(200) NULL,
    [code_karbar] numeric(18, 0) NULL,
    [id] int NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[d_chart] (
    [id] int NULL,
    [onvan] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [ParentId] int NULL,
    [Sath] nvarchar(50) NULL,
    [shomare] int NULL,
    [flag] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[d_namesadre] (
    [date_sabt] nvarchar(10) NULL,
    [sh_name] nvarchar(200) NULL,
    [date_name] nvarchar(200) NULL,
    [mozo] nvarchar(300) NULL,
    [tabagebandi] nvarchar(50) NULL,
    [time_sabt] nvarchar(50) NULL,
    [bargasht] nvarchar(50) NULL,
    [date_bargasht] nvarchar(10) NULL,
    [sharh] nvarchar(500) NULL,
    [nahvedaryaft] nvarchar(50) NULL,
    [arjaeyat] nvarchar(50) NULL,
    [vaziyat] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_karbar] numeric(18, 0) NULL,
    [flag] bit NULL,
    [noe] smallint NULL,
    [code_dore] nvarchar(50) NULL,
    [code_dabirkhane] nvarchar(50) NULL,
    [sh_sabt] nvarchar(50) NULL,
    [tayidkonande] nvarchar(50) NULL,
    [amzakonande] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[d_namesadre_d] (
    [code_karbar] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[d_namevarde] (
    [date_sabt] nvarchar(10) NULL,
    [sh_name] nvarchar(200) NULL,
    [date_name] nvarchar(200) NULL,
    [mozo] nvarchar(300) NULL,
    [tabagebandi] nvarchar(50) NULL,
    [time_sabt] nvarchar(50) NULL,
    [frstande] nvarchar(50) NULL,
    [bargasht] nvarchar(50) NULL,
    [date_bargasht] nvarchar(10) NULL,
    [sharh] nvarchar(500) NULL,
    [nahvedaryaft] nvarchar(50) NULL,
    [arjaeyat] nvarchar(50) NULL,
    [vaziyat] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_karbar] numeric(18, 0) NULL,
    [flag] bit NULL,
    [nahveya_bargasht] nvarchar(50) NULL,
    [mozoe_ersal] nvarchar(50) NULL,
    [noe] smallint NULL,
    [NaemwDakhali] int NULL,
    [Noefrstande] nvarchar(50) NULL,
    [code_dore] nvarchar(50) NULL,
    [code_dabirkhane] nvarchar(50) NULL,
    [sh_sabt] int NULL
)
GO

CREATE TABLE [dbo].[d_namevarde_d] (
    [code_karbar] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[d_olgo_name] (
    [code_kabar] numeric(18, 0) NOT NULL CONSTRAINT [DF_d_olgo_name_code_kabar] DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[d_tanzimat] (
    [name_daryafty_sayer] int NULL,
    [name_ersaliy_sayer] int NULL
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

CREATE TABLE [dbo].[daramad1] (
    [Sanad] nchar(10) NULL,
    [salmali] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_d] int NULL,
    [code_g_daryaftkonande] nvarchar(50) NULL,
    [code_k_daryaftkonande] nvarchar(50) NULL,
    [code_m_daryaftkonande] nvarchar(50) NULL,
    [code_t_daryaftkonande] nvarchar(50) NULL,
    [code_t2_daryaftkonande] nvarchar(50) NULL,
    [code_gv_daryaftkonande] nvarchar(50) NULL,
    [code_zv_daryaftkonande] nvarchar(50) NULL,
    [code_g_daramad] nvarchar(50) NULL,
    [code_k_daramad] nvarchar(50) NULL,
    [code_m_daramad] nvarchar(50) NULL,
    [code_t_daramad] nvarchar(50) NULL,
    [code_t2_daramad] nvarchar(50) NULL,
    [code_gv_daramad] int NULL,
    [code_zv_daramad] int NULL,
    [code_hd] char(20) NULL,
    [falag] char(1) NULL,
    [date] char(10) NULL,
    [sharh] nvarchar(500) NULL
)
GO

CREATE TABLE [dbo].[daramad2] (
    [salmali] int NULL,
    [code_d] int NULL,
    [r] int NULL,
    [shomare_parvand] nvarchar(50) NULL,
    [code_bank_shobe] nvarchar(50) NULL,
    [code_g_h_a] nvarchar(50) NULL,
    [code_k_h_a] nvarchar(50) NULL,
    [code_m_h_a] nvarchar(50) NULL,
    [code_t_h_a] nvarchar(50) NULL,
    [code_t2_h_a] nvarchar(50) NULL,
    [code_gv_h_a] nvarchar(50) NULL,
    [code_zv_h_a] nvarchar(50) NULL,
    [code_g_t_a] nvarchar(50) NULL,
    [code_k_t_a] nvarchar(50) NULL,
    [code_m_t_a] nvarchar(50) NULL,
    [code_t_t_a] nvarchar(50) NULL,
    [code_t2_t_a] nvarchar(50) NULL,
    [code_gv_t_a] nvarchar(50) NULL,
    [code_zv_t_a] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [sh_chek] nvarchar(50) NULL,
    [mablag_chek] numeric(15, 0) NULL DEFAULT ((0)),
    [id] int IDENTITY(1,1) NOT NULL,
    [flag] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[daramad2tarikhtagir] (
    [salmali] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_d] int NULL,
    [r_d] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[daramad_daramad] (
    [id] int NULL,
    [code_g_daramad] nvarchar(50) NULL,
    [code_k_daramad] nvarchar(50) NULL,
    [code_m_daramad] nvarchar(50) NULL,
    [code_t_daramad] int NULL,
    [code_t2_daramad] int NULL,
    [salmali] int NULL,
    [mablag_chek] numeric(15, 0) NULL,
    [code_gv_daramad] int NULL,
    [code_zv_daramad] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[darkhast1] (
    [salmali] int NULL,
    [code_d] int NULL,
    [date] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [sanad] nvarchar(20) NULL,
    [falag] char(1) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[darkhast2] (
    [salmali] int NULL,
    [code_d] int NULL,
    [r] int NULL,
    [Noe] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [code_mh] nvarchar(50) NULL,
    [mab] numeric(15, 0) NULL DEFAULT ((0)),
    [code_g] int NULL DEFAULT ((0)),
    [code_k] int NULL DEFAULT ((0)),
    [code_m] int NULL DEFAULT ((0)),
    [code_t] int NULL DEFAULT ((0)),
    [code_t2] int NULL DEFAULT ((0)),
    [code_goroh] int NULL DEFAULT ((0)),
    [code_zirgoroh] int NULL DEFAULT ((0)),
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [code_gb] int NULL DEFAULT ((0)),
    [code_kb] int NULL DEFAULT ((0)),
    [code_mb] int NULL DEFAULT ((0)),
    [code_tb] int NULL DEFAULT ((0)),
    [code_t2b] int NULL DEFAULT ((0)),
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[daryaft1] (
    [salmali] int NULL,
    [code_d] int NULL,
    [Date] char(10) NULL,
    [code_pay_k] nvarchar(50) NULL,
    [code_pay_m] nvarchar(50) NULL,
    [code_daryaft_k] nvarchar(50) NULL,
    [code_daryaft_m] nvarchar(50) NULL,
    [vaghe_nagde] int NULL,
    [chek] bit NULL,
    [sharh] nvarchar(500) NULL,
    [code_f_f] int NULL,
    [code_f_b_kh] int NULL,
    [falag] char(1) NULL,
    [code_g_daramad] nvarchar(50) NULL,
    [code_k_daramad] nvarchar(50) NULL,
    [code_m_daramad] nvarchar(50) NULL,
    [code_t_daramad] nvarchar(50) NULL,
    [code_t2_daramad] nvarchar(50) NULL,
    [code_gv_daramad] int NULL DEFAULT ((0)),
    [code_zv_daramad] int NULL DEFAULT ((0)),
    [Sanad] nchar(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_da] char(10) NULL,
    [nagde] nvarchar(50) NULL,
    [code_g_daryaftkonande] nvarchar(50) NULL,
    [code_k_daryaftkonande] nvarchar(50) NULL,
    [code_m_daryaftkonande] nvarchar(50) NULL,
    [code_t_daryaftkonande] nvarchar(50) NULL,
    [code_t2_daryaftkonande] nvarchar(50) NULL,
    [code_gv_daryaftkonande] nvarchar(50) NULL,
    [code_zv_daryaftkonande] nvarchar(50) NULL,
    [mablag_nagd] numeric(18, 0) NULL DEFAULT ((0)),
    [sh_phish] nvarchar(50) NULL,
    [shomare_parvand1] nvarchar(50) NULL,
    [code_b] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_a] char(10) NULL,
    [shomarePlak] nvarchar(50) NULL,
    [date_fish] nvarchar(10) NULL,
    [kolbadahi] nvarchar(50) NULL,
    [tasgit] nvarchar(50) NULL,
    [sh_phish1] nvarchar(50) NULL,
    [date_fish1] nvarchar(10) NULL,
    [sh_phish2] nvarchar(50) NULL,
    [date_fish2] nvarchar(10) NULL,
    [sh_phish3] nvarchar(50) NULL,
    [date_fish3] nvarchar(10) NULL,
    [babat] nvarchar(50) NULL,
    [code_hd] char(20) NULL,
    [name_pay] nvarchar(200) NULL,
    [name_daryaft] nvarchar(200) NULL,
    [sum] nvarchar(50) NULL,
    [code_pay] nvarchar(50) NULL,
    [code_dar] nvarchar(50) NULL,
    [sh_fish] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[daryaft1kh] (
    [noe] smallint NULL,
    [salmali] int NULL,
    [code_d] int NULL,
    [Date] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [Sanad] nchar(10) NULL,
    [falag] char(1) NULL,
    [nagde] nvarchar(50) NULL,
    [code_g_daryaftkonande] nvarchar(50) NULL,
    [code_k_daryaftkonande] nvarchar(50) NULL,
    [code_m_daryaftkonande] nvarchar(50) NULL,
    [code_t_daryaftkonande] nvarchar(50) NULL,
    [code_t2_daryaftkonande] nvarchar(50) NULL,
    [code_gv_daryaftkonande] nvarchar(50) NULL,
    [code_zv_daryaftkonande] nvarchar(50) NULL,
    [code_g_daramad] nvarchar(50) NULL,
    [code_k_daramad] nvarchar(50) NULL,
    [code_m_daramad] nvarchar(50) NULL,
    [code_t_daramad] nvarchar(50) NULL,
    [code_t2_daramad] nvarchar(50) NULL,
    [code_gv_daramad] int NULL,
    [code_zv_daramad] int NULL,
    [mablag_nagd] nvarchar(50) NULL,
    [sh_phish] nvarchar(50) NULL,
    [shomare_parvand1] nvarchar(50) NULL,
    [shomarePlak] nvarchar(50) NULL,
    [date_fish] nvarchar(10) NULL,
    [kolbadahi] nvarchar(50) NULL,
    [tasgit] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[daryaft2] (
    [noe_chekA] nvarchar(50) NULL,
    [salmali] int NULL,
    [code_d] int NULL,
    [r] int NULL,
    [shomare_parvand] nvarchar(50) NULL,
    [code_bank_shobe] int NULL DEFAULT ((0)),
    [code_g_h_a] int NULL DEFAULT ((0)),
    [code_k_h_a] nvarchar(50) NULL,
    [code_m_h_a] nvarchar(50) NULL,
    [code_t_h_a] nvarchar(50) NULL,
    [code_t2_h_a] nvarchar(50) NULL,
    [code_gv_h_a] int NULL DEFAULT ((0)),
    [code_zv_h_a] nvarchar(50) NULL,
    [code_g_t_a] int NULL DEFAULT ((0)),
    [code_k_t_a] nvarchar(50) NULL,
    [code_m_t_a] nvarchar(50) NULL,
    [code_t_t_a] nvarchar(50) NULL,
    [code_t2_t_a] nvarchar(50) NULL,
    [code_gv_t_a] int NULL DEFAULT ((0)),
    [code_zv_t_a] nvarchar(50) NULL,
    [code_g_bank] int NULL DEFAULT ((0)),
    [code_k_bank] nvarchar(50) NULL,
    [code_m_bank] nvarchar(50) NULL,
    [code_t_bank] nvarchar(50) NULL,
    [code_t2_bank] nvarchar(50) NULL,
    [mablag_chek] numeric(15, 0) NULL DEFAULT ((0)),
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [noe_chek] nvarchar(50) NULL,
    [noe] smallint NULL DEFAULT ((0)),
    [salmali_aval] nvarchar(50) NULL,
    [Sabt] bit NULL DEFAULT ((0)),
    [vaziat] nvarchar(50) NULL DEFAULT (N'nazdesandog'),
    [vaziat_farsi] nvarchar(50) NULL DEFAULT (N'نزد صندوق'),
    [date_daryaft] nvarchar(10) NULL,
    [saheb_chek] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_chek] nvarchar(50) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [SharhChek] nvarchar(500) NULL,
    [IdDa] int NULL DEFAULT ((0)),
    [IdVo] int NULL DEFAULT ((0)),
    [IdNagde] int NULL DEFAULT ((0)),
    [flag] bit NULL DEFAULT ((0)),
    [IdKh] int NULL DEFAULT ((0)),
    [IdNe] int NULL DEFAULT ((0)),
    [mab_chek] numeric(18, 0) NULL DEFAULT ((0)),
    [name_bank] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[daryaft2tarikhtagir] (
    [id] int NULL,
    [salmali] int NULL,
    [code_d] int NULL,
    [r_d] nvarchar(50) NULL,
    [r] int NULL,
    [datetagir] nvarchar(10) NULL,
    [datetavafogi] nvarchar(10) NULL,
    [tozihat] nvarchar(200) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[daryaft3] (
    [r] int NULL,
    [salmali] int NULL,
    [code_d] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [mablag_nagd] int NULL,
    [sh_phish] nvarchar(50) NULL,
    [date_fish] nvarchar(10) NULL,
    [babat] nvarchar(50) NULL,
    [id] int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE [dbo].[daryaft_daramad] (
    [id] int NULL,
    [code_g_daramad] int NULL,
    [code_k_daramad] int NULL,
    [code_m_daramad] int NULL,
    [code_t_daramad] int NULL,
    [code_t2_daramad] int NULL,
    [mablag_chek] numeric(15, 0) NULL,
    [salmali] int NULL,
    [code_gv_daramad] int NULL DEFAULT ((0)),
    [code_zv_daramad] int NULL DEFAULT ((0)),
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [tavizcode99] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[daryaftzamayem] (
    [salmali] int NULL,
    [code_s] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [name_file] nvarchar(200) NULL,
    [id] int NULL,
    [format] char(10) NULL,
    [size] int NULL
)
GO

CREATE TABLE [dbo].[dasta_chek] (
    [salmali] int NULL,
    [code_g] int NULL DEFAULT ((0)),
    [code_k] int NULL DEFAULT ((0)),
    [code_m] int NULL DEFAULT ((0)),
    [code_t] int NULL DEFAULT ((0)),
    [code_h] char(20) NULL,
    [name_h] nvarchar(200) NULL,
    [code_dasta] nvarchar(50) NULL,
    [name_dasta] nvarchar(200) NULL,
    [sh_sh] nvarchar(50) NULL,
    [sh_pa] nvarchar(50) NULL,
    [tadad] float NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_t2] int NULL DEFAULT ((0)),
    [name_b] nvarchar(200) NULL,
    [code_d] int NULL DEFAULT ((0)),
    [name_d] nvarchar(200) NULL,
    [PishnahadChek] nvarchar(50) NULL
)
GO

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
    [ShowArm] nvarchar(50) NULL,
    [Daraje] nvarchar(50) NULL,
    [Groh] nvarchar(50) NULL,
    [Jamiyat] numeric(18, 0) NULL DEFAULT ((0)),
    [Kanevar] nvarchar(50) NULL,
    [Bostan] nvarchar(50) NULL,
    [AtashNeshani] nvarchar(50) NULL,
    [GameZobale] nvarchar(50) NULL,
    [HamleZpbale] nvarchar(50) NULL,
    [GolzarShohada] nvarchar(50) NULL,
    [Aramestan] nvarchar(50) NULL,
    [Gasalkhane] nvarchar(50) NULL,
    [email] nvarchar(50) NULL,
    [SabtOs] nvarchar(50) NULL,
    [SabtSh] int NULL DEFAULT ((0)),
    [SabtBa] nvarchar(50) NULL,
    [SabtDa] nvarchar(50) NULL,
    [SabtDy] nvarchar(50) NULL,
    [E1] int NULL DEFAULT ((0)),
    [NameLatin] nvarchar(max) NOT NULL DEFAULT (''),
    [ShenaseMaliyati] nvarchar(max) NOT NULL DEFAULT (''),
    [KilidKhososi] nvarchar(max) NOT NULL DEFAULT (''),
    [KilidOmomi] nvarchar(max) NOT NULL DEFAULT (''),
    [sh_egtasadi] nvarchar(20) NOT NULL DEFAULT ('')
)
GO

CREATE TABLE [dbo].[ertabat_groh_vabaste] (
    [salmali] int NULL,
    [code_groh] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [ertabat] int NULL,
    [code_h] char(20) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[ertabat_markaz_h] (
    [salmali] int NULL,
    [code_t] int NULL,
    [code_g] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_mh] int NULL,
    [ertabat] int NULL,
    [name_m] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[ertabat_markaz_hazeine] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_mh] int NULL,
    [ertabat] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[ertabat_zirgroh_vabaste] (
    [salmali] int NULL,
    [code_groh] int NULL,
    [code_zirgroh] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [ertabat] int NULL,
    [code_h] char(20) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_v] nvarchar(50) NULL,
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [Sath] nvarchar(50) NULL,
    [DarsadMoharekat] nvarchar(50) NULL,
    [ShomareGroh] nvarchar(50) NULL,
    [AdamJarime] bit NOT NULL DEFAULT(0)
)
GO

CREATE TABLE [dbo].[Fish] (
    [id] int NULL,
    [salmali] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [IdSanad] int NULL,
    [Date] char(10) NULL,
    [CodeMeli] nvarchar(10) NULL,
    [vosol] int NULL,
    [MablageFish] numeric(18, 0) NULL,
    [ShomareFish] nvarchar(50) NULL,
    [DateFish] nvarchar(10) NULL,
    [code_gb] int NULL,
    [code_kb] int NULL,
    [code_mb] int NULL,
    [code_tb] int NULL,
    [code_t2b] int NULL,
    [VarizKOnan] nvarchar(200) NULL,
    [Sharh] nvarchar(500) NULL,
    [Tel] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[FishDaramad] (
    [code_gv_daramad] int NULL,
    [code_zv_daramad] int NULL,
    [code_g_daramad] nvarchar(50) NULL,
    [code_k_daramad] nvarchar(50) NULL,
    [code_m_daramad] nvarchar(50) NULL,
    [code_t_daramad] nvarchar(50) NULL,
    [code_t2_daramad] nvarchar(50) NULL,
    [mablag_chek] numeric(15, 0) NULL,
    [salmali] int NULL,
    [code_dy] nvarchar(50) NULL,
    [code_da] char(10) NULL,
    [code_b] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_a] char(10) NULL,
    [id] int NULL
)
GO

CREATE TABLE [dbo].[g_karbaran] (
    [code_k] int NULL,
    [name_k] nvarchar(100) NULL,
    [noe_m] nvarchar(50) NULL,
    [sh_m_as] nvarchar(50) NULL,
    [date_m_as] nvarchar(10) NULL,
    [amal] nvarchar(50) NULL,
    [date_amal_as] nvarchar(10) NULL,
    [time_amal_as] nvarchar(50) NULL,
    [sharh_amal] nvarchar(500) NULL,
    [salmali] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[goroh_hasab] (
    [salmali] int NULL,
    [code_g] int NULL,
    [name_g] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [noe_h] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [Ersal] bit NULL DEFAULT ((0))
)
GO

-- The chart of accounts and revenue budget a new fiscal year starts from (Form_salmali copies them by
-- column position, then noe_vabaste/code_boje/sahm_jari* by name): each holds its table's columns in
-- its order. They hold no rows here; the product's own chart is not reproduced.
CREATE TABLE [dbo].[goroh_hasab_a] (
    [salmali] int NULL,
    [code_g] int NULL,
    [name_g] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [noe_h] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [Ersal] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[groh_vabaste] (
    [salmali] int NULL,
    [code_m] int NULL,
    [name_m] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [gofl] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_boje] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[H_Table_Parvane] (
    [code_dy] nvarchar(50) NULL,
    [id] numeric(18, 0) NULL,
    [DateS] nvarchar(10) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [noeparvane] nvarchar(50) NULL,
    [ShParvane] nvarchar(50) NULL,
    [ZaminId] bigint NULL,
    [nameMalek] nvarchar(50) NULL,
    [FamilMalek] nvarchar(50) NOT NULL DEFAULT (''),
    [Farzand] nvarchar(50) NULL,
    [ShShenasnameM] nvarchar(50) NULL,
    [ShMeli] nvarchar(50) NULL,
    [nameMalek2] nvarchar(50) NOT NULL DEFAULT (''),
    [FamilMalek2] nvarchar(50) NOT NULL DEFAULT (''),
    [Farzand2] nvarchar(50) NOT NULL DEFAULT (''),
    [ShShenasnameM2] nvarchar(50) NOT NULL DEFAULT (''),
    [ShMeli2] nvarchar(50) NOT NULL DEFAULT (''),
    -- Not null as DataSetParvane binds them (the permit reports); a permit saved without them holds ''/0.
    [Ersal] bit NOT NULL DEFAULT ((0)), [ErsalKonande] int NOT NULL DEFAULT ((0)), [ErsalTim] nvarchar(10) NOT NULL DEFAULT (''),
    [Tayed] bit NOT NULL DEFAULT ((0)), [TayedKonande] int NOT NULL DEFAULT ((0)), [TayedTim] nvarchar(10) NOT NULL DEFAULT (''),
    [nameVakil2] nvarchar(50) NOT NULL DEFAULT (''), [ShVekalat2] nvarchar(50) NOT NULL DEFAULT (''),
    [SadreAs2] nvarchar(50) NOT NULL DEFAULT (''), [noeMelkiyat2] nvarchar(50) NOT NULL DEFAULT (''), [FileNmae] nvarchar(50) NOT NULL DEFAULT ('')
)
GO

CREATE TABLE [dbo].[H_Table_Parvane2] (
    [code_dy] nvarchar(50) NULL,
    [id] numeric(18, 0) NULL,
    [TT20] nvarchar(50) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[H_Table_Parvane3] (
    [code_dy] nvarchar(50) NULL,
    [id] numeric(18, 0) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [ttt93] nvarchar(500) NULL
)
GO

CREATE TABLE [dbo].[H_Table_Parvane4] (
    [code_dy] nvarchar(50) NULL,
    [id] numeric(18, 0) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [tttt107] nvarchar(500) NULL,
    -- Not null as DataSetParvane binds them (the permit reports); a permit saved without them holds ''.
    [TTTT1] nvarchar(50) NOT NULL DEFAULT (''), [TTTT2] nvarchar(50) NOT NULL DEFAULT (''), [TTTT3] nvarchar(50) NOT NULL DEFAULT (''), [TTTT4] nvarchar(50) NOT NULL DEFAULT (''), [TTTT5] nvarchar(50) NOT NULL DEFAULT (''), [TTTT6] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT7] nvarchar(50) NOT NULL DEFAULT (''), [TTTT8] nvarchar(50) NOT NULL DEFAULT (''), [TTTT9] nvarchar(50) NOT NULL DEFAULT (''), [TTTT10] nvarchar(50) NOT NULL DEFAULT (''), [TTTT11] nvarchar(50) NOT NULL DEFAULT (''), [TTTT12] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT13] nvarchar(50) NOT NULL DEFAULT (''), [TTTT14] nvarchar(50) NOT NULL DEFAULT (''), [TTTT15] nvarchar(50) NOT NULL DEFAULT (''), [TTTT16] nvarchar(50) NOT NULL DEFAULT (''), [TTTT17] nvarchar(50) NOT NULL DEFAULT (''), [TTTT18] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT19] nvarchar(50) NOT NULL DEFAULT (''), [TTTT20] nvarchar(50) NOT NULL DEFAULT (''), [TTTT21] nvarchar(50) NOT NULL DEFAULT (''), [TTTT22] nvarchar(50) NOT NULL DEFAULT (''), [TTTT23] nvarchar(50) NOT NULL DEFAULT (''), [TTTT24] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT25] nvarchar(50) NOT NULL DEFAULT (''), [TTTT26] nvarchar(50) NOT NULL DEFAULT (''), [TTTT27] nvarchar(50) NOT NULL DEFAULT (''), [TTTT28] nvarchar(50) NOT NULL DEFAULT (''), [TTTT29] nvarchar(50) NOT NULL DEFAULT (''), [TTTT30] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT31] nvarchar(50) NOT NULL DEFAULT (''), [TTTT32] nvarchar(50) NOT NULL DEFAULT (''), [TTTT33] nvarchar(50) NOT NULL DEFAULT (''), [TTTT34] nvarchar(50) NOT NULL DEFAULT (''), [TTTT35] nvarchar(50) NOT NULL DEFAULT (''), [TTTT36] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT37] nvarchar(50) NOT NULL DEFAULT (''), [TTTT38] nvarchar(50) NOT NULL DEFAULT (''), [TTTT39] nvarchar(50) NOT NULL DEFAULT (''), [TTTT40] nvarchar(50) NOT NULL DEFAULT (''), [TTTT41] nvarchar(50) NOT NULL DEFAULT (''), [TTTT42] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT43] nvarchar(50) NOT NULL DEFAULT (''), [TTTT44] nvarchar(50) NOT NULL DEFAULT (''), [TTTT45] nvarchar(50) NOT NULL DEFAULT (''), [TTTT46] nvarchar(50) NOT NULL DEFAULT (''), [TTTT47] nvarchar(50) NOT NULL DEFAULT (''), [TTTT48] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT49] nvarchar(50) NOT NULL DEFAULT (''), [TTTT50] nvarchar(50) NOT NULL DEFAULT (''), [TTTT51] nvarchar(50) NOT NULL DEFAULT (''), [TTTT52] nvarchar(50) NOT NULL DEFAULT (''), [TTTT53] nvarchar(50) NOT NULL DEFAULT (''), [TTTT54] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT55] nvarchar(50) NOT NULL DEFAULT (''), [TTTT56] nvarchar(50) NOT NULL DEFAULT (''), [TTTT57] nvarchar(50) NOT NULL DEFAULT (''), [TTTT58] nvarchar(50) NOT NULL DEFAULT (''), [TTTT59] nvarchar(50) NOT NULL DEFAULT (''), [TTTT60] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT61] nvarchar(50) NOT NULL DEFAULT (''), [TTTT62] nvarchar(50) NOT NULL DEFAULT (''), [TTTT63] nvarchar(50) NOT NULL DEFAULT (''), [TTTT64] nvarchar(50) NOT NULL DEFAULT (''), [TTTT65] nvarchar(50) NOT NULL DEFAULT (''), [TTTT66] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT67] nvarchar(50) NOT NULL DEFAULT (''), [TTTT68] nvarchar(50) NOT NULL DEFAULT (''), [TTTT69] nvarchar(50) NOT NULL DEFAULT (''), [TTTT70] nvarchar(50) NOT NULL DEFAULT (''), [TTTT71] nvarchar(50) NOT NULL DEFAULT (''), [TTTT72] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT73] nvarchar(50) NOT NULL DEFAULT (''), [TTTT74] nvarchar(50) NOT NULL DEFAULT (''), [TTTT75] nvarchar(50) NOT NULL DEFAULT (''), [TTTT76] nvarchar(50) NOT NULL DEFAULT (''), [TTTT77] nvarchar(50) NOT NULL DEFAULT (''), [TTTT78] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT79] nvarchar(50) NOT NULL DEFAULT (''), [TTTT80] nvarchar(50) NOT NULL DEFAULT (''), [TTTT81] nvarchar(50) NOT NULL DEFAULT (''), [TTTT82] nvarchar(50) NOT NULL DEFAULT (''), [TTTT83] nvarchar(50) NOT NULL DEFAULT (''), [TTTT84] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT85] nvarchar(50) NOT NULL DEFAULT (''), [TTTT86] nvarchar(50) NOT NULL DEFAULT (''), [TTTT87] nvarchar(50) NOT NULL DEFAULT (''), [TTTT88] nvarchar(50) NOT NULL DEFAULT (''), [TTTT89] nvarchar(50) NOT NULL DEFAULT (''), [TTTT90] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT91] nvarchar(50) NOT NULL DEFAULT (''), [TTTT92] nvarchar(50) NOT NULL DEFAULT (''), [TTTT93] nvarchar(50) NOT NULL DEFAULT (''), [TTTT94] nvarchar(50) NOT NULL DEFAULT (''), [TTTT95] nvarchar(50) NOT NULL DEFAULT (''), [TTTT96] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT97] nvarchar(50) NOT NULL DEFAULT (''), [TTTT98] nvarchar(50) NOT NULL DEFAULT (''), [TTTT99] nvarchar(50) NOT NULL DEFAULT (''), [TTTT100] nvarchar(50) NOT NULL DEFAULT (''), [TTTT101] nvarchar(50) NOT NULL DEFAULT (''), [TTTT102] nvarchar(50) NOT NULL DEFAULT (''),
    [TTTT103] nvarchar(50) NOT NULL DEFAULT (''), [TTTT104] nvarchar(50) NOT NULL DEFAULT (''), [TTTT105] nvarchar(50) NOT NULL DEFAULT (''), [TTTT106] nvarchar(50) NOT NULL DEFAULT ('')
)
GO

CREATE TABLE [dbo].[H_Table_Parvane5] (
    [code_dy] nvarchar(50) NULL,
    [id] numeric(18, 0) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [ttttt11] nvarchar(300) NULL,
    [ttttt23] nvarchar(300) NULL
)
GO

CREATE TABLE [dbo].[H_Table_Parvane6] (
    [code_dy] nvarchar(50) NULL,
    [id] int NULL,
    [TTTTTT1] nvarchar(50) NULL,
    [TTTTTT16] nvarchar(50) NULL,
    [TTTTTT31] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [tttttt9] nvarchar(300) NULL,
    [tttttt15] nvarchar(500) NULL
)
GO

CREATE TABLE [dbo].[H_Table_Parvane7] (
    [code_dy] nvarchar(50) NULL,
    [id] int NULL,
    [TTTTTTT1] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [ttttttt7] nvarchar(500) NULL,
    [ttttttt42] nvarchar(500) NULL
)
GO

CREATE TABLE [dbo].[kol_hasab] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [name_k] nvarchar(200) NULL,
    [mahiat_h] nvarchar(50) NULL,
    [code_h] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_boje] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [Sagf] int NULL DEFAULT ((0)),
    [NoeEtebar] nvarchar(50) NULL,
    [NoeMasraf] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[kol_hasab_a] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [name_k] nvarchar(200) NULL,
    [mahiat_h] nvarchar(50) NULL,
    [code_h] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_boje] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [Sagf] int NULL DEFAULT ((0)),
    [NoeEtebar] nvarchar(50) NULL,
    [NoeMasraf] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[markaz_hazene] (
    [salmali] int NULL,
    [code_m] int NULL,
    [name_m] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [gofl] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Sabt] bit NULL DEFAULT ((0)),
    [flag] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[moein_hasab] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [name_m] nvarchar(50) NULL,
    [maheat_h] nvarchar(50) NULL,
    [g_fahal] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [noe_vabaste] int NULL DEFAULT ((0)),
    [code_boje] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [Sagf] int NULL DEFAULT ((0)),
    [NoeEtebar] nvarchar(50) NULL,
    [NoeMasraf] nvarchar(50) NULL,
    [code_t] int NULL DEFAULT ((0)),
    [code_t2] int NULL DEFAULT ((0)),
    [name_k] nvarchar(100) NULL
)
GO

CREATE TABLE [dbo].[moein_hasab_a] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [name_m] nvarchar(50) NULL,
    [maheat_h] nvarchar(50) NULL,
    [g_fahal] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [noe_vabaste] int NULL DEFAULT ((0)),
    [code_boje] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [Sagf] int NULL DEFAULT ((0)),
    [NoeEtebar] nvarchar(50) NULL,
    [NoeMasraf] nvarchar(50) NULL,
    [code_t] int NULL DEFAULT ((0)),
    [code_t2] int NULL DEFAULT ((0)),
    [name_k] nvarchar(100) NULL
)
GO

CREATE TABLE [dbo].[moein_hasab_sh] (
    [code_dy] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL
)
GO

CREATE TABLE [dbo].[moror_dasta_chek] (
    [salmali] int NULL,
    [code_hb] nvarchar(50) NULL,
    [name_hb] nvarchar(200) NULL,
    [code_gb] int NULL DEFAULT ((0)),
    [code_kb] int NULL DEFAULT ((0)),
    [code_mb] int NULL DEFAULT ((0)),
    [code_tb] int NULL DEFAULT ((0)),
    [code_d] int NULL,
    [name_d] nvarchar(200) NULL,
    [mablag] numeric(18, 0) NULL DEFAULT ((0)),
    [date_ch] nvarchar(10) NULL,
    [vazeat] nvarchar(50) NULL,
    [code_dar] nvarchar(50) NULL,
    [name_dar] nvarchar(200) NULL,
    [code_g_dar] int NULL DEFAULT ((0)),
    [code_k_dar] int NULL DEFAULT ((0)),
    [code_m_dar] int NULL DEFAULT ((0)),
    [code_t_dar] int NULL DEFAULT ((0)),
    [sh_chek] nvarchar(50) NULL,
    [r] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_t2b] int NULL DEFAULT ((0)),
    [code_t2_dar] int NULL DEFAULT ((0)),
    [code_goroh_d] int NULL DEFAULT ((0)),
    [code_zirgoroh_d] int NULL DEFAULT ((0)),
    [name_b] nvarchar(200) NULL,
    [Date] char(10) NULL
)
GO

CREATE TABLE [dbo].[moshakhasat_bank] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_shobe] nvarchar(50) NULL,
    [shomare_hesab] nvarchar(50) NULL,
    [name_hesab] nvarchar(200) NULL,
    [noe_hasab] nvarchar(50) NULL,
    [format_chap_chek] nvarchar(50) NULL,
    [chek] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [ShSheba] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[moshakhasat_chek] (
    [salmali] int NULL,
    [code_1] nvarchar(50) NULL,
    [code_2] nvarchar(50) NULL,
    [nomode] nvarchar(50) NULL,
    [v_ch] nvarchar(50) NULL,
    [h_ch] bit NULL,
    [v_mab_a] nvarchar(50) NULL,
    [h_mab_a] nvarchar(50) NULL,
    [v_mab_h] nvarchar(50) NULL,
    [h_mab_h] nvarchar(50) NULL,
    [v_date_a] nvarchar(10) NULL,
    [h_date_a] nvarchar(10) NULL,
    [v_date_h] nvarchar(10) NULL,
    [h_date_h] nvarchar(10) NULL,
    [v_vagh] nvarchar(50) NULL,
    [h_vagh] nvarchar(50) NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [chek] bit NULL DEFAULT ((0)),
    [v_shmali] numeric(18, 2) NOT NULL DEFAULT(0),
    [h_shmali] numeric(18, 2) NOT NULL DEFAULT(0)
)
GO

CREATE TABLE [dbo].[moshakhasat_fish] (
    [code_g] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [h_fish] nvarchar(50) NULL,
    [v_fish] nvarchar(50) NULL,
    [h_date_barge] nvarchar(10) NULL,
    [v_date_barge] nvarchar(10) NULL,
    [h_namesh] nvarchar(200) NULL,
    [v_namesh] nvarchar(200) NULL,
    [h_address] nvarchar(500) NULL,
    [v_address] nvarchar(500) NULL,
    [h_tadavagh] nvarchar(50) NULL,
    [v_tadavagh] nvarchar(50) NULL,
    [h_shomarehasab] nvarchar(50) NULL,
    [v_shomarehasab] nvarchar(50) NULL,
    [h_namesahebhesab] nvarchar(200) NULL,
    [v_namesahebhesab] nvarchar(200) NULL,
    [h_telphon] nvarchar(50) NULL,
    [v_telphon] nvarchar(50) NULL,
    [h_date1] nvarchar(10) NULL,
    [v_date1] nvarchar(10) NULL,
    [h_shchek1] nvarchar(50) NULL,
    [v_shchek1] nvarchar(50) NULL,
    [h_shhasab1] nvarchar(50) NULL,
    [v_shhasab1] nvarchar(50) NULL,
    [h_namebank] nvarchar(200) NULL,
    [v_namebank] nvarchar(200) NULL,
    [h_mab1] nvarchar(50) NULL,
    [v_mab1] nvarchar(50) NULL,
    [h_daramad] nvarchar(50) NULL,
    [v_daramad] nvarchar(50) NULL,
    [h_mabh] nvarchar(50) NULL,
    [v_mabh] nvarchar(50) NULL,
    [h_shobepayin] nvarchar(50) NULL,
    [v_shobepayin] nvarchar(50) NULL,
    [h_malek] nvarchar(50) NULL,
    [v_malek] nvarchar(50) NULL,
    [h_plak] nvarchar(50) NULL,
    [v_plak] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [h_Shmeli] nvarchar(50) NULL,
    [v_Shmeli] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[moshakhasatChapFish] (
    [code_dy] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL
)
GO

CREATE TABLE [dbo].[nagde_vagozari_bank] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [id] int NULL,
    [code_g_daramad] int NULL,
    [code_k_daramad] int NULL,
    [code_m_daramad] int NULL,
    [code_t_daramad] int NULL,
    [code_t2_daramad] int NULL,
    [code_g_bankr] nvarchar(50) NULL,
    [code_k_bankr] nvarchar(50) NULL,
    [code_m_bankr] nvarchar(50) NULL,
    [code_t_bankr] nvarchar(50) NULL,
    [code_t2_bankr] nvarchar(50) NULL,
    [noe_form] int NULL,
    [id_r] int NULL DEFAULT ((0)),
    [code_gv_daramad] int NULL,
    [code_zv_daramad] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [tavizcode99] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[nagde_vagozari_daryafty1] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [nagde] int NULL,
    [code_gb] int NULL,
    [code_kb] int NULL,
    [code_mb] int NULL,
    [code_tb] int NULL,
    [code_t2b] int NULL,
    [flag] bit NULL,
    [sal] int NULL,
    [mah] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_s] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[nagde_vagozari_daryafty2] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [id_chek] int NULL,
    [code_g_bad] nvarchar(50) NULL,
    [code_k_bad] nvarchar(50) NULL,
    [code_m_bad] nvarchar(50) NULL,
    [code_t_bad] nvarchar(50) NULL,
    [code_t2_bad] nvarchar(50) NULL,
    [code_gv_bad] nvarchar(50) NULL,
    [code_zv_bad] nvarchar(50) NULL,
    [code_g_bas] nvarchar(50) NULL,
    [code_k_bas] nvarchar(50) NULL,
    [code_m_bas] nvarchar(50) NULL,
    [code_t_bas] nvarchar(50) NULL,
    [code_t2_bas] nvarchar(50) NULL,
    [code_gv_bas] nvarchar(50) NULL,
    [code_zv_bas] nvarchar(50) NULL,
    [vaziatgabi] nvarchar(50) NULL,
    [vaziat_farsi] nvarchar(50) NULL,
    [id_r] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[odat_chek_dayafti1] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [code_s] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Date] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [odat] nvarchar(50) NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[odat_chek_dayafti2] (
    [salmali] int NULL,
    [id_chek] int NULL,
    [code] numeric(18, 0) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_g_bad] nvarchar(50) NULL,
    [code_k_bad] nvarchar(50) NULL,
    [code_m_bad] nvarchar(50) NULL,
    [code_t_bad] nvarchar(50) NULL,
    [code_t2_bad] nvarchar(50) NULL,
    [code_gv_bad] nvarchar(50) NULL,
    [code_zv_bad] nvarchar(50) NULL,
    [code_g_bas] nvarchar(50) NULL,
    [code_k_bas] nvarchar(50) NULL,
    [code_m_bas] nvarchar(50) NULL,
    [code_t_bas] nvarchar(50) NULL,
    [code_t2_bas] nvarchar(50) NULL,
    [code_gv_bas] nvarchar(50) NULL,
    [code_zv_bas] nvarchar(50) NULL,
    [vaziatgabi] nvarchar(50) NULL,
    [vaziat_farsi] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_As_Pardakht_alalhasab] (
    [code] numeric(18, 0) NULL,
    [code_estakdam] nvarchar(50) NULL,
    [code_p] nvarchar(20) NULL,
    [sal] int NULL,
    [mah] int NULL,
    [mabalg_joze] numeric(18, 0) NULL,
    [sh_sanad] int NULL,
    [salmali] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [flag] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_As_Pardakht_Hogog] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [code_p] nvarchar(20) NULL,
    [mabalg_joze] numeric(18, 0) NULL,
    [azafekari] numeric(18, 0) NULL,
    [mamoriat] numeric(18, 0) NULL,
    [jime] numeric(18, 0) NULL,
    [eidi] numeric(18, 0) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [sepordeBarhogog] numeric(18, 0) NULL,
    [sh_sanad] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_As_Pardakht_Hogog_sarbarg] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [sal] int NULL,
    [mah] int NULL,
    [noe_mande] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [sh_sanad] int NULL DEFAULT ((0)),
    [flag] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_As_Pardakht_mazaya] (
    [name_mazaya] nvarchar(150) NULL,
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_Eydi_khososiat] (
    [name_Eydi] nvarchar(200) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_makhfi] nvarchar(50) NULL,
    [sale_sodor] nvarchar(50) NULL,
    [mahe_sodor] nvarchar(50) NULL,
    [sale_ejra] nvarchar(50) NULL,
    [mahe_ejra] nvarchar(50) NULL,
    [mabnaye_mohasebe] nvarchar(50) NULL,
    [maliat] decimal(18, 0) NULL,
    [anbashtgar] nvarchar(50) NULL,
    [moavage_sale_jari] nvarchar(50) NULL,
    [moavage_na_pazir] nvarchar(50) NULL,
    [entegal] nvarchar(50) NULL,
    [estegrar] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [geyre_faal] bit NULL,
    [min_eydi] nvarchar(50) NULL,
    [max_eydi] nvarchar(50) NULL,
    [rooze_sal] nvarchar(50) NULL,
    [ragame_rondi] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_karkard] (
    [name_karkard] nvarchar(200) NULL,
    [olaviat] int NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [parameter] nvarchar(50) NULL,
    [SysChekad] int NULL DEFAULT ((0)),
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [SysFensaro] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_karkard_khososiat] (
    [name_karkard] nvarchar(200) NULL,
    [code_makhfi] int NULL,
    [code_estekhdam] int NULL,
    [sale_sodor] int NULL,
    [mahe_sodor] int NULL,
    [sale_ejra] int NULL,
    [mahe_ejra] int NULL,
    [noe_karkard] nvarchar(50) NULL,
    [estegrar] int NULL,
    [entegal] int NULL,
    [anbashtgar] int NULL,
    [moavage] int NULL,
    [Sabt] bit NULL,
    [geyre_faal] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_kosorat_khososiat] (
    [name_kosorat] nvarchar(200) NULL,
    [code_estekhdam] int NULL,
    [code_makhfi] int NULL,
    [sale_sodor] int NULL,
    [mahe_sodor] int NULL,
    [sale_ejra] int NULL,
    [mahe_ejra] int NULL,
    [mabnaye_mohasebe] nvarchar(50) NULL,
    [maliat] decimal(18, 0) NULL,
    [anbashtgar] int NULL,
    [entegal] int NULL,
    [estegrar] int NULL,
    [Sabt] bit NULL,
    [geyre_faal] bit NULL,
    [sal_etabar] int NULL,
    [mah_etabar] int NULL,
    [moavage_sale_jari] int NULL,
    [moavage_na_pazir] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [olaviat] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_mazaya_khososiat] (
    [name_mazaya] nvarchar(150) NULL,
    [code_estekhdam] int NULL,
    [code_makhfi] int NULL,
    [sale_sodor] int NULL,
    [mahe_sodor] int NULL,
    [sale_ejra] int NULL,
    [mahe_ejra] int NULL,
    [mabnaye_mohasebe] nvarchar(50) NULL,
    [bime] numeric(18, 0) NULL,
    [maliat] decimal(18, 0) NULL,
    [bazneshastegi] int NULL,
    [anbashtgar] int NULL,
    [moavage_sale_jari] int NULL,
    [moavage_na_pazir] int NULL,
    [entegal] int NULL,
    [estegrar] int NULL,
    [Sabt] bit NULL,
    [geyre_faal] bit NULL,
    [sal_etabar] int NULL,
    [mah_etabar] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_moarefi_Eydi] (
    [name_Eydi] nvarchar(200) NULL,
    [noe_Eydi] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [olaviat] nvarchar(50) NULL,
    [parameter] nvarchar(50) NULL,
    [SysFensaro] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_t2] int NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_moarefi_kosorat] (
    [name_kosorat] nvarchar(200) NULL,
    [noe_kosorat] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [code_sazeman] int NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [olaviat] int NULL,
    [parameter] nvarchar(50) NULL,
    [sort] int NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL,
    [Vam] nvarchar(50) NULL DEFAULT ((0)),
    [AzHesabShaks] bit NULL DEFAULT ((0)),
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [name_amalkar] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[p_av_moarefi_mazaya] (
    [name_mazaya] nvarchar(150) NULL,
    [noe_mazaya] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [olaviat] nvarchar(50) NULL,
    [parameter] nvarchar(50) NULL,
    [sort] nvarchar(50) NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL,
    [code_m1] int NULL,
    [code_m2] int NULL,
    [code_m3] int NULL,
    [AzHesabShaks] bit NULL,
    [noe_pay] int NULL DEFAULT ((0)),
    [SysFensaro] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_moarefi_morakhasi] (
    [code_morakhasi] int NULL,
    [name_karkard] nvarchar(200) NULL,
    [code_makhfi_karkard] nvarchar(50) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [noe_morakhasi] nvarchar(50) NULL,
    [megyas] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_moarefi_Sanavat] (
    [name_Sanavat] nvarchar(200) NULL,
    [noe_Sanavat] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [olaviat] nvarchar(50) NULL,
    [parameter] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_moarefi_taahodat] (
    [name_taahodat] nvarchar(150) NULL,
    [noe_taahodat] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [code_sazeman] int NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [olaviat] int NULL,
    [parameter] nvarchar(50) NULL,
    [sort] int NULL,
    [code_t2] int NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [AzHesabShaks] bit NOT NULL DEFAULT(0)
)
GO

CREATE TABLE [dbo].[p_av_moarefi_vam] (
    [name_vam] nvarchar(150) NULL,
    [noe_vam] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [code_sazeman] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [olaviat] nvarchar(50) NULL,
    [parameter] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_morakhasi_khososiat] (
    [code_morakhasi] nvarchar(50) NULL,
    [code_khososiat] nvarchar(50) NULL,
    [sale_ejra] nvarchar(50) NULL,
    [mahe_ejra] nvarchar(50) NULL,
    [sagfe_m_rooz] nvarchar(50) NULL,
    [sagfe_m_saat] nvarchar(50) NULL,
    [sagfe_m_dagige] nvarchar(50) NULL,
    [moaser_bazkharid] nvarchar(50) NULL,
    [estegrar] nvarchar(50) NULL,
    [geyre_faal] bit NULL,
    [adame_sodore_mojavez] nvarchar(50) NULL,
    [ejaze_pish_estefade] nvarchar(50) NULL,
    [morakhasi_bedune_hogug] nvarchar(50) NULL,
    [code_morakhasie_bedune_hogug] nvarchar(50) NULL,
    [zakhire_m_rooz] nvarchar(50) NULL,
    [zakhire_m_saat] nvarchar(50) NULL,
    [zakhire_m_dagige] nvarchar(50) NULL,
    [mande_rooz] int NULL,
    [mande_saat] int NULL,
    [mande_dagige] int NULL,
    [entegale_kol] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [Sabt] bit NULL,
    [zakhire] nvarchar(50) NULL,
    [mande_sabet] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_morakhasi_mojavez] (
    [shomare] int NULL,
    [salmali] int NULL,
    [Tarikh] nvarchar(10) NULL,
    [code_morakhasi] nvarchar(50) NULL,
    [code_khososiat] nvarchar(50) NULL,
    [start_date] nvarchar(10) NULL,
    [end_date] nvarchar(10) NULL,
    [start_hh] nvarchar(50) NULL,
    [start_mm] nvarchar(50) NULL,
    [end_hh] nvarchar(50) NULL,
    [end_mm] nvarchar(50) NULL,
    [in_date] nvarchar(10) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [sh_hokm] nvarchar(50) NULL,
    [jam_rooz] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_morakhasie_avale_dore] (
    [code_p] nvarchar(20) NULL,
    [code_morakhasi] nvarchar(50) NULL,
    [rooz] nvarchar(50) NULL,
    [saat] nvarchar(50) NULL,
    [dagige] nvarchar(50) NULL,
    [salmali] int NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_sanavat_avaleDore] (
    [sal] int NULL,
    [mah] int NULL,
    [mablag] numeric(18, 0) NULL DEFAULT ((0)),
    [code_p] nvarchar(20) NULL,
    [kasre_rooz] int NULL DEFAULT ((0)),
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_Sanavat_khososiat] (
    [name_Sanavat] nvarchar(200) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_makhfi] nvarchar(50) NULL,
    [sale_sodor] nvarchar(50) NULL,
    [mahe_sodor] nvarchar(50) NULL,
    [roozhaye_sal] nvarchar(50) NULL,
    [zakhire_har_sal] nvarchar(50) NULL,
    [tasire_kabise] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [geyre_faal] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_sanavat_tarikh] (
    [Tarikh] nvarchar(10) NULL,
    [code_p] nvarchar(20) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_taahodat_khososiat] (
    [name_taahodat] nvarchar(150) NULL,
    [code_estekhdam] int NULL,
    [code_makhfi] int NULL,
    [sale_sodor] int NULL,
    [mahe_sodor] int NULL,
    [sale_ejra] int NULL,
    [mahe_ejra] int NULL,
    [mabnaye_mohasebe] nvarchar(50) NULL,
    [maliat] decimal(18, 0) NULL,
    [anbashtgar] int NULL,
    [entegal] int NULL,
    [estegrar] int NULL,
    [Sabt] bit NULL,
    [geyre_faal] bit NULL,
    [sal_etabar] int NULL,
    [mah_etabar] int NULL,
    [moavage_sale_jari] int NULL,
    [moavage_na_pazir] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [olaviat] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_vam_fardi] (
    [flag] bit NULL,
    [name_vam] nvarchar(150) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_makhfi] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [sh_hokm] nvarchar(50) NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL
)
GO

-- Individual loans (D_Frm_Av_Vam_Fardi: its insert and update, the voucher number M_Frm_As_Asnad_Riz_Sabt
-- writes in sanad) and their instalments, one row a month (its schedule; the salary calculation deducts
-- mablage_gest of the month).
CREATE TABLE [dbo].[p_av_vam_fardiA] (
    [shomare] int NULL, [tarikh] nvarchar(10) NULL, [name_vam] nvarchar(150) NULL, [code_p] nvarchar(20) NULL,
    [code_g] int NULL, [code_k] int NULL, [code_m] int NULL, [code_t] int NULL, [code_t2] int NULL,
    [gv1] int NULL, [zv1] int NULL, [m11] int NULL, [m21] int NULL, [m31] int NULL,
    [mablage_vam] numeric(18, 0) NULL, [mablage_gest] numeric(18, 0) NULL, [tedad_gest] int NULL,
    [sale_geste] int NULL, [mah_geste] int NULL, [geyre_faal] bit NULL DEFAULT ((0)), [Sabt] bit NULL, [flag] bit NULL,
    [code_g2] int NULL, [code_k2] int NULL, [code_m2] int NULL, [code_t12] int NULL, [code_t22] int NULL,
    [gv21] int NULL, [zv22] int NULL, [m12] int NULL, [m22] int NULL, [m32] int NULL, [Noe] int NULL,
    [code_a] char(10) NULL, [code_sh] char(10) NULL, [code_b] char(10) NULL, [code_da] char(10) NULL, [code_dy] nvarchar(50) NULL,
    [shomarechek] nvarchar(50) NULL, [datechek] nvarchar(10) NULL, [darvach] nvarchar(200) NULL, [sanad] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_vam_fardiATakhsis] (
    [shomare] int NULL,
    [code_a] char(10) NULL, [code_sh] char(10) NULL, [code_b] char(10) NULL, [code_da] char(10) NULL, [code_dy] nvarchar(50) NULL,
    [sale_geste] int NULL, [mah_geste] int NULL,
    [mablage_vam] numeric(18, 0) NULL, [mablage_gest] numeric(18, 0) NULL, [mablage_mande] numeric(18, 0) NULL,
    [Vazeyat] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_vam_fardi_kasr] (
    [flag] bit NULL,
    [shomare_vam] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_vam_fardi_tadil] (
    [flag] bit NULL,
    [shomare_vam] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_av_vam_khososiat] (
    [name_vam] nvarchar(150) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_makhfi] nvarchar(50) NULL,
    [sale_sodor] nvarchar(50) NULL,
    [mahe_sodor] nvarchar(50) NULL,
    [sale_ejra] nvarchar(50) NULL,
    [mahe_ejra] nvarchar(50) NULL,
    [sagfe_vam] nvarchar(50) NULL,
    [maliat] decimal(18, 0) NULL,
    [anbashtgar] nvarchar(50) NULL,
    [entegal] nvarchar(50) NULL,
    [estegrar] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [geyre_faal] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_avEydi_mohasebat] (
    [name_Eydi] nvarchar(200) NULL,
    [ebarat_mohasabati] nvarchar(max) NULL,
    [ebarat_sharti] nvarchar(max) NULL,
    [code_khososiat] nvarchar(50) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_avkosorat_mohasebat] (
    [name_kosorat] nvarchar(200) NULL,
    [code_estekhdam] int NULL,
    [code_khososiat] int NULL,
    [ebarat_mohasabati] nvarchar(max) NULL,
    [tarjome_ebarat_mohasabati] nvarchar(max) NULL,
    [ebarat_sharti] nvarchar(max) NULL,
    [tarjome_ebarat_sharti] nvarchar(max) NULL,
    [Sabt] bit NULL,
    [mab_hadagal_bime] numeric(18, 0) NULL,
    [mab_hadaksar_bime] numeric(18, 0) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_avmazaya_mohasebat] (
    [name_mazaya] nvarchar(150) NULL,
    [code_estekhdam] int NULL,
    [code_khososiat] int NULL,
    [ebarat_mohasabati] nvarchar(max) NULL,
    [tarjome_ebarat_mohasabati] nvarchar(max) NULL,
    [ebarat_sharti] nvarchar(max) NULL,
    [tarjome_ebarat_sharti] nvarchar(max) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_avSanavat_mohasebat] (
    [name_Sanavat] nvarchar(200) NULL,
    [ebarat_mohasabati] nvarchar(max) NULL,
    [ebarat_sharti] nvarchar(max) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_khososiat] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_avtaahodat_mohasebat] (
    [name_taahodat] nvarchar(150) NULL,
    [code_estekhdam] int NULL,
    [code_khososiat] int NULL,
    [ebarat_mohasabati] nvarchar(max) NULL,
    [tarjome_ebarat_mohasabati] nvarchar(max) NULL,
    [ebarat_sharti] nvarchar(max) NULL,
    [tarjome_ebarat_sharti] nvarchar(max) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_avvam_mohasebat] (
    [name_vam] nvarchar(150) NULL,
    [ebarat_mohasabati] nvarchar(max) NULL,
    [ebarat_sharti] nvarchar(max) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_khososiat] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_bank] (
    [code_bank] nvarchar(50) NULL,
    [code_sazeman] nvarchar(50) NULL,
    [shomare_hesab] nvarchar(50) NULL,
    [telphone] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [Address] nvarchar(500) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_darsade_bazneshastegi] (
    [tarikh_ejra] nvarchar(10) NULL,
    [sahme_karfarma] nvarchar(50) NULL,
    [sahme_karkonan] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_makhfi] nvarchar(50) NULL,
    [flag] bit NULL,
    [code_dastgah] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_ep_adres] (
    [code_p] nvarchar(20) NULL,
    [code_adres] nvarchar(500) NULL,
    [onvan] nvarchar(50) NULL,
    [adres_asli] nvarchar(500) NULL,
    [code_keshvar] nvarchar(50) NULL,
    [code_ostan] nvarchar(50) NULL,
    [code_shahr] nvarchar(50) NULL,
    [adres] nvarchar(500) NULL,
    [tel1] nvarchar(50) NULL,
    [tel2] nvarchar(50) NULL,
    [mob1] nvarchar(50) NULL,
    [mob2] nvarchar(50) NULL,
    [fax1] nvarchar(50) NULL,
    [fax2] nvarchar(50) NULL,
    [code_posti] nvarchar(50) NULL,
    [email] nvarchar(50) NULL,
    [site] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_ep_Bank] (
    [code_p] nvarchar(20) NULL,
    [tarikh_ejra] nvarchar(10) NULL,
    [geyre_faal] bit NULL,
    [code_sazeman] nvarchar(50) NULL,
    [shomare_hesab] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Pasandaz] nvarchar(50) NULL,
    [NoeHesab] nvarchar(50) NULL,
    [ShSheba] nvarchar(50) NULL,
    [id] int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE [dbo].[p_ep_bime_darmani] (
    [TedadF] nvarchar(50) NULL,
    [MabT2] nvarchar(50) NULL,
    [MabT3] nvarchar(50) NULL,
    [code_p] nvarchar(20) NULL,
    [tarikh_ejra] nvarchar(10) NULL,
    [tabai1] nvarchar(50) NULL,
    [tabai2] nvarchar(50) NULL,
    [tabai3] nvarchar(50) NULL,
    [moafiat_janbazi] nvarchar(50) NULL,
    [vaziat_bime_shode] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [NoeMafiyatKarfarma] nvarchar(50) NULL,
    [NoeMafiyatKarmand] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_ep_bime_Ejtemai] (
    [code_p] nvarchar(20) NULL,
    [tarikh_ejra] nvarchar(10) NULL,
    [sahme_karfarma] nvarchar(50) NULL,
    [sahme_bikari] nvarchar(50) NULL,
    [sahme_bime_shode] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Cosahme_karfarma] int NULL,
    [Cosahme_bikari] int NULL,
    [Cosahme_bime_shode] int NULL,
    [TedadFarzand] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_ep_bime_sarbarg] (
    [code_p] nvarchar(20) NULL,
    [noe_bime] int NULL,
    [name_bime] nvarchar(200) NULL,
    [tarikh_bime_shode] nvarchar(10) NULL,
    [shomare_daftarche] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [mafiat_takmili] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [id] int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE [dbo].[p_ep_famil] (
    [code_p] nvarchar(20) NULL,
    [code_famil] nvarchar(50) NULL,
    [nam] nvarchar(50) NULL,
    [Famili] nvarchar(50) NULL,
    [sh_sh] nvarchar(50) NULL,
    [Nesbat] nvarchar(50) NULL,
    [tarikh_tavalod] nvarchar(10) NULL,
    [code_meli] nvarchar(50) NULL,
    [code_shogl] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_ep_hasab] (
    [code_p] nvarchar(20) NULL,
    [code_ghp] int NULL,
    [code_khp] int NULL,
    [code_mhp] int NULL,
    [code_thp] int NULL,
    [code_gep] nvarchar(50) NULL,
    [code_kep] nvarchar(50) NULL,
    [code_mep] nvarchar(50) NULL,
    [code_tep] nvarchar(50) NULL,
    [code_galalhasabh] int NULL,
    [code_kalalhasabh] int NULL,
    [code_malalhasabh] int NULL,
    [code_talalhasabh] int NULL,
    [code_galalhasabe] nvarchar(50) NULL,
    [code_kalalhasabe] nvarchar(50) NULL,
    [code_malalhasabe] nvarchar(50) NULL,
    [code_talalhasabe] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_t2hp] int NULL,
    [code_V1hp] int NULL,
    [code_V2hp] int NULL,
    [code_t2alalhasabh] int NULL,
    [code_v1alalhasabh] nvarchar(50) NULL,
    [code_v2alalhasabh] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_gv_h_a] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_ep_hasab_kosorat] (
    [code_p] nvarchar(20) NULL,
    [name_kosorat] nvarchar(200) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_ghp] int NULL,
    [code_khp] int NULL,
    [code_mhp] int NULL,
    [code_thp] int NULL,
    [code_t2hp] int NULL,
    [code_V1hp] int NULL,
    [code_V2hp] int NULL,
    [codem1] int NOT NULL DEFAULT(0),
    [codem2] int NOT NULL DEFAULT(0),
    [codem3] int NOT NULL DEFAULT(0)
)
GO

CREATE TABLE [dbo].[p_ep_hasab_mazaya] (
    [code_p] nvarchar(20) NULL,
    [name_mazaya] nvarchar(150) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_ghp] int NULL,
    [code_khp] int NULL,
    [code_mhp] int NULL,
    [code_thp] int NULL,
    [code_t2hp] int NULL,
    [code_V1hp] int NULL,
    [code_V2hp] int NULL,
    [codem1] int NOT NULL DEFAULT(0),
    [codem2] int NOT NULL DEFAULT(0),
    [codem3] int NOT NULL DEFAULT(0)
)
GO

CREATE TABLE [dbo].[p_ep_maliat] (
    [code_p] nvarchar(20) NULL,
    [tarikh_ejra] nvarchar(10) NULL,
    [vaziat_moafiat] nvarchar(50) NULL,
    [maskan] nvarchar(50) NULL,
    [darsad_maskan] nvarchar(50) NULL,
    [otomobil] nvarchar(50) NULL,
    [darsad_otomobil] nvarchar(50) NULL,
    [code_raste] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [VaziatMahalKhamat] nvarchar(50) NULL,
    [NoeGarardad] nvarchar(50) NULL,
    [NoeMafiyatMaliyat] int NULL
)
GO

CREATE TABLE [dbo].[p_ep_sabege] (
    [code_p] nvarchar(20) NULL,
    [code_sabege] nvarchar(50) NULL,
    [mahale_kar] nvarchar(50) NULL,
    [id_post] int NULL,
    [tarikh_shoro] nvarchar(10) NULL,
    [tarikh_khateme] nvarchar(10) NULL,
    [elate_khateme] nvarchar(50) NULL,
    [tel1] nvarchar(50) NULL,
    [tel2] nvarchar(50) NULL,
    [adres] nvarchar(500) NULL,
    [sabege_kar] numeric(18, 0) NULL,
    [sabege_bime] numeric(18, 0) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_Ep_sayer] (
    [code_p] nvarchar(20) NULL,
    [vazhiet_nazam] int NULL,
    [date_az] nvarchar(10) NULL,
    [date_kh] nvarchar(10) NULL,
    [alate_moafiat] nvarchar(50) NULL,
    [din] nvarchar(50) NULL,
    [mazhab] nvarchar(50) NULL,
    [meliat] nvarchar(50) NULL,
    [code_keshvar] nvarchar(50) NULL,
    [sh_govahiname] nvarchar(200) NULL,
    [sh_pasport] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_ep_tahsilat] (
    [code_p] nvarchar(20) NULL,
    [code_tahsil] nvarchar(50) NULL,
    [code_madrak] nvarchar(50) NULL,
    [balatarin] int NULL,
    [code_reshte] nvarchar(50) NULL,
    [tarikh_akhz] nvarchar(10) NULL,
    [code_keshvar] nvarchar(50) NULL,
    [code_ostan] nvarchar(50) NULL,
    [code_shahr] nvarchar(50) NULL,
    [name_mahale_tahsil] nvarchar(200) NULL,
    [tozihat] nvarchar(200) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_estekhdam] (
    [code_estekhdam] int NULL,
    [noe_estekhdam] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [shomare_parvande] nvarchar(50) NULL,
    [code_gorohe_maliati] nvarchar(50) NULL,
    [code_taminejtemai] nvarchar(50) NULL,
    [shomare_bimetaminejtemai] nvarchar(50) NULL,
    [code_bimedarmani] nvarchar(50) NULL,
    [shomare_bimedarmani] nvarchar(50) NULL,
    [code_bimebazneshastagi] nvarchar(50) NULL,
    [shomare_bimebazneshastagi] nvarchar(50) NULL,
    [code_bimedana] nvarchar(50) NULL,
    [shomare_bimedana] nvarchar(50) NULL,
    [code_bimealborz] nvarchar(50) NULL,
    [shomare_bimealborz] nvarchar(50) NULL,
    [chek_taminejtemai] nvarchar(50) NULL,
    [chek_bimedarmani] nvarchar(50) NULL,
    [chek_bimebazneshastagi] nvarchar(50) NULL,
    [chek_darayi] nvarchar(50) NULL,
    [chek_takmili] nvarchar(50) NULL,
    [chek_omr] nvarchar(50) NULL,
    [mafiattakmili] nvarchar(50) NULL,
    [mafiatomr] nvarchar(50) NULL,
    [mabnaye_mohasebe] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [NoeEstekhdamAsli] nvarchar(50) NULL,
    [SabtSanad] int NULL,
    [NoeEstekhdamPakna] int NOT NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_etelaate_maliat] (
    [code_etelaat] nvarchar(50) NULL,
    [shomare_parvande] nvarchar(50) NULL,
    [geyre_faal] bit NULL,
    [noe_moadi1] nvarchar(50) NULL,
    [noe_moadi2] nvarchar(50) NULL,
    [code_sazeman] nvarchar(50) NULL,
    [nam] nvarchar(50) NULL,
    [famili_sherkat] nvarchar(50) NULL,
    [TIN_codemeli] nvarchar(50) NULL,
    [code_vahede_maliati] nvarchar(50) NULL,
    [name_edare_kol] nvarchar(200) NULL,
    [code_posti] nvarchar(50) NULL,
    [tel] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL,
    [code_meli_1] nvarchar(50) NULL,
    [nam_1] nvarchar(200) NULL,
    [famili_1] nvarchar(50) NULL,
    [semat_1] nvarchar(50) NULL,
    [code_meli_2] nvarchar(50) NULL,
    [nam_2] nvarchar(200) NULL,
    [famili_2] nvarchar(50) NULL,
    [semat_2] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [ShOmareShobe] nvarchar(50) NULL,
    [ShenaseMeli] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_etlate_persnel] (
    [code_p] nvarchar(50) NULL,
    [name_p] nvarchar(250) NULL,
    [family_p] nvarchar(50) NULL,
    [name_padar] nvarchar(200) NULL,
    [code_keshvar_sodor] nvarchar(50) NULL,
    [code_ostan_sodor] nvarchar(50) NULL,
    [code_shahr_sodor] int NULL DEFAULT ((0)),
    [code_keshvar_tavalod] nvarchar(50) NULL,
    [code_ostan_tavalod] nvarchar(50) NULL,
    [code_shahr_tavalod] nvarchar(50) NULL,
    [jansiat] nvarchar(50) NULL,
    [sh_shanasname] nvarchar(50) NULL,
    [sh_seryal_a] nvarchar(50) NULL,
    [sh_seryal_b] nvarchar(50) NULL,
    [code_mali] nvarchar(10) NULL,
    [tarikh_tavalod] nvarchar(10) NULL,
    [tarikh_sodor] nvarchar(10) NULL,
    [pic] image NULL,
    [bakhsh_sodor] nvarchar(50) NULL,
    [tahol] nvarchar(50) NULL,
    [g_fal] int NULL DEFAULT ((0)),
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [DateG_fal] nvarchar(10) NULL,
    [UserName] nvarchar(200) NULL,
    [Pas] nvarchar(50) NULL,
    [monbaile] nvarchar(11) NOT NULL DEFAULT ((''))
)
GO

CREATE TABLE [dbo].[p_Ev_Ahkam_Hogog] (
    [code_p] nvarchar(20) NULL,
    [sh_hokm] int NULL,
    [name_mazaya] nvarchar(150) NULL,
    [mablag] numeric(18, 0) NULL,
    [date_ejra] nvarchar(10) NULL,
    [olaviat] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_makhfi] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_Ev_Ahkam_Moshakhasat] (
    [code_p] nvarchar(20) NULL,
    [sh_hokm] nvarchar(50) NULL,
    [code_shogle] nvarchar(50) NULL,
    [date_sodor] nvarchar(10) NULL,
    [name_hokm] nvarchar(200) NULL,
    [code_estakhdam] int NULL,
    [code_post] nvarchar(50) NULL,
    [code_mahal_khadmat] nvarchar(50) NULL,
    [code_markaz_hazine] nvarchar(50) NULL,
    [date_estakhdam] nvarchar(10) NULL,
    [noe_khadmat] nvarchar(50) NULL,
    [date_ejra] nvarchar(10) NULL,
    [date_atabar] nvarchar(10) NULL,
    [sharh] nvarchar(max) NULL,
    [flag] bit NULL,
    [Sabt] bit NULL,
    [olaviat] int NULL,
    [estekhdame_jadid] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [NoeKar] int NULL,
    [Sabege] nvarchar(50) NULL,
    [Shagel] nvarchar(50) NULL,
    [SabegeDehtar] nvarchar(50) NULL,
    [TedadDeh] nvarchar(50) NULL,
    [Shagelkh] nvarchar(50) NULL,
    [Troz] decimal(5, 2) NULL,
    [NoeEsar] nvarchar(50) NULL,
    [DarsadJanbazi] nvarchar(50) NULL,
    [code_shogl] nvarchar(50) NULL,
    -- Sign-in's upgrade adds these only to a company below version 1403008; a new company
    -- carries 1403008 (Soft_Version below) and never runs it, yet the decree form saves them.
    [sanavatsal] nvarchar(2) NOT NULL DEFAULT(''),
    [sanavatmah] nvarchar(2) NOT NULL DEFAULT(''),
    [sanavatroz] nvarchar(2) NOT NULL DEFAULT(''),
    [Tabage] nvarchar(2) NOT NULL DEFAULT(''),
    [ChEstekhdamDaem] bit NULL
)
GO

CREATE TABLE [dbo].[p_Ev_Ahkam_Sayer] (
    [code_p] nvarchar(20) NULL,
    [sh_hokm] nvarchar(50) NULL,
    [shomare_parvande] nvarchar(50) NULL,
    [code_gorohe_maliati] int NULL,
    [code_taminejtemai] nvarchar(50) NULL,
    [shomare_bimetaminejtemai] nvarchar(50) NULL,
    [code_bimedarmani] nvarchar(50) NULL,
    [shomare_bimedarmani] nvarchar(50) NULL,
    [code_bimebazneshastagi] nvarchar(50) NULL,
    [shomare_bimebazneshastagi] nvarchar(50) NULL,
    [code_bimedana] nvarchar(50) NULL,
    [shomare_bimedana] nvarchar(50) NULL,
    [code_bimealborz] nvarchar(50) NULL,
    [shomare_bimealborz] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [chek_taminejtemai] int NULL,
    [chek_bimedarmani] int NULL,
    [chek_bimebazneshastagi] int NULL,
    [chek_darayi] int NULL,
    [chek_takmili] int NULL,
    [chek_omr] int NULL,
    [mafiattakmili] nvarchar(50) NULL,
    [mafiatomr] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Pasandaz] int NULL,
    [code_kargah] nvarchar(50) NULL,
    [mafiatBaz] int NOT NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_Ev_Anvae_Hokm] (
    [olaviat] int NULL,
    [anvan] nvarchar(50) NULL,
    [noe] nvarchar(50) NULL,
    [zaman] nvarchar(50) NULL,
    [vaziat] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_Ev_Etelaate_Mahane] (
    [code_estakhdam] int NULL,
    [sal_jari] int NULL,
    [mah_jari] int NULL,
    [code_p] nvarchar(20) NULL,
    [noe] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [magdar] numeric(18, 0) NULL,
    [moavage] nvarchar(50) NULL,
    [sh_hokm] nvarchar(50) NULL,
    [code_makhfi] nvarchar(50) NULL,
    [sal_ejra] nvarchar(50) NULL,
    [mah_ejra] nvarchar(50) NULL,
    [olaviat] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [sal_moaser] nvarchar(50) NULL,
    [mah_moaser] nvarchar(50) NULL,
    [magdar_aslahi] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [olaviatM] int NULL DEFAULT ((0)),
    [MohasebeMoavage] nvarchar(50) NULL DEFAULT ('True')
)
GO

CREATE TABLE [dbo].[p_Ev_Hokm_Kosor_moshakhasat] (
    [sh_hokm] nvarchar(50) NULL,
    [code_p] nvarchar(20) NULL,
    [shomare] int NULL,
    [olaviat] nvarchar(50) NULL,
    [olaviat_hokm] nvarchar(50) NULL,
    [date_sodor] nvarchar(10) NULL,
    [date_ejra] nvarchar(10) NULL,
    [date_atbar] nvarchar(10) NULL,
    [sharh] nvarchar(500) NULL,
    [flag] bit NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_Ev_kosorat_hokm_kosor] (
    [code_p] nvarchar(20) NULL,
    [shomare] int NULL,
    [name_kosorat] nvarchar(200) NULL,
    [mablag] numeric(18, 0) NULL,
    [date_ejra] nvarchar(10) NULL,
    [olaviat] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_makhfi] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_Ev_taahodat_hokm_kosor] (
    [code_p] nvarchar(20) NULL,
    [shomare] int NULL,
    [name_taahodat] nvarchar(150) NULL,
    [mablag] numeric(18, 0) NULL,
    [date_ejra] nvarchar(10) NULL,
    [olaviat] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_makhfi] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_Eydi_estekhdam_hesab] (
    [name_Eydi] nvarchar(200) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_t2] int NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_gorohe_maliati] (
    [code_gorohe_maliati] nvarchar(50) NULL,
    [name_gorohe_maliati] nvarchar(200) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_hageBime_taminEjtemai] (
    [tarikh_ejra] nvarchar(10) NULL,
    [karfarma] nvarchar(50) NULL,
    [bikari] nvarchar(50) NULL,
    [bime_shode] nvarchar(50) NULL,
    [zian_avar] nvarchar(50) NULL,
    [sandog] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_makhfi] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

-- nerkh: a bracket's rate in percent (the default table of group 1 has 7.5).
CREATE TABLE [dbo].[p_jadval_peyvastmaliat] (
    [code_peyvast] int NULL,
    [code_makhfi] int NULL,
    [mablag_az] numeric(18, 0) NULL,
    [mablag_ta] numeric(18, 0) NULL,
    [nerkh] decimal(5, 2) NULL,
    [Sabt] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_jadvale_maliati] (
    [tarikh_ejra] nvarchar(10) NULL,
    [name_jadval] nvarchar(200) NULL,
    [code_gorohe_maliati] int NULL,
    [Sabt] bit NULL,
    [code_makhfi] int NULL,
    [flag] bit NULL,
    [tarikh_sodor] nvarchar(10) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[P_Ka_GorohShogli] (
    [id] int NULL,
    [Goroh] nvarchar(50) NULL,
    [DateN] nvarchar(10) NULL,
    [MabHP] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[P_Ka_MazayaDarsad] (
    [id] int NULL,
    [NameMazaya] nvarchar(200) NULL,
    [DateN] nvarchar(10) NULL,
    [Darsad] decimal(18, 2) NULL
)
GO

CREATE TABLE [dbo].[P_Ka_MazayaMab] (
    [id] int NULL,
    [NameMazaya] nvarchar(200) NULL,
    [DateN] nvarchar(10) NULL,
    [MabH] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[P_Ka_ZaribSal] (
    [sal] int NULL,
    [Zarib] numeric(5, 2) NULL,
    [MabHP] nvarchar(50) NULL,
    [MabHK] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_kargah] (
    [code_kargah] nvarchar(50) NULL,
    [shomare_kargah] nvarchar(50) NULL,
    [name_kargah] nvarchar(200) NULL,
    [radif_peyman] nvarchar(50) NULL,
    [name_karfarma] nvarchar(200) NULL,
    [code_sazeman] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL,
    [nerkhe_hage_bime] nvarchar(50) NULL,
    [geyre_faal] bit NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_keshvar] (
    [code_keshvar] nvarchar(50) NULL,
    [name_keshvar] nvarchar(200) NULL,
    [pish_shomare_keshvar] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_khadamat_darmani] (
    [tarikh_ejra] nvarchar(10) NULL,
    [code_shenasai] nvarchar(50) NULL,
    [noe_edare] nvarchar(50) NULL,
    [mablag_a1] nvarchar(50) NULL,
    [mablag_a2] nvarchar(50) NULL,
    [darsad_a1] nvarchar(50) NULL,
    [darsad_a2] nvarchar(50) NULL,
    [mablag_b1] nvarchar(50) NULL,
    [mablag_b2] nvarchar(50) NULL,
    [darsad_b1] nvarchar(50) NULL,
    [darsad_b2] nvarchar(50) NULL,
    [mablag_c1] nvarchar(50) NULL,
    [mablag_c2] nvarchar(50) NULL,
    [darsad_c1] nvarchar(50) NULL,
    [darsad_c2] nvarchar(50) NULL,
    [mablag_d1] nvarchar(50) NULL,
    [mablag_d2] nvarchar(50) NULL,
    [darsad_d1] nvarchar(50) NULL,
    [darsad_d2] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_makhfi] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_kosorat_estekhdam_hesab] (
    [name_kosorat] nvarchar(200) NULL,
    [code_estekhdam] int NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [code_t2] int NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_M_Mamoriyat] (
    [id] int NULL,
    [code_p] nvarchar(20) NULL,
    [code_estakhdam] int NULL,
    [DateH] nvarchar(10) NULL,
    [DateR] nvarchar(10) NULL,
    [DateB] nvarchar(10) NULL,
    [ModateBeytote] int NULL,
    [ModateBedonBeytote] int NULL,
    [code_keshvar_Mahahe] nvarchar(50) NULL,
    [code_ostan_Mahahe] nvarchar(50) NULL,
    [code_shahr_Mahahe] nvarchar(50) NULL,
    [Vasile] nvarchar(50) NULL,
    [HazineSafar] numeric(18, 0) NULL,
    [MabBaBeytote] numeric(18, 0) NULL,
    [MabBedonBeytote] numeric(18, 0) NULL,
    [SandM] int NULL DEFAULT ((0)),
    [sal_jari] int NULL DEFAULT ((0)),
    [mah_jari] int NULL DEFAULT ((0)),
    [SalmaliM] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_M_Mohasebe_Eydi] (
    -- The Eid calculation bulk-copies its rows by column order (F_Frm_Ev_Etelaate_Eide
    -- ToolStripButton3_Click), so they stand in the order it builds them.
    [id] int NULL,
    [code_p] nvarchar(20) NULL,
    [Karkard] nvarchar(50) NULL,
    [mablag] numeric(18, 0) NULL,
    [Maliayat] numeric(18, 0) NULL,
    [KhalasPay] numeric(18, 0) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_M_Mohasebe_EydiSarbarg] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [code_da] char(10) NULL,
    [sal_jari] int NULL,
    [mah_jari] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [Sabt] bit NULL,
    [code_makhfi] nvarchar(50) NULL,
    [code_estakhdam] int NULL
)
GO

CREATE TABLE [dbo].[p_M_Mohasebe_Hogog] (
    -- The calculation bulk-copies its rows by column order, so these first fifteen stand in the
    -- order G_Frm_M_gozaresh_Hogog_M0A.sabt builds them.
    [code_estakhdam] int NULL,
    [sal_jari] int NULL,
    [mah_jari] int NULL,
    [code_p] nvarchar(20) NULL,
    [olaviat] nvarchar(50) NULL,
    [noe_amalkar] nvarchar(50) NULL,
    [name_amalkar] nvarchar(200) NULL,
    [magdar] numeric(18, 0) NULL,
    [noe] smallint NULL,
    [id] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [sal_moaser] nvarchar(50) NULL,
    [mah_moaser] nvarchar(50) NULL,
    [Formol] nvarchar(3000) NULL,
    [Mohasebe] nvarchar(3000) NULL,
    [moavage] nvarchar(50) NULL,
    [Sabt] bit NULL
)
GO

CREATE TABLE [dbo].[p_M_Mohasebe_Hogog_gozaresh] (
    [id] int NULL,
    [code_p] nvarchar(20) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_M_Mohasebe_Hogog_Mohasebe] (
    -- Bulk-copied by column order from the calculation's table, so in the order it builds.
    [sal_moaser] int NULL,
    [mah_moaser] int NULL,
    [sal_jari] int NULL,
    [mah_jari] int NULL,
    [code_p] nvarchar(20) NULL,
    [noe_amalkar] nvarchar(50) NULL,
    [name_amalkar] nvarchar(200) NULL,
    [Formol] nvarchar(3000) NULL,
    [Mohasebe] nvarchar(3000) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [moavage] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_M_Mohasebe_Hogog_sarbarg] (
    [code_estakhdam] int NULL,
    [sal_jari] int NULL,
    [mah_jari] int NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_M_Mohasebe_HogogShowKoliFuShow] (
    -- The payroll lists fill it with INSERT ... SELECT by position, in this order.
    [olaviat] nvarchar(50) NULL,
    [code_estakhdam] int NULL,
    [sal_jari] int NULL,
    [mah_jari] int NULL,
    [code_p] nvarchar(20) NULL,
    [name_amalkar] nvarchar(200) NULL,
    [magdar] numeric(18, 0) NULL,
    [noe_amalkar] nvarchar(50) NULL,
    [noe] smallint NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_M_Mohasebe_Moavage] (
    [code_estakhdam] int NULL,
    [sal_jari] int NULL,
    [mah_jari] int NULL,
    [code_p] nvarchar(20) NULL,
    [olaviat] nvarchar(50) NULL,
    [noe_amalkar] nvarchar(50) NULL,
    [name_amalkar] nvarchar(200) NULL,
    [magdar] numeric(18, 0) NULL DEFAULT ((0)),
    [noe] smallint NULL DEFAULT ((0)),
    [sal_moaser] int NULL DEFAULT ((0)),
    [mah_moaser] int NULL DEFAULT ((0)),
    [id] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_madrak] (
    [code_madrak] nvarchar(50) NULL,
    [name_madrak] nvarchar(200) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_mahal] (
    [code_mahal] nvarchar(50) NULL,
    [name_mahal] nvarchar(200) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[P_Mashmol] (
    [code_estakhdam] int NULL,
    [code_a] char(10) NULL,
    [sal_moaser] int NULL,
    [mah_moaser] int NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_p] nvarchar(20) NULL
)
GO

CREATE TABLE [dbo].[p_mazaya_estekhdam_hesab] (
    [name_mazaya] nvarchar(150) NULL,
    [code_estekhdam] int NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [code_t2] int NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_ostan] (
    [code_keshvar] nvarchar(50) NULL,
    [code_ostan] nvarchar(50) NULL,
    [name_ostan] nvarchar(200) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_pishfarz] (
    [sal_system] nvarchar(50) NULL,
    [mah_system] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_poste_sazemani] (
    [code_post] nvarchar(50) NULL,
    [name_post] nvarchar(200) NULL,
    [id_vahed] int NULL,
    [sharh] nvarchar(500) NULL,
    [id] int NULL,
    [ParentId] int NULL,
    [Sath] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [name_vahed] nvarchar(200) NULL,
    [flag] bit NULL DEFAULT ((0)),
    [code] nvarchar(50) NOT NULL DEFAULT('')
)
GO

CREATE TABLE [dbo].[p_raste] (
    [code_raste] nvarchar(50) NULL,
    [name_raste] nvarchar(200) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_reshte] (
    [code_reshte] nvarchar(50) NULL,
    [name_reshte] nvarchar(200) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_sal_mali] (
    [code] numeric(18, 0) NULL,
    [name] nvarchar(200) NULL,
    [shoro] nvarchar(10) NULL,
    [payan] nvarchar(10) NULL,
    [code_sale_gabl] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[P_SanadPardakhtMaliyat] (
    [id] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Date] char(10) NULL,
    [sal] int NULL,
    [mah] int NULL,
    [Nahvepardakht] nvarchar(50) NULL,
    [gMaliyatPay] nvarchar(50) NULL,
    [kMaliyatPay] nvarchar(50) NULL,
    [mMaliyatPay] nvarchar(50) NULL,
    [tMaliyatPay] nvarchar(50) NULL,
    [t2MaliyatPay] nvarchar(50) NULL,
    [gvMaliyatPay] nvarchar(50) NULL,
    [zvMaliyatPay] nvarchar(50) NULL,
    [gBedjareme] nvarchar(50) NULL,
    [kBedjareme] nvarchar(50) NULL,
    [mBedjareme] nvarchar(50) NULL,
    [tBedjareme] nvarchar(50) NULL,
    [t2Bedjareme] nvarchar(50) NULL,
    [gvBedjareme] nvarchar(50) NULL,
    [zvBedjareme] nvarchar(50) NULL,
    [gMahalPay] nvarchar(50) NULL,
    [kMahalPay] nvarchar(50) NULL,
    [mMahalPay] nvarchar(50) NULL,
    [tMahalPay] nvarchar(50) NULL,
    [t2MahalPay] nvarchar(50) NULL,
    [gvMahalPay] nvarchar(50) NULL,
    [zvMahalPay] nvarchar(50) NULL,
    [ShomarChek] nvarchar(50) NULL,
    [datechek] nvarchar(10) NULL,
    [Shomarehesab] nvarchar(50) NULL,
    [NameShobe] nvarchar(200) NULL,
    [Bank] nvarchar(50) NULL,
    [darvach] nvarchar(150) NULL,
    [MabMaliyat] nvarchar(50) NULL,
    [Mab197] numeric(18, 0) NULL,
    [Mab199] numeric(18, 0) NULL,
    [MabBad] numeric(18, 0) NULL,
    [IdSanad] int NULL,
    [salmali] int NULL
)
GO

CREATE TABLE [dbo].[p_sanavat_estekhdam_hesab] (
    [name_Sanavat] nvarchar(200) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_sazeman] (
    [code_sazeman] nvarchar(50) NULL,
    [name_sazeman] nvarchar(200) NULL,
    [code_shobe] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [geyre_faal] bit NULL,
    [noe] nvarchar(50) NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Shomarehesab] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_setSabt] (
    [code_estekhdam] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [form_name] nvarchar(200) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_setsabt_morakhasi_avaldore] (
    [salmali] int NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [estegrar] nvarchar(50) NULL,
    [code_sale_gabl] nvarchar(50) NULL,
    [morakhasiha] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_shahr] (
    [code_keshvar] int NULL,
    [code_ostan] int NULL,
    [code_shahr] int NULL,
    [name_shahr] nvarchar(200) NULL,
    [pish_shomare_shahr] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [Masafat] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_shobe] (
    [code_shobe] nvarchar(50) NULL,
    [name_shobe] nvarchar(200) NULL,
    [code_egtesadi] int NULL,
    [shomare_sabt] int NULL,
    [Address] nvarchar(500) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [Sabt] bit NULL,
    [shomare_shobe] nvarchar(50) NULL,
    [flag] bit NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [CodeSazman] nvarchar(50) NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL,
    [CodeMarhale] nvarchar(50) NULL,
    [code_t2hp] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_shogl] (
    [code_shogl] nvarchar(50) NULL,
    [name_shogl] nvarchar(200) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_taahodat_estekhdam_hesab] (
    [name_taahodat] nvarchar(150) NULL,
    [code_estekhdam] int NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [code_t2] int NULL,
    [code_v1] nvarchar(50) NULL,
    [code_v2] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_tagvim_datagrid] (
    [salmali] int NULL,
    [code_estekhdam] int NULL,
    [mah] int NULL,
    [rooz] numeric(18, 0) NULL,
    [saat] numeric(18, 0) NULL,
    [dagige] numeric(18, 0) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [tatilat] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_tagvim_rooz] (
    [salmali] int NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [mah] int NULL,
    [date_rooz] nvarchar(10) NULL,
    [rooz] nvarchar(50) NULL,
    [name_tatili] nvarchar(200) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_tamin_ejtemai] (
    [tarikh_ejra] nvarchar(10) NULL,
    [hadagal_hogug] nvarchar(50) NULL,
    [hadaksar_hogug] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [code_makhfi] nvarchar(50) NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_tatili] (
    [code_tatili] nvarchar(50) NULL,
    [name_tatili] nvarchar(200) NULL,
    [ezafe_be_karkard] nvarchar(50) NULL,
    [Sabt] bit NULL,
    [flag] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_vahed_sazemani] (
    [id] int NULL,
    [nod_name] nvarchar(200) NULL,
    [ParentId] int NULL,
    [Sath] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [flag] bit NULL DEFAULT ((0)),
    [Sabt] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[p_vam_estekhdam_hesab] (
    [name_vam] nvarchar(150) NULL,
    [code_estekhdam] nvarchar(50) NULL,
    [code_t] int NULL,
    [code_m] int NULL,
    [code_k] int NULL,
    [code_g] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[P_zamayem] (
    [code_p] nvarchar(20) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[pardakht1] (
    [salmali] int NULL,
    [code_p] nvarchar(20) NULL,
    [Date] char(10) NULL,
    [code_k_d] nvarchar(50) NULL,
    [code_m_d] nvarchar(50) NULL,
    [code_k_p] nvarchar(50) NULL,
    [code_m_p] nvarchar(50) NULL,
    [vaghe_nagde] int NULL,
    [chek_shercat] nvarchar(50) NULL,
    [chek_moshtary] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [code_f_kh] nvarchar(50) NULL,
    [code_f_b_fo] nvarchar(50) NULL,
    [sum] nvarchar(50) NULL,
    [sum_ch_sh] nvarchar(50) NULL,
    [sum_ch_mo] nvarchar(50) NULL,
    [falag] char(1) NULL,
    [Sanad] nchar(10) NULL,
    [code_d] int NULL DEFAULT ((0)),
    [code_a] char(10) NULL,
    [code_gv_daramad] int NULL DEFAULT ((0)),
    [shomarePlak] nvarchar(50) NULL,
    [date_fish1] nvarchar(10) NULL,
    [sh_phish2] nvarchar(50) NULL,
    [date_fish2] nvarchar(10) NULL,
    [sh_phish3] nvarchar(50) NULL,
    [date_fish3] nvarchar(10) NULL,
    [babat] nvarchar(50) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [mablag_nagd] int NULL DEFAULT ((0)),
    [code_dar] nvarchar(50) NULL,
    [code_pay] nvarchar(50) NULL,
    [vagh] nvarchar(50) NULL,
    [sh_fish] nvarchar(50) NULL,
    [date_fish] nvarchar(10) NULL,
    [nagde] nvarchar(50) NULL,
    [sh_phish] nvarchar(50) NULL,
    [code_g_daryaftkonande] nvarchar(50) NULL,
    [code_k_daryaftkonande] nvarchar(50) NULL,
    [code_m_daryaftkonande] nvarchar(50) NULL,
    [code_t_daryaftkonande] nvarchar(50) NULL,
    [code_t2_daryaftkonande] nvarchar(50) NULL,
    [code_gv_daryaftkonande] nvarchar(50) NULL,
    [code_zv_daryaftkonande] nvarchar(50) NULL,
    [code_g_daramad] nvarchar(50) NULL,
    [code_k_daramad] nvarchar(50) NULL,
    [code_m_daramad] nvarchar(50) NULL,
    [code_t_daramad] nvarchar(50) NULL,
    [code_t2_daramad] nvarchar(50) NULL,
    [code_zv_daramad] int NULL
)
GO

CREATE TABLE [dbo].[pardakht2] (
    [salmali] int NULL,
    [code_d] int NULL DEFAULT ((0)),
    [r] int NULL,
    [mablag_chek] numeric(15, 0) NULL DEFAULT ((0)),
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [code_g_h_a] int NULL DEFAULT ((0)),
    [code_k_h_a] nvarchar(50) NULL,
    [code_m_h_a] nvarchar(50) NULL,
    [code_t_h_a] nvarchar(50) NULL,
    [code_t2_h_a] nvarchar(50) NULL,
    [code_gv_h_a] nvarchar(50) NULL,
    [code_zv_h_a] nvarchar(50) NULL,
    [code_g_t_a] int NULL DEFAULT ((0)),
    [code_k_t_a] nvarchar(50) NULL,
    [code_m_t_a] nvarchar(50) NULL,
    [code_t_t_a] nvarchar(50) NULL,
    [code_t2_t_a] nvarchar(50) NULL,
    [code_gv_t_a] nvarchar(50) NULL,
    [code_zv_t_a] nvarchar(50) NULL,
    [shomare_parvand] nvarchar(50) NULL,
    [noe_chek] nvarchar(50) NULL,
    [Sabt] bit NULL DEFAULT ((0)),
    [flag] bit NULL DEFAULT ((0)),
    [code_g_bank] nvarchar(50) NULL,
    [code_k_bank] nvarchar(50) NULL,
    [code_m_bank] nvarchar(50) NULL,
    [code_t_bank] nvarchar(50) NULL,
    [code_t2_bank] nvarchar(50) NULL,
    [noe] smallint NULL DEFAULT ((0)),
    [salmali_aval] nvarchar(50) NULL,
    [saheb_chek] nvarchar(50) NULL,
    [vaziat] nvarchar(50) NULL,
    [vaziat_farsi] nvarchar(50) NULL,
    [IdNagde] int NULL DEFAULT ((0)),
    [date_daryaft] nvarchar(10) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [SharhChek] nvarchar(500) NULL,
    [m1] int NULL DEFAULT ((0)),
    [m2] int NULL DEFAULT ((0)),
    [m3] int NULL DEFAULT ((0)),
    [code_bank_shobe] nvarchar(50) NULL,
    [code_m1_h_a] nvarchar(50) NULL,
    [code_m2_h_a] nvarchar(50) NULL,
    [code_m3_h_a] nvarchar(50) NULL,
    [code_m1_daramad] nvarchar(50) NULL,
    [code_m2_daramad] nvarchar(50) NULL,
    [code_m3_daramad] nvarchar(50) NULL,
    [code_m1_t_a] nvarchar(50) NULL,
    [code_m2_t_a] nvarchar(50) NULL,
    [code_m3_t_a] nvarchar(50) NULL,
    [darvach] nvarchar(150) NULL,
    [vaziatghabl] nvarchar(50) NULL,
    [code_p] nvarchar(20) NULL,
    [code_bank] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [code_chek] nvarchar(50) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [mab_chek] numeric(18, 0) NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[pardakht2tarikhtagir] (
    [id] int NULL,
    [salmali] int NULL,
    [code_d] int NULL,
    [r_d] nvarchar(50) NULL,
    [r] int NULL,
    [datetagir] nvarchar(10) NULL,
    [datetavafogi] nvarchar(10) NULL,
    [tozihat] nvarchar(200) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [noe] smallint NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[pardakht3] (
    [salmali] int NULL,
    [code_p] nvarchar(20) NULL,
    [r] int NULL,
    [mab_chek] numeric(18, 0) NULL DEFAULT ((0)),
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [date_daryaft] nvarchar(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [code_pay] nvarchar(50) NULL,
    [name_pay] nvarchar(200) NULL,
    [daryaft] nvarchar(50) NULL,
    [sanad_daryaft] nvarchar(50) NULL,
    [entakhab] bit NULL DEFAULT ((0)),
    [code_chek] nvarchar(50) NULL,
    [code_daryaft] nvarchar(50) NULL,
    [name_daryaft] nvarchar(200) NULL,
    [code_d] int NULL DEFAULT ((0)),
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [mablag_nagd] int NULL DEFAULT ((0)),
    [sh_phish] nvarchar(50) NULL,
    [date_fish] nvarchar(10) NULL,
    [babat] nvarchar(50) NULL,
    [id] int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE [dbo].[pardakht_daramad] (
    [id] int NULL,
    [code_g_daramad] nvarchar(50) NULL,
    [code_k_daramad] nvarchar(50) NULL,
    [code_m_daramad] nvarchar(50) NULL,
    [code_t_daramad] nvarchar(50) NULL,
    [code_t2_daramad] nvarchar(50) NULL,
    [mablag_chek] numeric(15, 0) NULL,
    [salmali] int NULL,
    [code_gv_daramad] int NULL,
    [code_zv_daramad] int NULL,
    [code_m1_daramad] nvarchar(50) NULL,
    [code_m2_daramad] nvarchar(50) NULL,
    [code_m3_daramad] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[PardakhtAmaliyat1] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [vosol] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_s] int NULL DEFAULT ((0)),
    [flag] bit NULL DEFAULT ((0)),
    [Sabt] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[PardakhtAmaliyat2] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [id_chek] int NULL,
    [sh_chek] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [entakhab] nvarchar(50) NULL,
    [vaziatgabli] nvarchar(50) NULL,
    [vaziatgabliF] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[pish_farz] (
    [salmali] int NULL,
    [r] int NULL,
    [name_h] nvarchar(200) NULL,
    [code_h] char(20) NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_t2] int NULL DEFAULT ((0)),
    [code1] int NULL DEFAULT ((0)),
    [code2] nvarchar(50) NULL,
    [code3] int NULL DEFAULT ((0)),
    [code4] int NULL DEFAULT ((0)),
    [code5] int NULL DEFAULT ((0))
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

CREATE TABLE [dbo].[samat] (
    [name1] nvarchar(200) NULL,
    [name2] nvarchar(200) NULL,
    [name3] nvarchar(200) NULL,
    [name4] nvarchar(200) NULL,
    [samat1] nvarchar(50) NULL,
    [samat2] nvarchar(50) NULL,
    [samat3] nvarchar(50) NULL,
    [samat4] nvarchar(50) NULL,
    [tayid_karbar] bit NULL,
    [tayid_poshtiban] bit NULL,
    [kontrol_boje] int NULL,
    [kotrol_sh_chek] bit NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [kotrol_sh_fish] nvarchar(50) NULL,
    [chap] int NULL,
    [new_sanad] bit NULL,
    [h_v] bit NULL,
    [h_m] bit NULL,
    [h_p] bit NULL,
    [h_b] bit NULL,
    [h_ch] bit NULL,
    [h_c] int NULL,
    [form_main] int NULL DEFAULT ((0)),
    [tadad_chap_barge_chek] bit NULL DEFAULT ((0)),
    [AmzakonandeDafater] bit NULL DEFAULT ((0)),
    [AmzakonandeTaraz] bit NULL DEFAULT ((0)),
    [AmzakonandeDaryaft] bit NULL DEFAULT ((0)),
    [AmzakonandePardakht] bit NULL DEFAULT ((0)),
    [EmzaSanad] bit NULL DEFAULT ((0)),
    [SheklChapDaryaft] int NULL DEFAULT ((0)),
    [SheklChapListbank] int NULL DEFAULT ((0)),
    [TakrarArtiklSanad] bit NULL DEFAULT ((0)),
    [KontrolSabtDaramadha] bit NULL DEFAULT ((0)),
    [CopySharhKoli] bit NULL DEFAULT ((0)),
    [CopyNameHesab] bit NULL DEFAULT ((0)),
    [sarrasid_chek_daryafti] int NULL DEFAULT ((0)),
    [NoeChepSanad] int NULL DEFAULT ((0)),
    [FormatSanadhazine] int NULL DEFAULT ((0)),
    [ControlDateSanad] bit NULL DEFAULT ((0)),
    [sabtdaramad] int NULL DEFAULT ((0)),
    [FormaResidChek] int NULL DEFAULT ((0)),
    [ChapDarvaghSanadHazine] bit NULL DEFAULT ((0)),
    [NomayeshSotonNameHesabDarSanad] bit NULL DEFAULT ((0)),
    [CopySharhAsRadifGabl] bit NULL DEFAULT ((0)),
    [PakupVaSanad] bit NULL DEFAULT ((0)),
    [NEShSo] int NULL DEFAULT ((0)),
    [NoeChapFish] int NULL DEFAULT ((0)),
    [SortListBank] int NULL DEFAULT ((0)),
    [BabatDastorpardakht] int NULL DEFAULT ((0)),
    [formatjadisabtbodjeOmrani] bit NULL DEFAULT ((0)),
    [formatgabzanbar] int NULL DEFAULT ((0)),
    [formatsoratmajles] int NULL DEFAULT ((0)),
    [formatDarkhastKharid] int NULL DEFAULT ((0)),
    [copysharhkoliSoratrize] bit NULL DEFAULT ((0)),
    [NoeTayedChek] int NULL DEFAULT ((0)),
    [NMVariz] nvarchar(50) NULL DEFAULT ((0)),
    [SabtSanadN] int NULL DEFAULT ((0)),
    [copyradifchek] bit NULL DEFAULT ((0)),
    [AdamSabtSanadBaKhali] int NULL DEFAULT ((0)),
    [SabtTDAsnadV] int NULL DEFAULT ((0)),
    [AdamSabtBank] int NULL DEFAULT ((0)),
    [SabtDateMSoratriz] int NULL DEFAULT ((0)),
    [SabtSortAglam] int NULL DEFAULT ((0)),
    [MazadInBodje] int NULL DEFAULT ((0)),
    [MazadInBodjeM] int NULL DEFAULT ((0)),
    [NoeDarvaghChek] int NULL DEFAULT ((0)),
    [showMarkazHazineh] int NULL DEFAULT ((0)),
    [ChekBNekolShodeh] int NULL DEFAULT ((0)),
    [copysharhsorat] int NULL DEFAULT ((0)),
    [NomayeshShomareSanadDarChap] bit NULL DEFAULT ((0)),
    [PishnahadDarvagh] bit NULL DEFAULT ((0)),
    [copynamekaladasharh] nvarchar(500) NULL,
    [formatDarkhastSanad] nvarchar(50) NULL,
    [sabtdaramadriz] int NOT NULL DEFAULT(0),
    [SabtDaramadRizIransystem] bit NOT NULL DEFAULT(0)
)
GO
-- One settings row per organisation: the year window's insert of another (Form_salmali, in a Try)
-- fails, and the readers (Form_sabt_sanada.24/.25) branch on none or one row.
CREATE UNIQUE INDEX [IX_samat_organisation] ON [dbo].[samat] ([code_a], [code_sh], [code_b], [code_da], [code_dy])
GO

CREATE TABLE [dbo].[sanad1] (
    [salmali] int NULL,
    [code_s] int NULL,
    [date_s] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [taraz] bit NULL,
    [sabt_m] bit NULL DEFAULT ((0)),
    [sabt_g] bit NULL DEFAULT ((0)),
    [sum_bad] numeric(18, 0) NULL DEFAULT ((0)),
    [sum_bas] numeric(18, 0) NULL DEFAULT ((0)),
    [ekhtalaf] numeric(18, 0) NULL DEFAULT ((0)),
    [id] int NULL DEFAULT ((0)),
    [noe] smallint NULL DEFAULT ((0)),
    [code_sal] int NULL DEFAULT ((0)),
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [Code_SSazman] int NULL DEFAULT ((0)),
    [ErsalFensaro] int NULL DEFAULT ((0)),
    [EditeSanad] int NULL DEFAULT ((0)),
    [Code_sAsli] nvarchar(50) NULL,
    [Ersal] bit NULL DEFAULT ((0)),
    [Date] char(10) NULL,
    [Sabt] bit NULL DEFAULT ((0)),
    [sabt_gati] bit NULL DEFAULT ((0)),
    [sal] int NULL DEFAULT ((0)),
    [falag] char(1) NULL,
    [Atf] nvarchar(50) NULL,
    [barasi] int NULL DEFAULT ((0)),
    [tayid] int NULL DEFAULT ((0)),
    [bad] int NULL DEFAULT ((0)),
    [bas] int NULL DEFAULT ((0)),
    [ekhtlaf] nvarchar(50) NULL,
    -- The central upload (Frm_vorod.ErsalKol2FensaroSh) reads it before the payroll upload adds it.
    [ErsalOmraniSaman] int NOT NULL DEFAULT(0),
    -- Added by Fensaro's sign-in (Frm_vorod) before the module opens; the voucher window writes them.
    [SabtKonandeh] nvarchar(50) NOT NULL DEFAULT(''),
    [Creator] nvarchar(50) NOT NULL DEFAULT('')
)
GO

CREATE TABLE [dbo].[Sanad1Del] (
    [noe] smallint NULL,
    [salmali] int NULL,
    [code_s] int NULL,
    [Atf] nvarchar(50) NULL,
    [date_s] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [taraz] bit NULL,
    [sabt_m] bit NULL,
    [sabt_g] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Ersal] bit NULL DEFAULT ((0)),
    [DelTime] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[sanad1delete] (
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_s] int NULL,
    [salmali] int NULL,
    [Code_SSazman] nvarchar(50) NULL,
    [Ersal] bit NULL
)
GO

CREATE TABLE [dbo].[sanad2] (
    [salmali] int NULL,
    [code_s] int NULL,
    [r] int NULL,
    [code_h] nvarchar(50) NULL,
    [code_g] int NULL DEFAULT ((0)),
    [code_k] int NULL DEFAULT ((0)),
    [code_m] int NULL DEFAULT ((0)),
    [code_t] int NULL DEFAULT ((0)),
    [code_mh] int NULL DEFAULT ((0)),
    [sharh_articl] nvarchar(500) NULL,
    [mab_bad] numeric(18, 0) NULL DEFAULT ((0)),
    [mab_bas] numeric(18, 0) NULL DEFAULT ((0)),
    [code_h_m] nvarchar(50) NULL,
    [name_h_m] nvarchar(200) NULL,
    [sh_atf] int NULL DEFAULT ((0)),
    [noe_atf] nvarchar(50) NULL,
    [shomare] numeric(18, 0) NULL DEFAULT ((0)),
    [dae_ch] nvarchar(50) NULL,
    [code_hd] nvarchar(50) NULL,
    [code_gd] int NULL DEFAULT ((0)),
    [code_kd] int NULL DEFAULT ((0)),
    [code_md] int NULL DEFAULT ((0)),
    [code_td] int NULL DEFAULT ((0)),
    [vagh] nvarchar(50) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [chek] bit NULL DEFAULT ((0)),
    [sh_fish] nvarchar(50) NULL,
    [code_t2d] int NULL DEFAULT ((0)),
    [code_t2] int NULL DEFAULT ((0)),
    [code_goroh] int NULL DEFAULT ((0)),
    [code_zirgoroh] int NULL DEFAULT ((0)),
    [code_goroh_d] int NULL DEFAULT ((0)),
    [code_zirgoroh_d] int NULL DEFAULT ((0)),
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [code_m1d] nvarchar(50) NULL,
    [code_m2d] nvarchar(50) NULL,
    [code_m3d] nvarchar(50) NULL,
    [Telephone] nvarchar(50) NULL,
    [adres] nvarchar(500) NULL,
    [ShomareSheba] nvarchar(50) NULL,
    [Nazadebank] nvarchar(50) NULL,
    [code_hasab] int NULL DEFAULT ((0)),
    [code] numeric(18, 0) NULL DEFAULT ((0)),
    [code2] int NULL DEFAULT ((0)),
    [sharh_artical] nvarchar(500) NULL,
    [mablag_bad] numeric(18, 0) NULL DEFAULT ((0)),
    [mablag_bas] numeric(18, 0) NULL DEFAULT ((0)),
    [code_chek] nvarchar(50) NULL,
    [Ersal] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [NoePay] nvarchar(50) NULL,
    [CodeSEtebar] int NOT NULL DEFAULT(0),
    [ShMelli] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[Sanad2Del] (
    [salmali] int NULL,
    [code_s] int NULL,
    [r] int NULL,
    [code_h] char(20) NULL,
    [code_g] int NULL DEFAULT ((0)),
    [code_k] int NULL DEFAULT ((0)),
    [code_m] int NULL DEFAULT ((0)),
    [code_t] int NULL DEFAULT ((0)),
    [code_mh] int NULL DEFAULT ((0)),
    [sharh_articl] nvarchar(500) NULL,
    [mab_bad] numeric(15, 2) NULL,
    [mab_bas] numeric(18, 0) NULL,
    [code_h_m] char(20) NULL,
    [shomare] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [sh_fish] nvarchar(50) NULL,
    [code_t2] int NULL DEFAULT ((0)),
    [code_goroh] int NULL DEFAULT ((0)),
    [code_zirgoroh] int NULL DEFAULT ((0)),
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [noe_atf] nvarchar(50) NULL,
    [name_h_m] char(100) NULL,
    [chek] bit NULL DEFAULT ((0)),
    [dae_ch] char(10) NULL,
    [vagh] nvarchar(50) NULL,
    [Ersal] bit NULL DEFAULT ((0)),
    [sh_atf] int NULL DEFAULT ((0)),
    [DelTime] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[Sanad2Delmarkazhazine] (
    [salmali] int NULL,
    [code_s] int NULL,
    [r] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_goroh] int NULL,
    [code_zirgoroh] int NULL,
    [Mab] numeric(18, 0) NULL,
    [code_m1] int NULL,
    [code_m2] int NULL,
    [code_m3] int NULL
)
GO

CREATE TABLE [dbo].[sanad2markazhazine] (
    [salmali] int NULL,
    [code_s] int NULL,
    [r] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_goroh] int NULL,
    [code_zirgoroh] int NULL,
    [Mab] numeric(18, 0) NULL,
    [code_m1] int NULL,
    [code_m2] int NULL,
    [code_m3] int NULL
)
GO

CREATE TABLE [dbo].[SanadDeleteSazman] (
    [salmali] int NULL,
    [code_s] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Code_SSazman] nvarchar(50) NULL,
    [Code_sAsli] nvarchar(50) NULL,
    [EditeSanad] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[sanadmadarekpayvast] (
    [salmali] int NULL,
    [code_s] int NULL,
    [r] int NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[shahrastan] (
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [name_sh] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[sharcat] (
    [name] nvarchar(200) NULL,
    [astan] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL,
    [tel] nvarchar(50) NULL,
    [fax] nvarchar(50) NULL,
    [sharhrastan] nvarchar(500) NULL,
    [Bakhsh] nvarchar(50) NULL,
    [code_posty] nvarchar(50) NULL,
    [arm] image NULL,
    [code_egtesadi] nvarchar(50) NULL,
    [Sabt] bit NULL DEFAULT ((0)),
    [flag] bit NULL DEFAULT ((0)),
    [sal] varbinary(max) NULL,
    [count] varbinary(max) NULL,
    [countd] varbinary(max) NULL,
    [GT] varbinary(max) NULL,
    [DT] varbinary(max) NULL,
    [id] int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE [dbo].[sharh] (
    [salmali] int NULL,
    [code_sh] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] char(10) NULL,
    [code_sha] nvarchar(50) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[shobe] (
    [fax] nvarchar(50) NULL,
    [code_b] char(10) NULL,
    [code_a] char(10) NULL,
    [code_sha] nvarchar(50) NULL,
    [code_b1] nvarchar(50) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [En] int NULL,
    [code_sh] char(10) NULL,
    [code] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[sod] (
    [r] int NULL,
    [code_h] char(20) NULL,
    [name] nvarchar(200) NULL,
    [bad1] nvarchar(50) NULL,
    [bas1] nvarchar(50) NULL,
    [bad2] nvarchar(50) NULL,
    [bas2] nvarchar(50) NULL
)
GO

-- DateH: the date of the release a new company carries (version 1403008), which
-- the payroll's monthly input reads as year/month.
CREATE TABLE [dbo].[Soft_Version] (
    [Version] nvarchar(50) NULL,
    [DateH] nvarchar(10) NULL DEFAULT ('1403/01/01'),
    [EditeBodje] int NULL DEFAULT ((0)),
    [EditeBodje1401] int NULL DEFAULT ((0)),
    [DateDarGozaresh] int NULL DEFAULT ((0)),
    [ostan_phishfarz] nvarchar(50) NULL
)
GO
-- The template is at the program's version, as the sign-in's upgrade leaves a company: it reads
-- this row (Frm_vorod.SetDatabase) and has nothing to add.
INSERT INTO [dbo].[Soft_Version] ([Version]) VALUES (N'1403008')
GO

-- What Frm_vorod.SetDatabase creates in a company below 1403008 (the columns it adds stand in their
-- tables, its views at the end): the template carries 1403008, so the sign-in returns before it and they are here.
-- Etebar_sabt is the CREATE's text: the ALTER after it runs its words together ([Etebar_sabt]ASSELECT)
-- and fails on SQL Server. p_ep_hasab_taahodat is made after the sign-in's ALTERs of it, which add codem1..3
-- at its next run (as Miritor's C_Frm_Ep_hesab reads them).

CREATE TABLE [dbo].[tafsili_hasabKala] ( [salmali] [int] NOT NULL CONSTRAINT [DF_tafsili_hasabKala_salmali] DEFAULT ((0)), [code_g] [int] NOT NULL, [code_k] [int] NOT NULL, [code_m] [int] NOT NULL, [code_t] [int] NOT NULL, [code_t2] [int] NOT NULL, [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_a] DEFAULT ((0)), [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_sh] DEFAULT ((0)), [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_b] DEFAULT ((0)), [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_da] DEFAULT ((0)), [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_dy] DEFAULT ((0)), [NameKala] [nvarchar] (max) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_NameKala] DEFAULT (''), [ShE] [nvarchar] (50) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_ShE] DEFAULT (''), [ShO] [nvarchar] (50) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_ShO] DEFAULT (''), [UnitCode] [nvarchar] (6) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_UnitCode] DEFAULT (''), [UnitName] [nvarchar] (200) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_UnitName] DEFAULT (''), [ArzeshAfzode] [smallint] NOT NULL CONSTRAINT [DF_tafsili_hasabKala_ArzeshAfzode] DEFAULT ('') ) ALTER TABLE [dbo].[tafsili_hasabKala] ADD CONSTRAINT [PK_tafsili_hasabKala] PRIMARY KEY CLUSTERED  ([salmali], [code_g], [code_k], [code_m], [code_t], [code_t2], [code_a], [code_sh], [code_b], [code_da], [code_dy])
GO
CREATE TABLE [dbo].[TaxMeasurementUnit] ( [UnitCode] [nvarchar] (6) COLLATE Arabic_CI_AS NOT NULL, [UnitName] [nvarchar] (200) COLLATE Arabic_CI_AS NOT NULL ) ALTER TABLE [dbo].[TaxMeasurementUnit] ADD CONSTRAINT [PK_TaxMeasurementUnit] PRIMARY KEY CLUSTERED  ([UnitCode])
GO
INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'161', N'برگ') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1610', N'کلاف') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16100', N'میلی لیتر') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16101', N'میلی متر') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16102', N'میلی گرم') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16103', N'ساعت') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16104', N'روز') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16105', N'تن کیلومتر') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16108', N'لیوان') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1611', N'لنگه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16110', N'ثانیه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16111', N'دقیقه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16112', N'ماه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16113', N'سال') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16114', N'قطعه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16115', N'سانتی متر') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16116', N'سانتی متر مربع') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16117', N'نوبت') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1612', N'عدل') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1613', N'جعبه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1614', N'گالن') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1615', N'کیسه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1616', N'نخ') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1617', N'جلد') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1618', N'توپ') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1619', N'ست') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'162', N'تیوب') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1620', N'دست') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1622', N'گرم') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1624', N'کارتن') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1625', N'سطل') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1626', N'تانکر') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1627', N'عدد') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1628', N'بسته') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1629', N'پاکت') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'163', N'قالب') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1630', N'رول(حلقه)') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1631', N'دستگاه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1632', N'فروند') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1633', N'سیلندر') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1635', N'قرقره') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1636', N'جام') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1637', N'لیتر') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1638', N'بطری') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1639', N'بشکه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'164', N'کیلوگرم') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1640', N'تخته') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1641', N'رول') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1642', N'طاقه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1643', N'جفت') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1644', N'قوطی') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1645', N'مترمربع') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1646', N'شاخه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1647', N'مترمکعب') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1648', N'دبه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1649', N'پالت') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'165', N'متر') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1650', N'ساشه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1651', N'بانکه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1652', N'شعله') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1653', N'واحد') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1654', N'ورق') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1656', N'بندیل') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1659', N'چلیک') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'166', N'صفحه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1660', N'شانه') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1661', N'دوجین') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1665', N'شیت') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1666', N'مخزن') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1668', N'رینگ(حلقه)') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1669', N'کیلووات ساعت') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1673', N'قراص') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1676', N'نفر') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1678', N'قیراط') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1679', N'فوت مربع') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'168', N'حلب') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1680', N'طغرا') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1683', N'کپسول') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1684', N'سبد') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1687', N'فاقد بسته بندی') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1689', N'ثوب') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'169', N'تن') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1690', N'نیم دوجین') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1693', N'کارتن(mastercase)') INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1694', N'قراصه(bundle)')
GO
CREATE TABLE [dbo].[Etebarat_hesab] ( [salmali] [int] NOT NULL, [taraf] [int] NOT NULL, [g] [int] NOT NULL, [k] [int] NOT NULL, [m] [int] NOT NULL, [t] [int] NOT NULL, [t2] [int] NOT NULL, [v] [int] NULL, [zv] [int] NULL, [m1] [int] NULL, [m2] [int] NULL, [m3] [int] NULL, [g_m] [int] NULL, [k_m] [int] NULL, [m_m] [int] NULL, [t_m] [int] NULL, [t2_m] [int] NULL, [v_m] [int] NULL, [vz_m] [int] NULL, [m1_m] [int] NULL, [m2_m] [int] NULL, [m3_m] [int] NULL, [form] [int] NOT NULL, [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL, [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL, [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL, [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL, [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL )
GO
CREATE TABLE [dbo].[daramadIR]([IDNo] [float] NULL,[EDate] [datetime] NULL,[HNo] [float] NULL,[HName] [nvarchar](255) NULL,[Type] [float] NULL,[Amount] [float] NULL,[DType] [float] NULL,[DDate] [datetime] NULL,[DNo] [float] NULL,	[RCode] [float] NULL,	[Revenue_Name] [nvarchar](50) NULL,[ANo] [nvarchar](255) NULL,	[Bank_name] [nvarchar](50) NULL,[Total] [float] NULL,[Descrip] [nvarchar](500) NULL,[RV0510] [nvarchar](255) NULL,[RV0511] [nvarchar](255) NULL,[IdUser] [int] NULL) ON [PRIMARY]
GO
CREATE TABLE [dbo].[daramadIRSabt]([IDNo] [float] NULL,[EDate] [datetime] NULL,[HNo] [float] NULL,[HName] [nvarchar](255) NULL,[Type] [float] NULL,[Amount] [float] NULL,[DType] [float] NULL,[DDate] [datetime] NULL,[DNo] [float] NULL,	[RCode] [float] NULL,	[Revenue_Name] [nvarchar](50) NULL,[ANo] [nvarchar](255) NULL,	[Bank_name] [nvarchar](50) NULL,[Total] [float] NULL,[Descrip] [nvarchar](500) NULL,[RV0510] [nvarchar](255) NULL,[RV0511] [nvarchar](255) NULL ,[code_dy] [nvarchar](10) NULL,[salmali] [int] NULL ,[code_s] [int]  NULL,[IdUser] [int] NULL) ON [PRIMARY]
GO
ALTER  TABLE  daramadIR  ADD   NoeA    int   NOT NULL DEFAULT(2)
GO
ALTER  TABLE  daramadIRSabt  ADD   NoeA    int   NOT NULL DEFAULT(2)
GO
CREATE TABLE [dbo].[p_ep_hasab_taahodat]([code_p] [nvarchar] (20) COLLATE Arabic_CI_AS NOT NULL,[name_taahodat] [nvarchar] (150) COLLATE Arabic_CI_AS NOT NULL,[code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_a] DEFAULT ((0)),[code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_sh] DEFAULT ((0)),[code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_b] DEFAULT ((0)),[code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_da] DEFAULT ((0)),[code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_dy] DEFAULT ((0)),[code_ghp] [int] NULL,[code_khp] [int] NULL,[code_mhp] [int] NULL,[code_thp] [int] NULL,[code_t2hp] [int] NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_t2hp] DEFAULT ((0)),[code_V1hp] [int] NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_V1hp] DEFAULT ((0)),[code_V2hp] [int] NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_V2hp] DEFAULT ((0)))ALTER TABLE [dbo].[p_ep_hasab_taahodat] ADD CONSTRAINT [PK_p_ep_hasab_taahodat] PRIMARY KEY CLUSTERED  ([code_p], [name_taahodat], [code_a], [code_sh], [code_b], [code_da], [code_dy])
GO
 ALTER  TABLE  p_ep_hasab_taahodat  ADD   codem1  int   NOT NULL DEFAULT(0) 
GO
 ALTER  TABLE  p_ep_hasab_taahodat  ADD   codem2  int   NOT NULL DEFAULT(0) 
GO
 ALTER  TABLE  p_ep_hasab_taahodat  ADD   codem3  int   NOT NULL DEFAULT(0) 
GO
CREATE TABLE [dbo].[Gharadad] ( [salmali] [int] NOT NULL, [Id] [int] NOT NULL, [shomareh_G] [nvarchar] (50) COLLATE Arabic_CI_AS NULL, [mozo_G] [nvarchar] (300) COLLATE Arabic_CI_AS NULL, [Name_P] [nvarchar] (250) COLLATE Arabic_CI_AS NULL, [code_hP] [nvarchar] (50) COLLATE Arabic_CI_AS NULL, [Data_A] [char] (10) COLLATE Arabic_CI_AS NULL, [Data_sh] [char] (10) COLLATE Arabic_CI_AS NULL, [Data_P] [char] (10) COLLATE Arabic_CI_AS NULL, [mab_aval] [numeric] (18, 0) NULL, [mab_too] [numeric] (18, 0) NULL, [mab_N] [numeric] (18, 0) NULL, [Data_tahvileM] [char] (10) COLLATE Arabic_CI_AS NOT NULL, [Data_tahvileD] [char] (10) COLLATE Arabic_CI_AS NULL, [takhir_M] [nchar] (10) COLLATE Arabic_CI_AS NULL, [takhir_NM] [nchar] (10) COLLATE Arabic_CI_AS NULL, [Mtazmin_P] [numeric] (18, 0) NULL, [Mtazmin_T] [numeric] (18, 0) NULL, [Ttazmin_P] [nchar] (10) COLLATE Arabic_CI_AS NULL, [Ttazmin_T] [nchar] (10) COLLATE Arabic_CI_AS NULL, [karshenas] [nvarchar] (300) COLLATE Arabic_CI_AS NULL, [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_a] DEFAULT ((0)), [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_sh] DEFAULT ((0)), [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_b] DEFAULT ((0)), [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_da] DEFAULT ((0)), [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_dy] DEFAULT ((0)), [code_g] [int] NOT NULL, [code_k] [int] NOT NULL, [code_m] [int] NOT NULL, [code_t] [int] NOT NULL, [code_t2] [int] NOT NULL, [code_groh] [int] NOT NULL CONSTRAINT [DF_Gharadad_code_groh] DEFAULT ((0)), [code_zirgroh] [int] NOT NULL, [sabt] [bit] NULL, [jari_pemankar] [nvarchar] (50) COLLATE Arabic_CI_AS NULL ) ALTER TABLE [dbo].[Gharadad] ADD CONSTRAINT [PK_Gharadad] PRIMARY KEY CLUSTERED  ([salmali], [Id], [code_a], [code_sh], [code_b], [code_da], [code_dy])
GO
CREATE TABLE [dbo].[Gharadad_sorat] ( [salmali] [int] NOT NULL, [id] [int] NOT NULL, [r] [int] NOT NULL, [sanad] [nchar] (10) COLLATE Arabic_CI_AS NULL, [date_sanad] [nchar] (10) COLLATE Arabic_CI_AS NULL, [mab_sorat] [decimal] (18, 0) NULL, [tadil] [decimal] (18, 0) NULL, [zararzeyan] [decimal] (18, 0) NOT NULL, [pishpardakht] [decimal] (18, 0) NULL, [alalhesab] [decimal] (18, 0) NULL, [maliat] [decimal] (18, 0) NULL, [mafasa] [decimal] (18, 0) NULL, [bimeh] [decimal] (18, 0) NULL, [hosneanjam] [decimal] (18, 0) NULL, [arzeshafzodeh] [decimal] (18, 0) NULL, [kosorat] [decimal] (18, 0) NULL, [hesabpardakhti] [decimal] (18, 0) NULL, [mab_khales] [decimal] (18, 0) NULL, [sharh] [nvarchar] (500) COLLATE Arabic_CI_AS NULL, [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_a] DEFAULT ((0)), [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_sh] DEFAULT ((0)), [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_b] DEFAULT ((0)), [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_da] DEFAULT ((0)), [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_dy] DEFAULT ((0)), [sabt] [bit] NULL ) ALTER TABLE [dbo].[Gharadad_sorat] ADD CONSTRAINT [PK_Gharadad_sorat] PRIMARY KEY CLUSTERED  ([salmali], [id], [r], [code_a], [code_sh], [code_b], [code_da], [code_dy])
GO
CREATE TABLE [dbo].[sanad2markazhazines](	[salmali] [int] NOT NULL,	[code_s] [int] NOT NULL,	[r] [int] NOT NULL,	[code_a] [char](10) NOT NULL,	[code_sh] [char](10) NOT NULL,	[code_b] [char](10) NOT NULL,	[code_da] [char](10) NOT NULL,	[code_dy] [char](10) NOT NULL,	[code_goroh] [int] NOT NULL,	[code_zirgoroh] [int] NOT NULL,	[mab] [numeric](21, 0) NULL,	[code_m1] [int] NOT NULL DEFAULT ((0)),	[code_m2] [int] NOT NULL DEFAULT ((0)),	[code_m3] [int] NOT NULL DEFAULT ((0)),CONSTRAINT [PK_sanad2markazhazines] PRIMARY KEY CLUSTERED (	[salmali] ASC,	[code_s] ASC,	[r] ASC,	[code_a] ASC,	[code_sh] ASC,	[code_b] ASC,	[code_da] ASC,	[code_dy] ASC,	[code_goroh] ASC,	[code_zirgoroh] ASC,	[code_m1] ASC,	[code_m2] ASC,	[code_m3] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]
GO

CREATE TABLE [dbo].[SoratAglam1] (
    [arzieshafodeh] bit NULL,
    [salmali] int NULL,
    [code_s] int NULL,
    [date_s] nvarchar(10) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_h] nvarchar(50) NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [id_moshtari] numeric(18, 0) NULL,
    [noe_kala] nvarchar(255) NULL,
    [noe_moamele] nvarchar(255) NULL,
    [nam_moshtari] nvarchar(255) NULL,
    [gv] int NULL,
    [zv] int NULL,
    [mv1] int NULL,
    [mv2] int NULL,
    [mv3] int NULL,
    [IdSanad] int NULL DEFAULT ((0)),
    [id] int IDENTITY(1,1) NOT NULL,
    [SumMAb] numeric(18, 0) NULL DEFAULT ((0)),
    [shomare] numeric(18, 0) NULL DEFAULT ((0)),
    [RSanad] int NULL DEFAULT ((0)),
    [code_gd] int NULL,
    [code_kd] int NULL,
    [code_md] int NULL,
    [code_td] int NULL,
    [code_t2d] int NULL,
    [code_goroh_d] int NULL,
    [code_zirgoroh_d] int NULL
)
GO

CREATE TABLE [dbo].[SoratAglam2] (
    [salmali] int NULL,
    [code_s] int NULL,
    [r] int NULL,
    [code_h] nvarchar(50) NULL,
    [code_g] int NULL DEFAULT ((0)),
    [code_k] int NULL DEFAULT ((0)),
    [code_m] int NULL DEFAULT ((0)),
    [code_t] int NULL DEFAULT ((0)),
    [code_mh] nvarchar(50) NULL,
    [sharh_articl] nvarchar(500) NULL,
    [mab_bad] numeric(18, 0) NULL,
    [code_h_m] nvarchar(50) NULL,
    [name_h_m] nvarchar(200) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_t2] int NULL DEFAULT ((0)),
    [code_goroh] int NULL DEFAULT ((0)),
    [code_zirgoroh] int NULL DEFAULT ((0)),
    [tadad] numeric(18, 0) NULL DEFAULT ((0)),
    [NameKala] nvarchar(200) NULL,
    [VahedKala] nvarchar(50) NULL,
    [code_hP] nvarchar(50) NULL,
    [code_gP] int NULL DEFAULT ((0)),
    [code_kP] int NULL DEFAULT ((0)),
    [code_mP] int NULL DEFAULT ((0)),
    [code_tP] int NULL DEFAULT ((0)),
    [code_t2P] int NULL DEFAULT ((0)),
    [date_s] nvarchar(10) NULL,
    [gv] int NULL DEFAULT ((0)),
    [zv] int NULL DEFAULT ((0)),
    [mv1] int NULL DEFAULT ((0)),
    [mv2] int NULL DEFAULT ((0)),
    [mv3] int NULL DEFAULT ((0)),
    [id_moshtari] numeric(18, 0) NULL DEFAULT ((0)),
    [Takhfif] numeric(15, 2) NULL DEFAULT ((0)),
    [code_ssanad] int NULL DEFAULT ((0)),
    [Entekhab] bit NULL DEFAULT ((0)),
    [mab_khales] numeric(15, 2) NULL DEFAULT ((0)),
    [mab_arzesh] numeric(15, 2) NULL DEFAULT ((0)),
    [mab_pardakht] numeric(15, 2) NULL DEFAULT ((0)),
    [noe_kala] nvarchar(255) NULL,
    [noe_moamele] nvarchar(255) NULL,
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [RSanad] int NULL DEFAULT ((0))
)
GO

-- Taxpayer-terminal revenue sheets (Form_DaramadTax): the same shape as SoratAglam1/2, plus the
-- settlement method, contract number and edit count the form writes on the header.
CREATE TABLE [dbo].[DaramadTax1] (
    [arzieshafodeh] bit NULL,
    [salmali] int NULL,
    [code_s] int NULL,
    [date_s] nvarchar(10) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_h] nvarchar(50) NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [id_moshtari] numeric(18, 0) NULL,
    [noe_kala] nvarchar(255) NULL,
    [noe_moamele] nvarchar(255) NULL,
    [nam_moshtari] nvarchar(255) NULL,
    [gv] int NULL,
    [zv] int NULL,
    [mv1] int NULL,
    [mv2] int NULL,
    [mv3] int NULL,
    [IdSanad] int NULL DEFAULT ((0)),
    [id] int IDENTITY(1,1) NOT NULL,
    [SumMAb] numeric(18, 0) NULL DEFAULT ((0)),
    [shomare] numeric(18, 0) NULL DEFAULT ((0)),
    [RSanad] int NULL DEFAULT ((0)),
    [RavwshTasviya] int NULL,
    [ShGarardad] nvarchar(50) NULL,
    [ShenaseM] nvarchar(50) NOT NULL DEFAULT(''),
    [VaziyatM] nvarchar(50) NOT NULL DEFAULT(''),
    [DateSabtM] nvarchar(10) NOT NULL DEFAULT(''),
    [ErsalDastiM] bit NOT NULL DEFAULT(0),
    [ErrorM] nvarchar(max) NOT NULL DEFAULT(''),
    [KarbarM] nvarchar(max) NOT NULL DEFAULT(''),
    [DateTSabtM] nvarchar(10) NOT NULL DEFAULT(''),
    [TaxId] nvarchar(50) NOT NULL DEFAULT(''),
    [TaxIdTemp] nvarchar(50) NOT NULL DEFAULT(''),
    [NumberEdit] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[DaramadTax2] (
    [salmali] int NULL,
    [code_s] int NULL,
    [r] int NULL,
    [code_h] nvarchar(50) NULL,
    [code_g] int NULL DEFAULT ((0)),
    [code_k] int NULL DEFAULT ((0)),
    [code_m] int NULL DEFAULT ((0)),
    [code_t] int NULL DEFAULT ((0)),
    [code_mh] nvarchar(50) NULL,
    [sharh_articl] nvarchar(500) NULL,
    [mab_bad] numeric(18, 0) NULL,
    [code_h_m] nvarchar(50) NULL,
    [name_h_m] nvarchar(200) NULL,
    [code_a] nvarchar(50) NULL,
    [code_sh] nvarchar(50) NULL,
    [code_b] nvarchar(50) NULL,
    [code_da] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_t2] int NULL DEFAULT ((0)),
    [code_goroh] int NULL DEFAULT ((0)),
    [code_zirgoroh] int NULL DEFAULT ((0)),
    [tadad] numeric(18, 0) NULL DEFAULT ((0)),
    [NameKala] nvarchar(200) NULL,
    [VahedKala] nvarchar(50) NULL,
    [code_hP] nvarchar(50) NULL,
    [code_gP] int NULL DEFAULT ((0)),
    [code_kP] int NULL DEFAULT ((0)),
    [code_mP] int NULL DEFAULT ((0)),
    [code_tP] int NULL DEFAULT ((0)),
    [code_t2P] int NULL DEFAULT ((0)),
    [date_s] nvarchar(10) NULL,
    [gv] int NULL DEFAULT ((0)),
    [zv] int NULL DEFAULT ((0)),
    [mv1] int NULL DEFAULT ((0)),
    [mv2] int NULL DEFAULT ((0)),
    [mv3] int NULL DEFAULT ((0)),
    [id_moshtari] numeric(18, 0) NULL DEFAULT ((0)),
    [Takhfif] numeric(15, 2) NULL DEFAULT ((0)),
    [code_ssanad] int NULL DEFAULT ((0)),
    [Entekhab] bit NULL DEFAULT ((0)),
    [mab_khales] numeric(15, 2) NULL DEFAULT ((0)),
    [mab_arzesh] numeric(15, 2) NULL DEFAULT ((0)),
    [mab_pardakht] numeric(15, 2) NULL DEFAULT ((0)),
    [noe_kala] nvarchar(255) NULL,
    [noe_moamele] nvarchar(255) NULL,
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [RSanad] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[soratVazyat1] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_s] int NULL,
    [date_s] char(10) NULL,
    [IdSanad] int NULL,
    [RSanad] int NULL,
    [sharh] nvarchar(500) NULL,
    [code_h] char(20) NULL,
    [noe_kala] nvarchar(255) NULL,
    [noe_moamele] nvarchar(255) NULL,
    [mab_peyman] int NULL,
    [id] int NULL
)
GO

CREATE TABLE [dbo].[soratVazyat2] (
    [salmali] int NULL,
    [code_s] int NULL,
    [r] int NULL,
    [code_h] char(20) NULL,
    [code_g] int NULL DEFAULT ((0)),
    [code_k] int NULL DEFAULT ((0)),
    [code_m] int NULL DEFAULT ((0)),
    [code_t] int NULL DEFAULT ((0)),
    [code_mh] int NULL DEFAULT ((0)),
    [sharh_articl] nvarchar(500) NULL,
    [mab_bad] numeric(15, 2) NULL,
    [code_h_m] char(20) NULL,
    [name_h_m] char(100) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_t2] int NULL DEFAULT ((0)),
    [code_goroh] int NULL DEFAULT ((0)),
    [code_zirgoroh] int NULL DEFAULT ((0)),
    [tadad] float NULL DEFAULT ((0)),
    [NameKala] nvarchar(max) NULL,
    [VahedKala] nvarchar(200) NULL,
    [code_hP] nvarchar(50) NULL,
    [code_gP] int NULL DEFAULT ((0)),
    [code_kP] int NULL DEFAULT ((0)),
    [code_mP] int NULL DEFAULT ((0)),
    [code_tP] int NULL DEFAULT ((0)),
    [code_t2P] int NULL DEFAULT ((0)),
    [date_s] char(10) NULL,
    [Entekhab] bit NULL DEFAULT ((0)),
    [RSanad] int NULL DEFAULT ((0)),
    [code_ssanad] int NULL DEFAULT ((0)),
    [mab_bes] numeric(18, 0) NULL DEFAULT ((0)),
    [noe_hesab] nvarchar(50) NULL,
    [darsad] float NULL DEFAULT ((0)),
    [tozih] nvarchar(500) NULL,
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0))
)
GO

-- Allocations (Form_Kh_Takhsis1): header and lines.
CREATE TABLE [dbo].[Takhsis1] (
    [salmali] int NULL,
    [code_d] int NULL,
    [Mah] int NULL,
    [date] nvarchar(10) NULL,
    [sharh] nvarchar(500) NULL,
    [sanad] int NULL DEFAULT ((0)),
    [falag] nvarchar(50) NULL DEFAULT ('0'),
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[Takhsis2] (
    [salmali] int NULL,
    [code_d] int NULL,
    [r] int NULL,
    [Noe] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [code_mh] int NULL DEFAULT ((0)),
    [name_hh] nvarchar(500) NULL,
    [mab1] numeric(18, 0) NULL DEFAULT ((0)),
    [mab2] numeric(18, 0) NULL DEFAULT ((0)),
    [code_g] int NULL DEFAULT ((0)),
    [code_k] int NULL DEFAULT ((0)),
    [code_m] int NULL DEFAULT ((0)),
    [code_t] int NULL DEFAULT ((0)),
    [code_t2] int NULL DEFAULT ((0)),
    [code_goroh] int NULL DEFAULT ((0)),
    [code_zirgoroh] int NULL DEFAULT ((0)),
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [code_gb] int NULL DEFAULT ((0)),
    [code_kb] int NULL DEFAULT ((0)),
    [code_mb] int NULL DEFAULT ((0)),
    [code_tb] int NULL DEFAULT ((0)),
    [code_t2b] int NULL DEFAULT ((0)),
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

-- Bravara's audit trail (ClsFunction.Amalkard's insert; calriro deletes a village's rows by code_dy).
CREATE TABLE [dbo].[Table_Amalkard] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [IdKarbar] nvarchar(50) NULL,
    [Tarikh] nvarchar(10) NULL,
    [Saat] nvarchar(20) NULL,
    [Amal] nvarchar(100) NULL,
    [NameSystem] nvarchar(100) NULL,
    [NameForm] nvarchar(200) NULL,
    [Sharh] nvarchar(max) NULL,
    [Sharh2] nvarchar(max) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[Table_AR_Am_Arse] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [CodeZaribHa] nvarchar(50) NULL,
    [DateEjra] nvarchar(10) NULL,
    [DateEtebar] nvarchar(10) NULL,
    [flag] bit NULL DEFAULT ((0)),
    [DateSodur] nvarchar(10) NULL,
    [name] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [Khosusiat] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[Table_AR_Am_Arse_Daftarche] (
    [CodeArzesh] bigint NULL,
    [CodeZirBlok] nvarchar(50) NULL,
    [CodeBlok] nvarchar(50) NULL,
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [Mablagh] numeric(18, 0) NULL,
    [flag] bit NULL,
    [sharh] nvarchar(500) NULL
)
GO

CREATE TABLE [dbo].[Table_AR_Am_Arse_Darsad] (
    [name] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [flag] bit NULL,
    [Khosusiat] int NULL
)
GO

CREATE TABLE [dbo].[Table_AR_Am_Arse_Darsad_Zarib] (
    [Azmetrajh] nvarchar(50) NULL,
    [Tametrajh] nvarchar(50) NULL,
    [Darsad] decimal(18, 2) NULL,
    [sharh] nvarchar(500) NULL,
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [CodeList] nvarchar(50) NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[Table_AR_Am_Ayan] (
    [id] int NULL,
    [name] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [DateSodur] nvarchar(10) NULL,
    [DateEjra] nvarchar(10) NULL,
    [DateEtebar] nvarchar(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [flag] bit NULL,
    [Khosusiat] int NULL
)
GO

CREATE TABLE [dbo].[Table_AR_Am_Ayan_Daftarche] (
    [CodeArzesh] bigint NULL,
    [NoeSakhteman] bigint NULL,
    [Mablagh] numeric(18, 0) NULL,
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[Table_AR_Avaledore] (
    [name] int NULL,
    [LastName] int NULL,
    [Avarez] smallint NULL,
    [code_dy] nvarchar(50) NULL,
    [id] int NULL,
    [SharheDarftar4] nvarchar(500) NULL,
    [Talab] numeric(18, 0) NULL,
    [DateDaryaft] nvarchar(10) NULL,
    [ShomareFish] nvarchar(50) NULL,
    [SharheDarftar1] nvarchar(500) NULL,
    [DateKolli] nvarchar(10) NULL,
    [SharheDarftar2] nvarchar(500) NULL,
    [Bedehi] numeric(18, 0) NULL,
    [SharheDarftar3] nvarchar(500) NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[Table_AR_Blok] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [Shomal] nvarchar(50) NULL,
    [Jonub] nvarchar(50) NULL,
    [Sharg] nvarchar(50) NULL,
    [Gharb] nvarchar(50) NULL,
    [Gheyrefaal] nvarchar(50) NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[Table_AR_M_Avarez] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [NoeMablagh] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [IdHesab] int NULL,
    [flag] bit NULL,
    [Khosusiat] int NULL
)
GO

CREATE TABLE [dbo].[Table_AR_M_Avarez_Formul] (
    [CodeAvarezNahve] nvarchar(50) NULL,
    [CodeAvarez] nvarchar(50) NULL,
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [FormulEn] nvarchar(max) NULL,
    [flag] bit NULL,
    [FormulFa] nvarchar(max) NULL
)
GO

CREATE TABLE [dbo].[Table_AR_M_Avarez_nahvemohasebe] (
    [DateSodur] nvarchar(10) NULL,
    [DateEjra] nvarchar(10) NULL,
    [DateEtebar] nvarchar(10) NULL,
    [MabnayeMohasebe] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [CodeAvarez] nvarchar(50) NULL,
    [id] int NULL,
    [sharh] nvarchar(500) NULL,
    [Mablagh] numeric(18, 0) NULL,
    [UsingInMohasebe] int NULL,
    [Khosusiat] int NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[Table_AR_Mohasebe] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [IdSalMali] int NULL,
    [IdAvarez] numeric(18, 0) NULL,
    [DateMohasebe] nvarchar(10) NULL,
    [Mohlat] nvarchar(50) NULL,
    [AzDate] nvarchar(10) NULL,
    [TaDate] nvarchar(10) NULL,
    [Message] nvarchar(50) NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[Table_AR_Mohasebe_ZirList] (
    [MablaghAvarez] numeric(18, 0) NULL DEFAULT ((0)),
    [Moavaghe] nvarchar(50) NULL DEFAULT ((0)),
    [Takhfif] numeric(15, 2) NULL DEFAULT ((0)),
    [BedehiGabli] numeric(18, 0) NULL DEFAULT ((0)),
    [TalabGabli] numeric(18, 0) NULL DEFAULT ((0)),
    [IdAfrad] int NULL,
    [IdKanevar] int NULL,
    [code_dy] nvarchar(50) NULL,
    [IdMohasebe] int NULL,
    [Id] int IDENTITY(1,1) NOT NULL,
    [CodeAmOm] nvarchar(50) NULL,
    [CodeAmKh] nvarchar(50) NULL,
    [CodeZamin] int NULL,
    [flag] bit NULL,
    [IdGabz] int NULL,
    [SharheDaftarAvarez] nvarchar(500) NULL,
    [Address] nvarchar(500) NULL,
    [DateDaryaft] nvarchar(10) NULL,
    [FishDaryaft] nvarchar(50) NULL,
    [SharheDaftareDaryaft] nvarchar(500) NULL,
    [IdSalMali] int NULL
)
GO

CREATE TABLE [dbo].[Table_AR_ZirBlok] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [Gheyrefaal] nvarchar(50) NULL,
    [flag] bit NULL,
    [CodeBoluk] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[Table_Avarez_AmelName] (
    [id] int NULL,
    [CodeForm] nvarchar(50) NULL,
    [AmelName] nvarchar(200) NULL,
    [ParameterName] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[Table_Avarez_FormName] (
    [id] int NULL,
    [NameForm] nvarchar(200) NULL
)
GO

-- The forms whose factors a levy formula takes (Frm_AR_M_Avarez_Formol lists them; ClassCreatData adds
-- form 8 and the factors of forms 3, 5 and 8): land value (P) and the property's fence length (L) and
-- building area (M).
INSERT INTO [dbo].[Table_Avarez_FormName] ([id], [NameForm]) VALUES (3, N'ارزش معاملاتی اراضی')
INSERT INTO [dbo].[Table_Avarez_FormName] ([id], [NameForm]) VALUES (5, N'مشخصات ملک')
GO

CREATE TABLE [dbo].[Table_EP_Tarif] (
    [id] int NULL,
    [FormName] nvarchar(200) NULL,
    [code_dy] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [flag] bit NULL,
    [Gheyrefaal] bit NULL
)
GO

-- Bravara's coefficient tables and their view, which ClassCreatData ALTERs (code_dy, NoeAvarez, the
-- view's last shape) before its own CREATE runs, so they stand here before it: Table_ER_ZarayebList as
-- its CREATE (the upgrade adds Active, then seeds the levy kinds by position), the others as the upgrade
-- leaves them, with the Flag the coefficient form locks rows by.
CREATE TABLE [dbo].[Table_ER_ZarayebList] (
    [Id] smallint NOT NULL PRIMARY KEY,
    [Noe] smallint NULL,
    [Name] nvarchar(200) NULL,
    [Sharh] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[Table_ER_Zarayeb] (
    [IdZ] smallint NOT NULL,
    [Id] smallint NOT NULL,
    [NoeGroh] smallint NULL,
    [Darsad] decimal(18, 2) NULL,
    [DateAs] nchar(10) NULL,
    [DateTa] nchar(10) NULL,
    [Shath] nvarchar(200) NULL,
    [code_dy] nvarchar(50) NULL,
    [NoeAvarez] nvarchar(50) NOT NULL DEFAULT ('0'),
    [Flag] bit NULL DEFAULT ((0)),
    PRIMARY KEY ([IdZ], [Id])
)
GO

CREATE TABLE [dbo].[Table_ER_ZarayebListElhagBeRosta] ([IdZ] smallint NOT NULL, [Id] smallint NOT NULL, [TDateAsA] nchar(10) NULL, [TDateTaA] nchar(10) NULL,
    [TMetrashAs] decimal(18, 2) NULL, [TMetrashTa] decimal(18, 2) NULL, [TZarib] numeric(18, 2) NULL, [TSharhA] nvarchar(200) NULL, [code_dy] nvarchar(50) NULL)
GO

CREATE TABLE [dbo].[Table_ER_ZarayebListGathderakht] ([IdZ] smallint NOT NULL, [Id] smallint NOT NULL, [TDateAsA] nchar(10) NULL, [TDateTaA] nchar(10) NULL,
    [TMOhitBAs] decimal(6, 0) NULL, [TMOhitBTa] numeric(6, 0) NULL, [TMabAsle] decimal(15, 0) NULL, [TMabJarime] numeric(15, 0) NULL, [TSharhGderakht] nvarchar(200) NULL, [code_dy] nvarchar(50) NULL)
GO

CREATE TABLE [dbo].[Table_ER_ZarayebListhafari] ([IdZ] smallint NOT NULL, [Id] smallint NOT NULL, [Noe] smallint NOT NULL, [TDateAsA] nchar(10) NULL, [TDateTaA] nchar(10) NULL,
    [TMabMetr] decimal(12, 0) NULL, [TSharhhafari] nvarchar(200) NULL, [code_dy] nvarchar(50) NULL)
GO

CREATE TABLE [dbo].[Table_ER_ZarayebListMashagel] ([IdZ] smallint NOT NULL, [Id] smallint NOT NULL, [TDateAsA] nchar(10) NULL, [TDateTaA] nchar(10) NULL,
    [TZarib] numeric(18, 2) NULL, [TSharhA] nvarchar(200) NULL, [code_dy] nvarchar(50) NULL)
GO

CREATE TABLE [dbo].[Table_ER_ZarayebListTafkikarse] ([IdZ] smallint NOT NULL, [Id] smallint NOT NULL, [Noe] smallint NOT NULL, [TDateAsA] nchar(10) NULL, [TDateTaA] nchar(10) NULL,
    [TMetrazAs] decimal(6, 0) NULL, [TMetrazTa] numeric(6, 0) NULL, [TDarsadTafkikarse] numeric(3, 2) NULL, [TSharhTafkikarse] nvarchar(200) NULL, [code_dy] nvarchar(50) NULL)
GO

CREATE VIEW [dbo].[Table_ER_ZarayebShow] AS SELECT dbo.Table_ER_Zarayeb.IdZ, dbo.Table_ER_Zarayeb.Id, dbo.Table_ER_ZarayebList.Noe, dbo.Table_ER_Zarayeb.NoeGroh, dbo.Table_ER_Zarayeb.Darsad,
    dbo.Table_ER_Zarayeb.DateAs, dbo.Table_ER_Zarayeb.DateTa, dbo.Table_ER_Zarayeb.NoeAvarez, dbo.Table_ER_Zarayeb.code_dy
FROM dbo.Table_ER_ZarayebList INNER JOIN dbo.Table_ER_Zarayeb ON dbo.Table_ER_ZarayebList.Id = dbo.Table_ER_Zarayeb.IdZ
GO

-- Bravara's registers that ClassCreatData creates only on a database that never had them (its CREATE
-- is rejected where the table exists): held here as Bravara's upgrade leaves them (its CREATE, then its
-- ALTERs), with the further columns its forms write and read (Flag, the row lock each edit form sets;
-- KarbariQ, which Frm_AR_Am_Arse_Darsad1 filters on). Table_ER_ZaribTadilSayer is left to
-- ClassCreatData: it seeds it with INSERT ... SELECT by position, which holds only for the columns its
-- CREATE gives it.
CREATE TABLE [dbo].[H_Table_ParvaneForm] (
    [code_dy] nvarchar(50) NOT NULL,
    [NameForm] nvarchar(200) NOT NULL,
    [CodeMeli] nvarchar(10) NOT NULL,
    [Id] numeric(18, 0) NOT NULL,
    [Date] nvarchar(10) NULL,
    [Idkhanevar] int NULL,
    [IdShakh] int NULL,
    [IdZamin] int NULL,
    [NameShakhs] nvarchar(50) NULL,
    [FamiliShakhs] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [FileWord] image NULL,
    [Noe] int NOT NULL DEFAULT ((0)),
    [Flag] bit NULL DEFAULT ((0)),
    CONSTRAINT [PK_H_Table_ParvaneForm] PRIMARY KEY CLUSTERED ([code_dy], [NameForm], [Id])
)
GO

CREATE TABLE [dbo].[Table_AR_MohasebeFardi] (
    [code_dy] nvarchar(50) NOT NULL,
    [Id] numeric(18, 0) NOT NULL,
    [CodeKhanevar] int NULL,
    [IdShaksh] int NULL,
    [NameShaksh] nvarchar(200) NULL,
    [Avarez] smallint NULL,
    [Noe] smallint NULL,
    [NoeSayer] smallint NULL,
    [ToleHesar] numeric(6, 0) NULL,
    [DateAvarez] nvarchar(10) NULL,
    [Sharh] nvarchar(200) NULL,
    [Mab] numeric(18, 0) NULL,
    [ZaribAvarez] nvarchar(50) NOT NULL DEFAULT ('0'),
    [DarsadTakhpiph] decimal(6, 2) NOT NULL DEFAULT ((0)),
    [Takhpiph] numeric(25, 0) NOT NULL DEFAULT ((0)),
    [Dasti] bit NOT NULL DEFAULT ((0)),
    [Zavabet] smallint NOT NULL DEFAULT ((0)),
    [NoePisamagi] smallint NOT NULL DEFAULT ((0)),
    [ZavabetP] smallint NOT NULL DEFAULT ((0)),
    [ToleHesarP] decimal(6, 2) NOT NULL DEFAULT ((0)),
    [MabP] numeric(18, 0) NOT NULL DEFAULT ((0)),
    [MohatPay] nvarchar(10) NOT NULL DEFAULT (''),
    [Shart_T] nvarchar(50) NULL,
    [Flag] bit NULL DEFAULT ((0)),
    CONSTRAINT [PK_Table_AR_MohasebeFardi] PRIMARY KEY CLUSTERED ([code_dy], [Id])
)
GO

CREATE TABLE [dbo].[Table_ER_ArzeshMamelat] (
    [Id] smallint NOT NULL,
    [GrohRosta] smallint NULL,
    [Noe] smallint NULL,
    [Name] nvarchar(200) NULL,
    [Sharh] nvarchar(200) NULL,
    [Mab] decimal(18, 0) NULL,
    [DateAs] nvarchar(10) NULL,
    [DateTa] nvarchar(10) NULL,
    [TAsArzMabar] int NOT NULL DEFAULT ((0)),
    [TTaArzMabar] int NOT NULL DEFAULT ((0)),
    [TZaArzMabar] numeric(18, 2) NOT NULL DEFAULT ((0)),
    [TAsArzMabar2] int NOT NULL DEFAULT ((0)),
    [TTaArzMabar2] int NOT NULL DEFAULT ((0)),
    [TZaArzMabar2] numeric(18, 2) NOT NULL DEFAULT ((0)),
    [code_dy] nvarchar(50) NOT NULL DEFAULT (''),
    [Flag] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[Table_ER_ZarayebParvaneQ] (
    [IdZ] smallint NOT NULL,
    [Id] smallint NOT NULL,
    [Karbari] smallint NULL,
    [Tabage] nvarchar(100) NULL,
    [DateAs] nvarchar(10) NULL,
    [DateTa] nvarchar(10) NULL,
    [Darsad] numeric(5, 2) NULL,
    [Zarib] numeric(5, 2) NULL,
    [ArzeMabarAz] numeric(5, 2) NULL,
    [ArzeMabarTa] numeric(5, 2) NULL,
    [Sharh] nvarchar(500) NULL,
    [code_dy] nvarchar(50) NOT NULL DEFAULT (''),
    [KarbariQ] smallint NULL,
    CONSTRAINT [PK_Table_ER_ZarayebParvaneQ] PRIMARY KEY CLUSTERED ([IdZ], [Id])
)
GO

CREATE TABLE [dbo].[Table_ER_Adavat] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [noe] smallint NULL,
    [flag] bit NULL,
    [Gheyrefaal] nvarchar(50) NULL,
    [shomare] nvarchar(50) NULL,
    [DateSakht] nvarchar(10) NULL,
    [name] nvarchar(200) NULL,
    [Sukht] nvarchar(50) NULL,
    [LastName] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[Table_ER_Amaken_Kh] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [LastNameMalekM] nvarchar(200) NULL,
    [NameMalekM] nvarchar(200) NULL,
    [MasahatAyanZ] nvarchar(50) NULL,
    [LastNameMalek] nvarchar(200) NULL,
    [flag] bit NULL,
    [NoeZamin] nvarchar(50) NULL,
    [NoeSakhteman] bigint NULL,
    [Address] nvarchar(500) NULL
)
GO

CREATE TABLE [dbo].[Table_ER_Amaken_Om] (
    [LastNameMalek] nvarchar(200) NULL,
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [LastNameMasul] nvarchar(200) NULL,
    [NameMasul] nvarchar(200) NULL,
    [MasahatArseZ] nvarchar(50) NULL,
    [MasahatAyanZ] nvarchar(50) NULL,
    [parvaneDarad] int NULL,
    [flag] bit NULL,
    [NoeZamin] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL
)
GO

CREATE TABLE [dbo].[Table_ER_Khanevar] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [Saken] nvarchar(50) NULL,
    [Phone] nvarchar(50) NULL,
    [Khiaban] nvarchar(50) NULL,
    [Kuche] nvarchar(50) NULL,
    [Pelak] nvarchar(50) NULL,
    [CodePosti] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[Table_ER_Khanevar_Afrad] (
    [id] int NULL,
    [CodeMelli] nvarchar(50) NULL,
    [CodeKhanevar] int NULL,
    [code_dy] nvarchar(50) NULL,
    [DateTavallod] nvarchar(10) NULL,
    [Mobile] nvarchar(50) NULL,
    [Nesbat] nvarchar(50) NULL,
    [ShShenasname] nvarchar(200) NULL,
    [Tahsilat] nvarchar(50) NULL,
    [Jensiat] nvarchar(50) NULL,
    [SerialShenasname] nvarchar(200) NULL,
    [Reshteyetahsili] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [NamePedar] nvarchar(200) NULL,
    [Shoghl] nvarchar(50) NULL,
    [LastName] nvarchar(200) NULL,
    [NameMadar] nvarchar(200) NULL,
    [VaziatTahol] nvarchar(50) NULL,
    [Fot] bit NULL,
    [DateFot] nvarchar(10) NULL,
    [Sarparast] bit NULL,
    [NameKol] nvarchar(200) NULL,
    [flag] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[Table_ER_Parvane] (
    [NoeSenf] nvarchar(50) NULL,
    [LastName] nvarchar(200) NULL,
    [name] nvarchar(200) NULL,
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [flag] bit NULL,
    [Gheyrefaal] nvarchar(50) NULL,
    [ShomareParvane] nvarchar(50) NULL,
    [Date] char(10) NULL
)
GO

CREATE TABLE [dbo].[Table_ER_Zamin] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [Masahat] decimal(18, 2) NULL,
    [Address] nvarchar(500) NULL,
    [Shomal] nvarchar(50) NULL,
    [Jonub] nvarchar(50) NULL,
    [Sharg] nvarchar(50) NULL,
    [Gharb] nvarchar(50) NULL,
    [NoeZamin] nvarchar(50) NULL,
    [Karbari] smallint NULL,
    [Chah] int NULL,
    [Sanad] nchar(10) NULL,
    [flag] bit NULL,
    [name] nvarchar(200) NULL,
    [LastName] nvarchar(200) NULL,
    [CodeBoluk] nvarchar(50) NULL,
    [CodeZirBoluk] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[Table_ER_Zamin_Chah] (
    [id] int NULL,
    [code_dy] nvarchar(50) NULL,
    [CodeZamin] nvarchar(50) NULL,
    [DateHafr] nvarchar(10) NULL,
    [DateHafrP] nvarchar(10) NULL,
    [Omg] nvarchar(50) NULL,
    [OmgP] nvarchar(50) NULL,
    [Makan] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [Gheyrefaal] nvarchar(50) NULL,
    [Parvane] nvarchar(50) NULL,
    [SharhP] nvarchar(500) NULL,
    [ShParvane] nvarchar(50) NULL,
    [PayanKar] numeric(18, 0) NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[Table_ER_Zamin_Sanad] (
    [id] int NULL,
    [CodeZamin] nvarchar(50) NULL,
    [code_dy] nvarchar(50) NULL,
    [NoeSanad] nvarchar(50) NULL,
    [NoeMalekiat] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [LastName] nvarchar(200) NULL,
    [name] nvarchar(200) NULL,
    [MizanMalekiat] numeric(18, 0) NULL,
    [MalekAsli] int NULL,
    [SharhMashai] nvarchar(500) NULL,
    [flag] bit NULL
)
GO

CREATE TABLE [dbo].[Table_ER_ZarayebParvane] (
    [id] int NULL,
    [Zavabet] smallint NULL,
    [IdZ] smallint NULL,
    [Karbari] smallint NULL,
    [DateAs] nvarchar(10) NULL,
    [DateTa] nvarchar(10) NULL,
    [sharh] nvarchar(500) NULL,
    [ZTH] int NULL,
    [ZTA] int NULL,
    [ZTD] int NULL,
    [ZPB] int NULL,
    [ZPS] int NULL,
    [GrohRosta] smallint NULL
)
GO

CREATE TABLE [dbo].[Table_P_zamayem] (
    [name] varbinary(max) NULL,
    [name_file] nvarchar(200) NULL,
    [id] int NULL,
    [format] char(10) NULL,
    [size] int NULL,
    [code_dy] nvarchar(50) NULL,
    [FrmName] nvarchar(50) NULL,
    [CodeRadif] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[tafsili_hasab] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [name_t] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [g_fahal] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [m_h] int NULL,
    [maheat_h] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [noe_vabaste] int NULL DEFAULT ((0)),
    [code_boje] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [NoeEtebar] nvarchar(50) NULL,
    [NoeMasraf] nvarchar(50) NULL,
    [Sagf] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[tafsili_hasab_a] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [name_t] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [g_fahal] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [m_h] int NULL,
    [maheat_h] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [noe_vabaste] int NULL DEFAULT ((0)),
    [code_boje] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [NoeEtebar] nvarchar(50) NULL,
    [NoeMasraf] nvarchar(50) NULL,
    [Sagf] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[tafsili_hasab2] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [name_t2] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [g_fahal] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [m_h] int NULL,
    [maheat_h] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [noe_vabaste] int NULL DEFAULT ((0)),
    [code_boje] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [NoeEtebar] nvarchar(50) NULL,
    [NoeMasraf] nvarchar(50) NULL,
    [Sagf] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[tafsili_hasab2_a] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [name_t2] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [g_fahal] nvarchar(50) NULL,
    [code_h] char(20) NULL,
    [m_h] int NULL,
    [maheat_h] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [noe_vabaste] int NULL DEFAULT ((0)),
    [code_boje] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [NoeEtebar] nvarchar(50) NULL,
    [NoeMasraf] nvarchar(50) NULL,
    [Sagf] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[transmission] (
    [Date] varbinary(max) NULL,
    [code_dy] nvarchar(50) NULL,
    [SalErsal] varbinary(max) NULL
)
GO

CREATE TABLE [dbo].[vorod] (
    [name] nvarchar(200) NULL,
    [ramze] nvarchar(50) NULL,
    [code] numeric(18, 0) NULL,
    [arm] image NULL,
    [shercat] nvarchar(50) NULL,
    [sal_mali] nvarchar(50) NULL,
    [anbar] nvarchar(50) NULL,
    [vahed] nvarchar(50) NULL,
    [kala] bit NULL,
    [hasab] nvarchar(50) NULL,
    [tarif_karbar] nvarchar(50) NULL,
    [takhir_ramz] nvarchar(50) NULL,
    [tahia_poshtiban] nvarchar(50) NULL,
    [bazyabi_poshtiban] nvarchar(50) NULL,
    [bazkardan_gofl] nvarchar(50) NULL,
    [gabz_riali] nvarchar(50) NULL,
    [havale_riali] nvarchar(50) NULL,
    [entagal_anbar] nvarchar(50) NULL,
    [gabz_amval] nvarchar(50) NULL,
    [havale_amval] nvarchar(50) NULL,
    [forosh_amval] nvarchar(50) NULL,
    [mojode_aval] nvarchar(50) NULL,
    [kardaks] nvarchar(50) NULL,
    [gozaresh_anbardari] nvarchar(50) NULL,
    [daftar_anbar] nvarchar(50) NULL,
    [daftar_amval] nvarchar(50) NULL,
    [mojode_a_d_a] nvarchar(50) NULL,
    [mojode_a_d_a_v] nvarchar(50) NULL,
    [entagalamval] nvarchar(50) NULL,
    [flag] bit NULL,
    [DarkhastKar] nvarchar(50) NULL,
    [DarKastKharid] nvarchar(50) NULL,
    [DarkhastKala] nvarchar(50) NULL,
    [d_s_kh] nvarchar(50) NULL,
    [sal] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[vosol_bargashti1] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [sharh] nvarchar(500) NULL,
    [vosol] bit NULL,
    [Bargashtsandog] bit NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_s] int NULL DEFAULT ((0)),
    [flag] bit NULL DEFAULT ((0)),
    [Sabt] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[vosol_bargashti2] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [id_chek] int NULL,
    [code_g_bank] nvarchar(50) NULL,
    [code_k_bank] nvarchar(50) NULL,
    [code_m_bank] nvarchar(50) NULL,
    [code_t_bank] nvarchar(50) NULL,
    [code_t2_bank] nvarchar(50) NULL,
    [code_g_bad] nvarchar(50) NULL,
    [code_k_bad] nvarchar(50) NULL,
    [code_m_bad] nvarchar(50) NULL,
    [code_t_bad] nvarchar(50) NULL,
    [code_t2_bad] nvarchar(50) NULL,
    [code_gv_bad] nvarchar(50) NULL,
    [code_zv_bad] nvarchar(50) NULL,
    [code_g_bas] nvarchar(50) NULL,
    [code_k_bas] nvarchar(50) NULL,
    [code_m_bas] nvarchar(50) NULL,
    [code_t_bas] nvarchar(50) NULL,
    [code_t2_bas] nvarchar(50) NULL,
    [code_gv_bas] nvarchar(50) NULL,
    [code_zv_bas] nvarchar(50) NULL,
    [vaziatgabi] nvarchar(50) NULL,
    [vaziat_farsi] nvarchar(50) NULL,
    [IdNagde] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[zamayem] (
    [IdKarbar] int NULL DEFAULT ((0)),
    [salmali] int NULL,
    [code_s] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [name_file] nvarchar(200) NULL,
    [id] int NULL,
    [format] char(10) NULL,
    [size] int NULL,
    [noe] smallint NULL DEFAULT ((0)),
    [DateSabt] nvarchar(10) NULL,
    [IdKarbarDel] int NULL DEFAULT ((0)),
    [dateDel] nvarchar(10) NULL,
    [Del] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[zirgroh_vabaste] (
    [salmali] int NULL,
    [code_m] int NULL,
    [name_m] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [gofl] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_groh] int NULL,
    [DateSabt] nvarchar(10) NULL,
    [Ersal] bit NULL DEFAULT ((0)),
    [code_boje] nvarchar(50) NULL,
    [code_m1] int NULL DEFAULT ((0)),
    [code_m2] int NULL DEFAULT ((0)),
    [code_m3] int NULL DEFAULT ((0)),
    [Sath] nvarchar(50) NULL,
    [adamchapgovahi] int NULL DEFAULT ((0)),
    [sarfnazar] nvarchar(50) NULL,
    [Darsadkhak] nvarchar(50) NULL,
    [PrintOragM] int NOT NULL DEFAULT(0)
)
GO

CREATE TABLE [dbo].[zirgroh_vabaste_Address] (
    [code_m1] int NULL,
    [code_m2] int NULL,
    [code_m3] int NULL,
    [salmali] int NULL,
    [code_groh] int NULL,
    [code_m] int NULL,
    [Ostan] nvarchar(50) NULL,
    [shahr] nvarchar(50) NULL,
    [code_posti] nvarchar(50) NULL,
    [tel] nvarchar(50) NULL,
    [email] nvarchar(50) NULL,
    [fax] nvarchar(50) NULL,
    [shomaretamas] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[zirgroh_vabasteashgas] (
    [salmali] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [r] int NULL,
    [code_m] int NULL,
    [code_groh] int NULL
)
GO

CREATE TABLE [dbo].[arzesh_seting] (
    [malyat] nvarchar(50) NULL,
    [Avarez] smallint NULL,
    [date_as] nvarchar(10) NULL,
    [date_ta] nvarchar(10) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code] numeric(18, 0) NULL,
    [Arzesh] bit NULL,
    [Takhfif] numeric(15, 2) NULL
)
GO

-- The current-expense credits of each account (budje_pishnahadi_hazinejariE, administrative): proposed,
-- approved and amended amounts, with the moein and tafsili accounts' codes and names.
CREATE VIEW [dbo].[budje_baravard_eatabarat_jari_show_edari] AS
SELECT b.salmali, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy, b.code_g, b.code_m, b.code_t,
       (SELECT TOP (1) m.code_h FROM dbo.moein_hasab AS m WHERE m.salmali = b.salmali AND m.code_g = b.code_g AND m.code_k = b.code_k AND m.code_m = b.code_m AND m.code_a = b.code_a AND m.code_sh = b.code_sh AND m.code_b = b.code_b AND m.code_da = b.code_da AND m.code_dy = b.code_dy) AS code_hm,
       (SELECT TOP (1) m.name_m FROM dbo.moein_hasab AS m WHERE m.salmali = b.salmali AND m.code_g = b.code_g AND m.code_k = b.code_k AND m.code_m = b.code_m AND m.code_a = b.code_a AND m.code_sh = b.code_sh AND m.code_b = b.code_b AND m.code_da = b.code_da AND m.code_dy = b.code_dy) AS name_m,
       (SELECT TOP (1) t.code_h FROM dbo.tafsili_hasab AS t WHERE t.salmali = b.salmali AND t.code_g = b.code_g AND t.code_k = b.code_k AND t.code_m = b.code_m AND t.code_t = b.code_t AND t.code_a = b.code_a AND t.code_sh = b.code_sh AND t.code_b = b.code_b AND t.code_da = b.code_da AND t.code_dy = b.code_dy) AS code_ht,
       (SELECT TOP (1) t.name_t FROM dbo.tafsili_hasab AS t WHERE t.salmali = b.salmali AND t.code_g = b.code_g AND t.code_k = b.code_k AND t.code_m = b.code_m AND t.code_t = b.code_t AND t.code_a = b.code_a AND t.code_sh = b.code_sh AND t.code_b = b.code_b AND t.code_da = b.code_da AND t.code_dy = b.code_dy) AS name_t,
       b.mab_pishnadi AS mab_pishnadi_e, b.mab_mosavab AS mab_mosavab_e, b.mab_motamem_p AS mab_motamem_p_e, b.mab_motamem AS mab_motamem_e, b.code_t2
FROM (SELECT salmali, code_a, code_sh, code_b, code_da, code_dy, code_g, code_k, code_m, code_t, code_t2, SUM(mab_pishnadi) AS mab_pishnadi, SUM(mab_mosavab) AS mab_mosavab,
             SUM(mab_motamem_p) AS mab_motamem_p, SUM(mab_motamem) AS mab_motamem
      FROM dbo.budje_pishnahadi_hazinejariE GROUP BY salmali, code_a, code_sh, code_b, code_da, code_dy, code_g, code_k, code_m, code_t, code_t2) AS b
GO

-- The current-expense credits of each account (budje_pishnahadi_hazinejari, the village): proposed,
-- approved and amended amounts, with the moein and tafsili accounts' codes and names.
CREATE VIEW [dbo].[budje_baravard_eatabarat_jari_show_rostaye] AS
SELECT b.salmali, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy, b.code_g, b.code_m, b.code_t,
       (SELECT TOP (1) m.code_h FROM dbo.moein_hasab AS m WHERE m.salmali = b.salmali AND m.code_g = b.code_g AND m.code_k = b.code_k AND m.code_m = b.code_m AND m.code_a = b.code_a AND m.code_sh = b.code_sh AND m.code_b = b.code_b AND m.code_da = b.code_da AND m.code_dy = b.code_dy) AS code_hm,
       (SELECT TOP (1) m.name_m FROM dbo.moein_hasab AS m WHERE m.salmali = b.salmali AND m.code_g = b.code_g AND m.code_k = b.code_k AND m.code_m = b.code_m AND m.code_a = b.code_a AND m.code_sh = b.code_sh AND m.code_b = b.code_b AND m.code_da = b.code_da AND m.code_dy = b.code_dy) AS name_m,
       (SELECT TOP (1) t.code_h FROM dbo.tafsili_hasab AS t WHERE t.salmali = b.salmali AND t.code_g = b.code_g AND t.code_k = b.code_k AND t.code_m = b.code_m AND t.code_t = b.code_t AND t.code_a = b.code_a AND t.code_sh = b.code_sh AND t.code_b = b.code_b AND t.code_da = b.code_da AND t.code_dy = b.code_dy) AS code_ht,
       (SELECT TOP (1) t.name_t FROM dbo.tafsili_hasab AS t WHERE t.salmali = b.salmali AND t.code_g = b.code_g AND t.code_k = b.code_k AND t.code_m = b.code_m AND t.code_t = b.code_t AND t.code_a = b.code_a AND t.code_sh = b.code_sh AND t.code_b = b.code_b AND t.code_da = b.code_da AND t.code_dy = b.code_dy) AS name_t,
       b.mab_pishnadi AS mab_pishnadi_r, b.mab_mosavab AS mab_mosavab_r, b.mab_motamem_p AS mab_motamem_p_r, b.mab_motamem AS mab_motamem_r, b.code_t2
FROM (SELECT salmali, code_a, code_sh, code_b, code_da, code_dy, code_g, code_k, code_m, code_t, code_t2, SUM(mab_pishnadi) AS mab_pishnadi, SUM(mab_mosavab) AS mab_mosavab,
             SUM(mab_motamem_p) AS mab_motamem_p, SUM(mab_motamem) AS mab_motamem
      FROM dbo.budje_pishnahadi_hazinejari GROUP BY salmali, code_a, code_sh, code_b, code_da, code_dy, code_g, code_k, code_m, code_t, code_t2) AS b
GO


CREATE TABLE [dbo].[d_erja_name] (
    [code_erja] nvarchar(50) NULL,
    [mohlat_agdam] nvarchar(50) NULL,
    [sharh_arja] nvarchar(500) NULL,
    [date_erja] nvarchar(10) NULL,
    [time_erja] nvarchar(50) NULL,
    [code_dore] nvarchar(50) NULL,
    [code_dabirkhane] nvarchar(50) NULL,
    [code_karbar] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[d_girandagan_namevarde] (
    [code_girande] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[d_kartable_namevarde] (
    [code_erjakonande] nvarchar(50) NULL,
    [code_dayaftkonande] nvarchar(50) NULL,
    [sh_sabt] int NULL,
    [code] numeric(18, 0) NULL,
    [id] int NULL,
    [noe] smallint NULL,
    [tayid] nvarchar(50) NULL,
    [moshahede] nvarchar(50) NULL,
    [code_dabirkhane] nvarchar(50) NULL,
    [code_dore] nvarchar(50) NULL,
    [noe_erja] nvarchar(50) NULL,
    [date_agdam] nvarchar(10) NULL,
    [zaman_agdam] nvarchar(50) NULL,
    [sharh_agdam] nvarchar(500) NULL,
    [shomare_pasokh] nvarchar(50) NULL,
    [Emza] int NULL,
    [code_erja] nvarchar(50) NULL,
    [NoeName] int NULL
)
GO

-- The secretariat's people inside and outside the organisation (Fensaro's
-- Frm_jadavele_paye_sazman: the columns its lists and saves name).
CREATE TABLE [dbo].[d_shakhs_daronsazmani] (
    [code_sh] char(10) NOT NULL,
    [name] nvarchar(100) NULL,
    [famili] nvarchar(100) NULL,
    [email] nvarchar(100) NULL,
    [tel] nvarchar(50) NULL,
    [onvan] nvarchar(100) NULL,
    [code_vahed] nvarchar(50) NULL,
    [g_fal] bit NOT NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[d_shakhs_boronsazmani] (
    [code_sh] char(10) NOT NULL,
    [noe] nvarchar(50) NULL,
    [moasese] nvarchar(200) NULL,
    [name] nvarchar(100) NULL,
    [onvan] nvarchar(100) NULL,
    [ertebat] nvarchar(100) NULL,
    [groh] nvarchar(100) NULL,
    [tel1] nvarchar(50) NULL,
    [tel2] nvarchar(50) NULL,
    [fax1] nvarchar(50) NULL,
    [fax2] nvarchar(50) NULL,
    [email] nvarchar(100) NULL,
    [address] nvarchar(500) NULL,
    [g_fal] bit NOT NULL DEFAULT ((0))
)
GO

-- The people inside the organisation with their full name (the letter views' name_k) and post.
CREATE VIEW [dbo].[d_shakhs_daronsazmani_show] AS
SELECT code_sh, name, famili, LTRIM(RTRIM(ISNULL(name, N'') + N' ' + ISNULL(famili, N''))) AS name_k,
       onvan, code_vahed, email, tel, g_fal
FROM dbo.d_shakhs_daronsazmani
GO

CREATE TABLE [dbo].[d_shakhse_daron_boron_sazmani] (
    [name_k] nvarchar(100) NULL,
    [noe_indax] nvarchar(50) NULL,
    [code_sh] char(10) NULL,
    [noe] smallint NULL
)
GO

CREATE TABLE [dbo].[d_vorod_show] (
    [code_p] nvarchar(20) NULL,
    [name_p] nvarchar(250) NULL,
    [name] nvarchar(200) NULL,
    [code] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[daryaftmaliprint] (
    [noe] smallint NULL,
    [code_d] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [mablag_chek] numeric(15, 0) NULL,
    [code_gv_daramad] int NULL,
    [code_zv_daramad] int NULL,
    [salmali] int NULL
)
GO

-- code_v1/code_v2: a dependent group and subgroup the user may not see (the ledgers filter on them).
CREATE TABLE [dbo].[DatstrasiHesab] (
    [code_k] int NULL,
    [IdKarbar] int NULL,
    [code_g] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_v1] int NULL,
    [code_v2] int NULL
)
GO

CREATE TABLE [dbo].[GimatGathe] (
    [IdGa] int NULL,
    [GimatGA] nvarchar(50) NULL,
    [IdGo] int NULL
)
GO

CREATE TABLE [dbo].[p_jadvale_peyvast] (
    [code_p] nvarchar(20) NULL,
    [code_makhfi] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL
)
GO

-- The work and pay items (name, noe) entered in each person's monthly information (p_Ev_Etelaate_Mahane).
CREATE VIEW [dbo].[p_karkad_in_etalaat_mahane] AS
SELECT e.name AS name_amalkar, e.noe, e.code_estakhdam, e.code_a, e.code_sh, e.code_b, e.code_da, e.code_dy, e.sal_jari, e.mah_jari, e.code_p
FROM dbo.p_Ev_Etelaate_Mahane AS e
GO

-- The employment types each work item (p_av_karkard_khososiat) is defined for.
CREATE VIEW [dbo].[p_karkard_estekhdam_show] AS
SELECT DISTINCT b.code_estekhdam,
       (SELECT TOP (1) e.noe_estekhdam FROM dbo.p_estekhdam AS e WHERE e.code_estekhdam = b.code_estekhdam AND e.code_a = b.code_a AND e.code_sh = b.code_sh AND e.code_b = b.code_b AND e.code_da = b.code_da AND e.code_dy = b.code_dy) AS noe_estekhdam,
       b.name_karkard, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy
FROM dbo.p_av_karkard_khososiat AS b
GO

-- The latest issue (year, month) of each name_Eydi per employment type in p_av_Eydi_khososiat, with its code (code_makhfi).
CREATE VIEW [dbo].[p_max_sal_sodereydi] AS
SELECT DISTINCT k.code_makhfi, k.sale_sodor, k.mahe_sodor, k.name_Eydi, k.code_estekhdam, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_Eydi_khososiat AS k
WHERE CAST(ISNULL(NULLIF(RTRIM(k.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(k.mahe_sodor), ''), '0') AS int) = (SELECT MAX(CAST(ISNULL(NULLIF(RTRIM(x.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(x.mahe_sodor), ''), '0') AS int)) FROM dbo.p_av_Eydi_khososiat AS x WHERE x.name_Eydi = k.name_Eydi AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy)
GO

-- The latest issue (year, month) of each name_mazaya per employment type in p_av_mazaya_khososiat, with its code (code_makhfi).
CREATE VIEW [dbo].[p_max_sal_sodermazaya] AS
SELECT DISTINCT k.code_makhfi, k.sale_sodor, k.mahe_sodor, k.name_mazaya, k.code_estekhdam, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_mazaya_khososiat AS k
WHERE CAST(ISNULL(NULLIF(RTRIM(k.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(k.mahe_sodor), ''), '0') AS int) = (SELECT MAX(CAST(ISNULL(NULLIF(RTRIM(x.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(x.mahe_sodor), ''), '0') AS int)) FROM dbo.p_av_mazaya_khososiat AS x WHERE x.name_mazaya = k.name_mazaya AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy)
GO

-- The latest issue (year, month) of each name_Sanavat per employment type in p_av_Sanavat_khososiat, with its code (code_makhfi).
CREATE VIEW [dbo].[p_max_sal_sodersanavat] AS
SELECT DISTINCT k.code_makhfi, k.sale_sodor, k.mahe_sodor, k.name_Sanavat, k.code_estekhdam, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_Sanavat_khososiat AS k
WHERE CAST(ISNULL(NULLIF(RTRIM(k.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(k.mahe_sodor), ''), '0') AS int) = (SELECT MAX(CAST(ISNULL(NULLIF(RTRIM(x.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(x.mahe_sodor), ''), '0') AS int)) FROM dbo.p_av_Sanavat_khososiat AS x WHERE x.name_Sanavat = k.name_Sanavat AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy)
GO

-- The latest issue (year, month) of each name_karkard per employment type in p_av_karkard_khososiat, with its code (code_makhfi).
CREATE VIEW [dbo].[p_max_salsodore_karkard] AS
SELECT DISTINCT k.code_makhfi, k.sale_sodor, k.mahe_sodor, k.name_karkard, k.code_estekhdam, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_karkard_khososiat AS k
WHERE CAST(ISNULL(NULLIF(RTRIM(k.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(k.mahe_sodor), ''), '0') AS int) = (SELECT MAX(CAST(ISNULL(NULLIF(RTRIM(x.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(x.mahe_sodor), ''), '0') AS int)) FROM dbo.p_av_karkard_khososiat AS x WHERE x.name_karkard = k.name_karkard AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy)
GO

-- The latest issue (year, month) of each name_kosorat per employment type in p_av_kosorat_khososiat, with its code (code_makhfi).
CREATE VIEW [dbo].[p_max_salsodore_kosorat] AS
SELECT DISTINCT k.code_makhfi, k.sale_sodor, k.mahe_sodor, k.name_kosorat, k.code_estekhdam, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_kosorat_khososiat AS k
WHERE CAST(ISNULL(NULLIF(RTRIM(k.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(k.mahe_sodor), ''), '0') AS int) = (SELECT MAX(CAST(ISNULL(NULLIF(RTRIM(x.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(x.mahe_sodor), ''), '0') AS int)) FROM dbo.p_av_kosorat_khososiat AS x WHERE x.name_kosorat = k.name_kosorat AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy)
GO

-- The latest issue (year, month) of each name_taahodat per employment type in p_av_taahodat_khososiat, with its code (code_makhfi).
CREATE VIEW [dbo].[p_max_salsodore_taahodat] AS
SELECT DISTINCT k.code_makhfi, k.sale_sodor, k.mahe_sodor, k.name_taahodat, k.code_estekhdam, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_taahodat_khososiat AS k
WHERE CAST(ISNULL(NULLIF(RTRIM(k.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(k.mahe_sodor), ''), '0') AS int) = (SELECT MAX(CAST(ISNULL(NULLIF(RTRIM(x.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(x.mahe_sodor), ''), '0') AS int)) FROM dbo.p_av_taahodat_khososiat AS x WHERE x.name_taahodat = k.name_taahodat AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy)
GO

-- The latest issue (year, month) of each name_vam per employment type in p_av_vam_khososiat, with its code (code_makhfi).
CREATE VIEW [dbo].[p_max_salsodore_vam] AS
SELECT DISTINCT k.code_makhfi, k.sale_sodor, k.mahe_sodor, k.name_vam, k.code_estekhdam, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_vam_khososiat AS k
WHERE CAST(ISNULL(NULLIF(RTRIM(k.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(k.mahe_sodor), ''), '0') AS int) = (SELECT MAX(CAST(ISNULL(NULLIF(RTRIM(x.sale_sodor), ''), '0') AS int) * 100 + CAST(ISNULL(NULLIF(RTRIM(x.mahe_sodor), ''), '0') AS int)) FROM dbo.p_av_vam_khososiat AS x WHERE x.name_vam = k.name_vam AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy)
GO

-- Each leave rule (p_av_morakhasi_khososiat) with the name of its leave type.
CREATE VIEW [dbo].[p_morakhasi_khososiat_show] AS
SELECT b.*,
       (SELECT TOP (1) m.name_karkard FROM dbo.p_av_moarefi_morakhasi AS m WHERE CAST(m.code_morakhasi AS nvarchar(50)) = b.code_morakhasi AND m.code_a = b.code_a AND m.code_sh = b.code_sh AND m.code_b = b.code_b AND m.code_da = b.code_da AND m.code_dy = b.code_dy) AS name_karkard
FROM dbo.p_av_morakhasi_khososiat AS b
GO

-- Each leave permit (p_av_morakhasi_mojavez) with the person and employment type of its decree
-- (sh_hokm), the leave type's name and unit (mabna), its rule's ceilings and reserves, and the hours
-- and minutes (sub_hh, sub_mm; sub_to_min in all) between its start and end time.
CREATE VIEW [dbo].[p_morakhasi_mojavez_show] AS
SELECT b.shomare, b.Tarikh, (SELECT TOP (1) h.code_p FROM dbo.p_Ev_Ahkam_Moshakhasat AS h WHERE h.sh_hokm = b.sh_hokm AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy) AS code_p,
       (SELECT TOP (1) e.name_p + ' ' + e.family_p FROM dbo.p_etlate_persnel AS e WHERE e.code_p = (SELECT TOP (1) h.code_p FROM dbo.p_Ev_Ahkam_Moshakhasat AS h WHERE h.sh_hokm = b.sh_hokm AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy) AND e.code_a = b.code_a AND e.code_sh = b.code_sh AND e.code_b = b.code_b AND e.code_da = b.code_da AND e.code_dy = b.code_dy) AS name_p,
       (SELECT TOP (1) m.name_karkard FROM dbo.p_av_moarefi_morakhasi AS m WHERE CAST(m.code_morakhasi AS nvarchar(50)) = b.code_morakhasi AND m.code_a = b.code_a AND m.code_sh = b.code_sh AND m.code_b = b.code_b AND m.code_da = b.code_da AND m.code_dy = b.code_dy) AS name_karkard,
       b.start_date, b.end_date, (CAST(ISNULL(NULLIF(RTRIM(b.end_hh), ''), '0') AS int) * 60 + CAST(ISNULL(NULLIF(RTRIM(b.end_mm), ''), '0') AS int) - CAST(ISNULL(NULLIF(RTRIM(b.start_hh), ''), '0') AS int) * 60 - CAST(ISNULL(NULLIF(RTRIM(b.start_mm), ''), '0') AS int)) / 60 AS sub_hh, (CAST(ISNULL(NULLIF(RTRIM(b.end_hh), ''), '0') AS int) * 60 + CAST(ISNULL(NULLIF(RTRIM(b.end_mm), ''), '0') AS int) - CAST(ISNULL(NULLIF(RTRIM(b.start_hh), ''), '0') AS int) * 60 - CAST(ISNULL(NULLIF(RTRIM(b.start_mm), ''), '0') AS int)) % 60 AS sub_mm, b.salmali, b.jam_rooz, b.in_date, b.code_morakhasi, b.code_khososiat,
       b.start_hh, b.start_mm, b.end_hh, b.end_mm, b.sh_hokm,
       (SELECT TOP (1) m.megyas FROM dbo.p_av_moarefi_morakhasi AS m WHERE CAST(m.code_morakhasi AS nvarchar(50)) = b.code_morakhasi AND m.code_a = b.code_a AND m.code_sh = b.code_sh AND m.code_b = b.code_b AND m.code_da = b.code_da AND m.code_dy = b.code_dy) AS mabna,
       (SELECT TOP (1) k.sagfe_m_rooz FROM dbo.p_av_morakhasi_khososiat AS k WHERE k.code_morakhasi = b.code_morakhasi AND k.code_khososiat = b.code_khososiat AND k.code_a = b.code_a AND k.code_sh = b.code_sh AND k.code_b = b.code_b AND k.code_da = b.code_da AND k.code_dy = b.code_dy) AS sagfe_m_rooz, (SELECT TOP (1) k.sagfe_m_saat FROM dbo.p_av_morakhasi_khososiat AS k WHERE k.code_morakhasi = b.code_morakhasi AND k.code_khososiat = b.code_khososiat AND k.code_a = b.code_a AND k.code_sh = b.code_sh AND k.code_b = b.code_b AND k.code_da = b.code_da AND k.code_dy = b.code_dy) AS sagfe_m_saat, (SELECT TOP (1) k.sagfe_m_dagige FROM dbo.p_av_morakhasi_khososiat AS k WHERE k.code_morakhasi = b.code_morakhasi AND k.code_khososiat = b.code_khososiat AND k.code_a = b.code_a AND k.code_sh = b.code_sh AND k.code_b = b.code_b AND k.code_da = b.code_da AND k.code_dy = b.code_dy) AS sagfe_m_dagige,
       (SELECT TOP (1) k.zakhire_m_rooz FROM dbo.p_av_morakhasi_khososiat AS k WHERE k.code_morakhasi = b.code_morakhasi AND k.code_khososiat = b.code_khososiat AND k.code_a = b.code_a AND k.code_sh = b.code_sh AND k.code_b = b.code_b AND k.code_da = b.code_da AND k.code_dy = b.code_dy) AS zakhire_m_rooz, (SELECT TOP (1) k.zakhire_m_saat FROM dbo.p_av_morakhasi_khososiat AS k WHERE k.code_morakhasi = b.code_morakhasi AND k.code_khososiat = b.code_khososiat AND k.code_a = b.code_a AND k.code_sh = b.code_sh AND k.code_b = b.code_b AND k.code_da = b.code_da AND k.code_dy = b.code_dy) AS zakhire_m_saat, (SELECT TOP (1) k.zakhire_m_dagige FROM dbo.p_av_morakhasi_khososiat AS k WHERE k.code_morakhasi = b.code_morakhasi AND k.code_khososiat = b.code_khososiat AND k.code_a = b.code_a AND k.code_sh = b.code_sh AND k.code_b = b.code_b AND k.code_da = b.code_da AND k.code_dy = b.code_dy) AS zakhire_m_dagige,
       (SELECT TOP (1) h.code_estakhdam FROM dbo.p_Ev_Ahkam_Moshakhasat AS h WHERE h.sh_hokm = b.sh_hokm AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy) AS code_estakhdam, (CAST(ISNULL(NULLIF(RTRIM(b.end_hh), ''), '0') AS int) * 60 + CAST(ISNULL(NULLIF(RTRIM(b.end_mm), ''), '0') AS int) - CAST(ISNULL(NULLIF(RTRIM(b.start_hh), ''), '0') AS int) * 60 - CAST(ISNULL(NULLIF(RTRIM(b.start_mm), ''), '0') AS int)) AS sub_to_min, b.Sabt, b.flag, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy
FROM dbo.p_av_morakhasi_mojavez AS b
GO

-- Each fiscal year of the payroll (p_sal_mali) with the name of the year before it.
CREATE VIEW [dbo].[p_sale_mali_show] AS
SELECT b.name, b.shoro, b.payan, b.code_sale_gabl,
       (SELECT TOP (1) x.name FROM dbo.p_sal_mali AS x WHERE CAST(x.code AS nvarchar(50)) = b.code_sale_gabl AND x.code_a = b.code_a AND x.code_sh = b.code_sh AND x.code_b = b.code_b AND x.code_da = b.code_da AND x.code_dy = b.code_dy) AS name_sale_gabl,
       b.code, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy
FROM dbo.p_sal_mali AS b
GO

CREATE TABLE [dbo].[shahr_maliat] (
    [name_ostan] nvarchar(200) NULL,
    [name_shahr] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[Table_TanZimat_deh] (
    [ShowExcel] int NULL
)
GO

-- The cheque books of each fiscal year (dasta_chek), which the new year takes over (Form_salmali).
CREATE VIEW [dbo].[test_moror_dastachek] AS
SELECT d.salmali, d.code_g, d.code_k, d.code_m, d.code_t, d.code_h, d.name_h, d.code_dasta, d.name_dasta, d.sh_sh, d.sh_pa, d.tadad, d.code_t2, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy
FROM dbo.dasta_chek AS d
GO

-- Each sub-block (Table_AR_ZirBlok) with the name of its block (Table_AR_Blok, by CodeBoluk).
CREATE VIEW [dbo].[View_AR_Blok_ZirBlok] AS
SELECT z.name, z.id, z.CodeBoluk,
       (SELECT TOP (1) b.name FROM dbo.Table_AR_Blok AS b WHERE CAST(b.id AS nvarchar(50)) = z.CodeBoluk AND b.code_dy = z.code_dy) AS NameBoluk,
       z.Gheyrefaal, z.code_dy
FROM dbo.Table_AR_ZirBlok AS z
GO

-- Each tool (Table_ER_Adavat) with its owner: Bravara stores the owner's person id in name and the
-- household in LastName (as Table_AR_Avaledore does); the person's row gives the rest.
CREATE VIEW [dbo].[View_Khanevae_Adavat] AS
SELECT a.id AS IdAavat, f.CodeKhanevar, f.id, f.Sarparast, f.CodeMelli,
       (SELECT TOP (1) h.Address FROM dbo.Table_ER_Khanevar AS h WHERE h.id = f.CodeKhanevar AND h.code_dy = f.code_dy) AS Address,
       f.name, f.LastName, a.code_dy
FROM dbo.Table_ER_Adavat AS a
     INNER JOIN dbo.Table_ER_Khanevar_Afrad AS f ON CAST(f.id AS nvarchar(200)) = a.name AND CAST(f.CodeKhanevar AS nvarchar(200)) = a.LastName AND f.code_dy = a.code_dy
GO

-- Views the code reads but never creates or writes, written from their callers where the
-- code does not: a view over the table it shows (b) with the further columns the callers read.

CREATE VIEW [dbo].[budje_baravard_eatabarat_jari_show]  AS  SELECT DISTINCT   CASE WHEN budje_baravard_eatabarat_jari_show_edari.salmali IS NOT NULL  THEN budje_baravard_eatabarat_jari_show_edari.salmali ELSE budje_baravard_eatabarat_jari_show_rostaye.salmali END AS salmali,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_a IS NOT NULL   THEN budje_baravard_eatabarat_jari_show_edari.code_a ELSE budje_baravard_eatabarat_jari_show_rostaye.code_a END AS code_a,     CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_sh IS NOT NULL      THEN budje_baravard_eatabarat_jari_show_edari.code_sh ELSE budje_baravard_eatabarat_jari_show_rostaye.code_sh END AS code_sh,       CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_b IS NOT NULL   THEN budje_baravard_eatabarat_jari_show_edari.code_b ELSE budje_baravard_eatabarat_jari_show_rostaye.code_b END AS code_b,      CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_da IS NOT NULL      THEN budje_baravard_eatabarat_jari_show_edari.code_da ELSE budje_baravard_eatabarat_jari_show_rostaye.code_da END AS code_da,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_dy IS NOT NULL    THEN budje_baravard_eatabarat_jari_show_edari.code_dy ELSE budje_baravard_eatabarat_jari_show_rostaye.code_dy END AS code_dy,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_g IS NOT NULL    THEN budje_baravard_eatabarat_jari_show_edari.code_g ELSE budje_baravard_eatabarat_jari_show_rostaye.code_g END AS code_g,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_m IS NOT NULL    THEN budje_baravard_eatabarat_jari_show_edari.code_m ELSE budje_baravard_eatabarat_jari_show_rostaye.code_m END AS code_m,     CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_t IS NOT NULL     THEN budje_baravard_eatabarat_jari_show_edari.code_t ELSE budje_baravard_eatabarat_jari_show_rostaye.code_t END AS code_t,    CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_hm IS NOT NULL       THEN budje_baravard_eatabarat_jari_show_edari.code_hm ELSE budje_baravard_eatabarat_jari_show_rostaye.code_hm END AS code_hm,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.name_m IS NOT NULL   THEN budje_baravard_eatabarat_jari_show_edari.name_m ELSE budje_baravard_eatabarat_jari_show_rostaye.name_m END AS name_m,      CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_ht IS NOT NULL     THEN budje_baravard_eatabarat_jari_show_edari.code_ht ELSE budje_baravard_eatabarat_jari_show_rostaye.code_ht END AS code_ht,       CASE WHEN budje_baravard_eatabarat_jari_show_edari.name_t IS NOT NULL     THEN budje_baravard_eatabarat_jari_show_edari.name_t ELSE budje_baravard_eatabarat_jari_show_rostaye.name_t END AS name_t, budje_baravard_eatabarat_jari_show_edari.mab_pishnadi_e,       budje_baravard_eatabarat_jari_show_edari.mab_mosavab_e, budje_baravard_eatabarat_jari_show_edari.mab_motamem_p_e, budje_baravard_eatabarat_jari_show_edari.mab_motamem_e,     budje_baravard_eatabarat_jari_show_rostaye.mab_pishnadi_r, budje_baravard_eatabarat_jari_show_rostaye.mab_mosavab_r, budje_baravard_eatabarat_jari_show_rostaye.mab_motamem_p_r,        budje_baravard_eatabarat_jari_show_rostaye.mab_motamem_r FROM            budje_baravard_eatabarat_jari_show_edari FULL OUTER JOIN  budje_baravard_eatabarat_jari_show_rostaye ON budje_baravard_eatabarat_jari_show_edari.code_t2 = budje_baravard_eatabarat_jari_show_rostaye.code_t2 AND    budje_baravard_eatabarat_jari_show_edari.code_g = budje_baravard_eatabarat_jari_show_rostaye.code_g AND      budje_baravard_eatabarat_jari_show_edari.code_m = budje_baravard_eatabarat_jari_show_rostaye.code_m AND       budje_baravard_eatabarat_jari_show_edari.code_t = budje_baravard_eatabarat_jari_show_rostaye.code_t AND     budje_baravard_eatabarat_jari_show_edari.salmali = budje_baravard_eatabarat_jari_show_rostaye.salmali AND      budje_baravard_eatabarat_jari_show_edari.code_a = budje_baravard_eatabarat_jari_show_rostaye.code_a AND      budje_baravard_eatabarat_jari_show_edari.code_sh = budje_baravard_eatabarat_jari_show_rostaye.code_sh AND    budje_baravard_eatabarat_jari_show_edari.code_b = budje_baravard_eatabarat_jari_show_rostaye.code_b AND     budje_baravard_eatabarat_jari_show_edari.code_da = budje_baravard_eatabarat_jari_show_rostaye.code_da AND     budje_baravard_eatabarat_jari_show_edari.code_dy = budje_baravard_eatabarat_jari_show_rostaye.code_dy
GO

-- The code ALTERs this view at start once it has added PayanKar, refahi; until then
-- those columns read NULL here.
CREATE VIEW [dbo].[p_As_Pardakht_Hogog_Mohasebe] AS SELECT        p_As_Pardakht_Hogog.code_p, p_As_Pardakht_Hogog_sarbarg.sal AS sal_jari, p_As_Pardakht_Hogog_sarbarg.mah AS mah_jari,    p_As_Pardakht_Hogog.mabalg_joze + p_As_Pardakht_Hogog.azafekari + p_As_Pardakht_Hogog.mamoriat + p_As_Pardakht_Hogog.jime + p_As_Pardakht_Hogog.eidi + NULL+ NULL AS magdar,     p_As_Pardakht_Hogog_sarbarg.code_a, p_As_Pardakht_Hogog_sarbarg.code_sh, p_As_Pardakht_Hogog_sarbarg.code_b, p_As_Pardakht_Hogog_sarbarg.code_da,    p_As_Pardakht_Hogog_sarbarg.code_dy, p_As_Pardakht_Hogog_sarbarg.code, p_As_Pardakht_Hogog_sarbarg.salmali, p_As_Pardakht_Hogog.mabalg_joze,     p_As_Pardakht_Hogog.azafekari, p_As_Pardakht_Hogog.mamoriat, p_As_Pardakht_Hogog.jime, p_As_Pardakht_Hogog.eidi FROM            p_As_Pardakht_Hogog INNER JOIN  p_As_Pardakht_Hogog_sarbarg ON p_As_Pardakht_Hogog.salmali = p_As_Pardakht_Hogog_sarbarg.salmali AND p_As_Pardakht_Hogog.code = p_As_Pardakht_Hogog_sarbarg.code AND    p_As_Pardakht_Hogog.code_a = p_As_Pardakht_Hogog_sarbarg.code_a AND p_As_Pardakht_Hogog.code_sh = p_As_Pardakht_Hogog_sarbarg.code_sh AND      p_As_Pardakht_Hogog.code_b = p_As_Pardakht_Hogog_sarbarg.code_b AND p_As_Pardakht_Hogog.code_da = p_As_Pardakht_Hogog_sarbarg.code_da AND   p_As_Pardakht_Hogog.code_dy = p_As_Pardakht_Hogog_sarbarg.code_dy
GO

CREATE VIEW [dbo].[p_Ev_Ahkam_Moshakhasat_show] AS SELECT      p_Ev_Ahkam_Moshakhasat.code_p, dbo.p_Ev_Ahkam_Moshakhasat.sh_hokm, dbo.p_Ev_Ahkam_Moshakhasat.code_shogle, dbo.p_Ev_Ahkam_Moshakhasat.date_sodor, dbo.p_Ev_Ahkam_Moshakhasat.name_hokm,     p_Ev_Ahkam_Moshakhasat.code_estakhdam, dbo.p_Ev_Ahkam_Moshakhasat.code_post, dbo.p_Ev_Ahkam_Moshakhasat.code_mahal_khadmat, dbo.p_Ev_Ahkam_Moshakhasat.code_markaz_hazine,    p_Ev_Ahkam_Moshakhasat.date_estakhdam, dbo.p_Ev_Ahkam_Moshakhasat.noe_khadmat, dbo.p_Ev_Ahkam_Moshakhasat.date_ejra, dbo.p_Ev_Ahkam_Moshakhasat.date_atabar, dbo.p_Ev_Ahkam_Moshakhasat.sharh,     p_Ev_Ahkam_Moshakhasat.flag, dbo.p_Ev_Ahkam_Moshakhasat.sabt, dbo.p_estekhdam.noe_estekhdam, dbo.p_estekhdam.code_estekhdam, dbo.p_poste_sazemani.name_post, dbo.p_Ev_Ahkam_Moshakhasat.olaviat,     p_vahed_sazemani.nod_name AS name_vahed, dbo.p_shogl.name_shogl, dbo.p_mahal.name_mahal, dbo.p_Ev_Anvae_Hokm.noe AS noe_hokm, dbo.p_Ev_Anvae_Hokm.zaman, dbo.p_Ev_Anvae_Hokm.vaziat,    p_etlate_persnel.name_p, dbo.p_etlate_persnel.family_p, dbo.p_etlate_persnel.name_p + N' ' + dbo.p_etlate_persnel.family_p AS name_k, dbo.p_Ev_Ahkam_Moshakhasat.code_a, dbo.p_Ev_Ahkam_Moshakhasat.code_sh,   p_Ev_Ahkam_Moshakhasat.code_b, dbo.p_Ev_Ahkam_Moshakhasat.code_da, dbo.p_Ev_Ahkam_Moshakhasat.code_dy, dbo.p_Ev_Ahkam_Moshakhasat.NoeKar, dbo.p_Ev_Ahkam_Moshakhasat.Sabege,   p_Ev_Ahkam_Moshakhasat.Shagel, dbo.p_Ev_Ahkam_Moshakhasat.SabegeDehtar,dbo.p_Ev_Ahkam_Moshakhasat.Shagelkh, dbo.p_Ev_Ahkam_Moshakhasat.TedadDeh, dbo.p_Ev_Ahkam_Moshakhasat.NoeEsar, dbo.p_Ev_Ahkam_Moshakhasat.DarsadJanbazi, dbo.p_Ev_Ahkam_Moshakhasat.sanavatsal , dbo.p_Ev_Ahkam_Moshakhasat.sanavatmah, dbo.p_Ev_Ahkam_Moshakhasat.sanavatroz ,dbo.p_Ev_Ahkam_Moshakhasat.Tabage,dbo.p_Ev_Ahkam_Moshakhasat.ChEstekhdamDaem,dbo.p_Ev_Ahkam_Moshakhasat.Troz, dbo.p_etlate_persnel.tahol  FROM          p_mahal RIGHT OUTER JOIN       p_Ev_Ahkam_Moshakhasat ON dbo.p_mahal.code_dy = dbo.p_Ev_Ahkam_Moshakhasat.code_dy AND dbo.p_mahal.code_da = dbo.p_Ev_Ahkam_Moshakhasat.code_da AND     p_mahal.code_b = dbo.p_Ev_Ahkam_Moshakhasat.code_b AND dbo.p_mahal.code_sh = dbo.p_Ev_Ahkam_Moshakhasat.code_sh AND dbo.p_mahal.code_a = dbo.p_Ev_Ahkam_Moshakhasat.code_a AND       p_mahal.code_mahal = dbo.p_Ev_Ahkam_Moshakhasat.code_mahal_khadmat LEFT OUTER JOIN      p_Ev_Anvae_Hokm ON dbo.p_Ev_Ahkam_Moshakhasat.code_dy = dbo.p_Ev_Anvae_Hokm.code_dy AND dbo.p_Ev_Ahkam_Moshakhasat.code_da = dbo.p_Ev_Anvae_Hokm.code_da AND       p_Ev_Ahkam_Moshakhasat.code_b = dbo.p_Ev_Anvae_Hokm.code_b AND dbo.p_Ev_Ahkam_Moshakhasat.code_sh = dbo.p_Ev_Anvae_Hokm.code_sh AND       p_Ev_Ahkam_Moshakhasat.code_a = dbo.p_Ev_Anvae_Hokm.code_a AND dbo.p_Ev_Ahkam_Moshakhasat.name_hokm = dbo.p_Ev_Anvae_Hokm.anvan LEFT OUTER JOIN      p_etlate_persnel ON dbo.p_Ev_Ahkam_Moshakhasat.code_dy = dbo.p_etlate_persnel.code_dy AND dbo.p_Ev_Ahkam_Moshakhasat.code_da = dbo.p_etlate_persnel.code_da AND       p_Ev_Ahkam_Moshakhasat.code_b = dbo.p_etlate_persnel.code_b AND dbo.p_Ev_Ahkam_Moshakhasat.code_sh = dbo.p_etlate_persnel.code_sh AND       p_Ev_Ahkam_Moshakhasat.code_a = dbo.p_etlate_persnel.code_a AND dbo.p_Ev_Ahkam_Moshakhasat.code_p = dbo.p_etlate_persnel.code_p LEFT OUTER JOIN    p_estekhdam ON dbo.p_Ev_Ahkam_Moshakhasat.code_dy = dbo.p_estekhdam.code_dy AND dbo.p_Ev_Ahkam_Moshakhasat.code_da = dbo.p_estekhdam.code_da AND    p_Ev_Ahkam_Moshakhasat.code_b = dbo.p_estekhdam.code_b AND dbo.p_Ev_Ahkam_Moshakhasat.code_sh = dbo.p_estekhdam.code_sh AND dbo.p_Ev_Ahkam_Moshakhasat.code_a = dbo.p_estekhdam.code_a AND     p_Ev_Ahkam_Moshakhasat.code_estakhdam = dbo.p_estekhdam.code_estekhdam LEFT OUTER JOIN        p_vahed_sazemani INNER JOIN       p_poste_sazemani ON dbo.p_vahed_sazemani.id = dbo.p_poste_sazemani.id_vahed AND dbo.p_vahed_sazemani.code_a = dbo.p_poste_sazemani.code_a AND      p_vahed_sazemani.code_sh = dbo.p_poste_sazemani.code_sh AND dbo.p_vahed_sazemani.code_b = dbo.p_poste_sazemani.code_b AND dbo.p_vahed_sazemani.code_da = dbo.p_poste_sazemani.code_da AND      p_vahed_sazemani.code_dy = dbo.p_poste_sazemani.code_dy ON dbo.p_Ev_Ahkam_Moshakhasat.code_dy = dbo.p_poste_sazemani.code_dy AND       p_Ev_Ahkam_Moshakhasat.code_da = dbo.p_poste_sazemani.code_da AND dbo.p_Ev_Ahkam_Moshakhasat.code_b = dbo.p_poste_sazemani.code_b AND       p_Ev_Ahkam_Moshakhasat.code_sh = dbo.p_poste_sazemani.code_sh AND dbo.p_Ev_Ahkam_Moshakhasat.code_a = dbo.p_poste_sazemani.code_a AND     p_Ev_Ahkam_Moshakhasat.code_post = dbo.p_poste_sazemani.id LEFT OUTER JOIN     p_shogl ON dbo.p_Ev_Ahkam_Moshakhasat.code_shogle = dbo.p_shogl.code_shogl
GO

CREATE VIEW [dbo].[p_poste_sazemani_show] AS SELECT        dbo.p_poste_sazemani.code_post, dbo.p_poste_sazemani.id, dbo.p_poste_sazemani.parentId, dbo.p_poste_sazemani.sath, dbo.p_poste_sazemani.name_post, dbo.p_poste_sazemani.id_vahed,                          dbo.p_vahed_sazemani.nod_name AS name_vahed, dbo.p_poste_sazemani.sharh, dbo.p_poste_sazemani.code_a, dbo.p_poste_sazemani.code_sh, dbo.p_poste_sazemani.code_b,                           dbo.p_poste_sazemani.code_da, dbo.p_poste_sazemani.code_dy, dbo.p_poste_sazemani.code  FROM            dbo.p_poste_sazemani LEFT OUTER JOIN                         dbo.p_vahed_sazemani ON dbo.p_poste_sazemani.code_dy = dbo.p_vahed_sazemani.code_dy AND dbo.p_poste_sazemani.code_da = dbo.p_vahed_sazemani.code_da AND                          dbo.p_poste_sazemani.code_b = dbo.p_vahed_sazemani.code_b AND dbo.p_poste_sazemani.code_sh = dbo.p_vahed_sazemani.code_sh AND                         dbo.p_poste_sazemani.code_a = dbo.p_vahed_sazemani.code_a AND dbo.p_poste_sazemani.id_vahed = dbo.p_vahed_sazemani.id
GO

CREATE VIEW [dbo].[show_dehyari]  AS  SELECT   dehyari.code_a, astan.name_a, dehyari.code_sh, shahrastan.name_sh, dehyari.code_b, bakhsh.name_b,  dehyari.code_da, dahastan.name_da, dehyari.code_dy, dehyari.name_dy, dehyari.code_posty, dehyari.tel, dehyari.fax,   dehyari.adress, dehyari.arm, dehyari.codeing_p, dehyari.sabt,dehyari.Daraje,dehyari.Groh,Jamiyat,Kanevar        , dehyari.Bostan, dehyari.AtashNeshani, dehyari.GameZobale, dehyari.HamleZpbale, dehyari.GolzarShohada, dehyari.Aramestan, dehyari.Gasalkhane, dehyari.Email,NameLatin,ShenaseMaliyati,KilidKhososi,sh_egtasadi,KilidOmomi  FROM       dehyari INNER JOIN  astan ON dehyari.code_a = astan.code_a INNER JOIN  shahrastan ON dehyari.code_a = shahrastan.code_a AND dehyari.code_sh = shahrastan.code_sh INNER JOIN   bakhsh ON dehyari.code_a = bakhsh.code_a AND dehyari.code_sh = bakhsh.code_sh AND     dehyari.code_b = bakhsh.code_b INNER JOIN   dahastan ON dehyari.code_a = dahastan.code_a AND dehyari.code_sh = dahastan.code_sh AND    dehyari.code_b = dahastan.code_b AND dehyari.code_da = dahastan.code_da
GO

-- The code ALTERs this view at start once it has added babatd, daryaftkonandehh, date_chd, mablagd, vazeatd; until then
-- those columns read NULL here.
CREATE VIEW [dbo].[show_moror_dasta_chek] AS SELECT        moror_dasta_chek.salmali, moror_dasta_chek.code_hb, moror_dasta_chek.name_hb, moror_dasta_chek.code_gb, moror_dasta_chek.code_kb, moror_dasta_chek.code_mb,                         moror_dasta_chek.code_tb, moror_dasta_chek.code_d, moror_dasta_chek.name_d, moror_dasta_chek.mablag, moror_dasta_chek.date_ch, moror_dasta_chek.vazeat, moror_dasta_chek.code_dar,                       moror_dasta_chek.name_dar, moror_dasta_chek.code_g_dar, moror_dasta_chek.code_k_dar, moror_dasta_chek.code_m_dar, moror_dasta_chek.code_t_dar, moror_dasta_chek.sh_chek,                       moror_dasta_chek.r, sanad2.code_s, moror_dasta_chek.code_a, moror_dasta_chek.code_sh, moror_dasta_chek.code_b, moror_dasta_chek.code_da, moror_dasta_chek.code_dy,                      moror_dasta_chek.code_t2b, RTRIM(CAST(zirgroh_vabaste.code_groh AS nvarchar(10))) + RTRIM(CAST(zirgroh_vabaste.code_m AS nvarchar(10))) AS code_v, zirgroh_vabaste.name_m AS name_v,                  sanad2.vagh, NULL AS [mablagd], NULL AS [date_chd], NULL AS [babatd], NULL AS [daryaftkonandehh], NULL AS [vazeatd] FROM            zirgroh_vabaste RIGHT OUTER JOIN                         sanad2 ON zirgroh_vabaste.code_m3 = sanad2.code_m3d AND zirgroh_vabaste.code_m2 = sanad2.code_m2d AND zirgroh_vabaste.code_m1 = sanad2.code_m1d AND                       zirgroh_vabaste.code_m = sanad2.code_zirgoroh_d AND zirgroh_vabaste.code_groh = sanad2.code_goroh_d AND zirgroh_vabaste.code_dy = sanad2.code_dy AND                         zirgroh_vabaste.code_da = sanad2.code_da AND zirgroh_vabaste.code_b = sanad2.code_b AND zirgroh_vabaste.code_sh = sanad2.code_sh AND                     zirgroh_vabaste.code_a = sanad2.code_a AND zirgroh_vabaste.salmali = sanad2.salmali RIGHT OUTER JOIN                      moror_dasta_chek ON sanad2.code_t2 = moror_dasta_chek.code_t2b AND sanad2.code_dy = moror_dasta_chek.code_dy AND sanad2.code_da = moror_dasta_chek.code_da AND                        sanad2.code_b = moror_dasta_chek.code_b AND sanad2.code_sh = moror_dasta_chek.code_sh AND sanad2.code_a = moror_dasta_chek.code_a AND                       sanad2.salmali = moror_dasta_chek.salmali AND sanad2.code_g = moror_dasta_chek.code_gb AND sanad2.code_k = moror_dasta_chek.code_kb AND                        sanad2.code_m = moror_dasta_chek.code_mb AND sanad2.code_t = moror_dasta_chek.code_tb AND sanad2.shomare = moror_dasta_chek.sh_chek AND sanad2.mab_bas > 0 AND                     sanad2.chek = 1
GO

-- ---------------------------------------------------------------------------------------------
-- Routines the code calls but never creates, written from their callers.
-- ---------------------------------------------------------------------------------------------
-- mazaya items in force in month @sal_rooz/@mah_rooz under the last issue up to @sale_sodor/@mahe_sodor,
-- one row per item and employment type (monthly input forms read 0 code_makhfi, 11 name, 12 noe,
-- and filter by code_estekhdam and the organisation codes).
CREATE PROCEDURE [dbo].[mazaya_motabar_Ev_Etelaate_Mahane] (@sal_rooz int, @mah_rooz int, @sale_sodor int, @mahe_sodor int) AS
SELECT k.code_makhfi, k.code_estekhdam, k.sale_sodor, k.mahe_sodor, k.sale_ejra, k.mahe_ejra,
       k.mabnaye_mohasebe, k.maliat, k.anbashtgar, k.entegal, k.estegrar,
       k.name_mazaya, m.noe_mazaya, m.olaviat, k.sal_etabar, k.mah_etabar, k.moavage_sale_jari, k.moavage_na_pazir,
       k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_mazaya_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_mazaya AS m ON m.name_mazaya = k.name_mazaya AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND k.sale_ejra * 100 + k.mahe_ejra <= @sal_rooz * 100 + @mah_rooz
  AND k.sale_sodor * 100 + k.mahe_sodor = (SELECT MAX(x.sale_sodor * 100 + x.mahe_sodor) FROM dbo.p_av_mazaya_khososiat AS x
        WHERE x.name_mazaya = k.name_mazaya AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND x.sale_ejra * 100 + x.mahe_ejra <= @sal_rooz * 100 + @mah_rooz AND x.sale_sodor * 100 + x.mahe_sodor <= @sale_sodor * 100 + @mahe_sodor)
GO

-- kosorat items in force in month @sal_rooz/@mah_rooz under the last issue up to @sale_sodor/@mahe_sodor,
-- one row per item and employment type (monthly input forms read 0 code_makhfi, 11 name, 12 noe,
-- and filter by code_estekhdam and the organisation codes).
CREATE PROCEDURE [dbo].[kosorat_motabar_Ev_Etelaate_Mahane] (@sal_rooz int, @mah_rooz int, @sale_sodor int, @mahe_sodor int) AS
SELECT k.code_makhfi, k.code_estekhdam, k.sale_sodor, k.mahe_sodor, k.sale_ejra, k.mahe_ejra,
       k.mabnaye_mohasebe, k.maliat, k.anbashtgar, k.entegal, k.estegrar,
       k.name_kosorat, m.noe_kosorat, m.olaviat, k.sal_etabar, k.mah_etabar, k.moavage_sale_jari, k.moavage_na_pazir,
       k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_kosorat_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_kosorat AS m ON m.name_kosorat = k.name_kosorat AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND k.sale_ejra * 100 + k.mahe_ejra <= @sal_rooz * 100 + @mah_rooz
  AND k.sale_sodor * 100 + k.mahe_sodor = (SELECT MAX(x.sale_sodor * 100 + x.mahe_sodor) FROM dbo.p_av_kosorat_khososiat AS x
        WHERE x.name_kosorat = k.name_kosorat AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND x.sale_ejra * 100 + x.mahe_ejra <= @sal_rooz * 100 + @mah_rooz AND x.sale_sodor * 100 + x.mahe_sodor <= @sale_sodor * 100 + @mahe_sodor)
GO

-- taahodat items in force in month @sal_rooz/@mah_rooz under the last issue up to @sale_sodor/@mahe_sodor,
-- one row per item and employment type (monthly input forms read 0 code_makhfi, 11 name, 12 noe,
-- and filter by code_estekhdam and the organisation codes).
CREATE PROCEDURE [dbo].[taahodat_Ev_Etelaate_Mahane] (@sal_rooz int, @mah_rooz int, @sale_sodor int, @mahe_sodor int) AS
SELECT k.code_makhfi, k.code_estekhdam, k.sale_sodor, k.mahe_sodor, k.sale_ejra, k.mahe_ejra,
       k.mabnaye_mohasebe, k.maliat, k.anbashtgar, k.entegal, k.estegrar,
       k.name_taahodat, m.noe_taahodat, m.olaviat, k.sal_etabar, k.mah_etabar, k.moavage_sale_jari, k.moavage_na_pazir,
       k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_taahodat_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_taahodat AS m ON m.name_taahodat = k.name_taahodat AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND k.sale_ejra * 100 + k.mahe_ejra <= @sal_rooz * 100 + @mah_rooz
  AND k.sale_sodor * 100 + k.mahe_sodor = (SELECT MAX(x.sale_sodor * 100 + x.mahe_sodor) FROM dbo.p_av_taahodat_khososiat AS x
        WHERE x.name_taahodat = k.name_taahodat AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND x.sale_ejra * 100 + x.mahe_ejra <= @sal_rooz * 100 + @mah_rooz AND x.sale_sodor * 100 + x.mahe_sodor <= @sale_sodor * 100 + @mahe_sodor)
GO

-- Benefits in force in month @sal_rooz/@mah_rooz, for the pay lines of decree @sh_hokm (F_Frm_Ev_Ahkam_Hogog,
-- which reads column 11 as the name and column 12 as the employment type).
CREATE PROCEDURE [dbo].[mazaya_motabar_Ev_Ahkam_Hogog] (@sal_rooz int, @mah_rooz int, @sh_hokm int) AS
SELECT k.code_makhfi, m.noe_mazaya, k.sale_sodor, k.mahe_sodor, k.sale_ejra, k.mahe_ejra,
       k.mabnaye_mohasebe, k.maliat, k.anbashtgar, k.entegal, k.estegrar,
       k.name_mazaya, k.code_estekhdam, m.olaviat, k.sal_etabar, k.mah_etabar, k.moavage_sale_jari, k.moavage_na_pazir,
       k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_mazaya_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_mazaya AS m ON m.name_mazaya = k.name_mazaya AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND k.sale_ejra * 100 + k.mahe_ejra <= @sal_rooz * 100 + @mah_rooz
  AND k.sale_sodor * 100 + k.mahe_sodor = (SELECT MAX(x.sale_sodor * 100 + x.mahe_sodor) FROM dbo.p_av_mazaya_khososiat AS x
        WHERE x.name_mazaya = k.name_mazaya AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND x.sale_ejra * 100 + x.mahe_ejra <= @sal_rooz * 100 + @mah_rooz AND x.sale_sodor * 100 + x.mahe_sodor <= @sal_rooz * 100 + @mah_rooz)
GO

-- kosorat items in force in month @sal_rooz/@mah_rooz, for deduction order @sh_hokm of @code_personel (F_Frm_Ev_Hokm_Kosor_Kosor).
CREATE PROCEDURE [dbo].[kosorat_motabar_Hokm_Kosor] (@sal_rooz int, @mah_rooz int, @sh_hokm int, @code_personel nvarchar(50)) AS
SELECT k.code_makhfi, k.code_estekhdam, k.sale_sodor, k.mahe_sodor, k.sale_ejra, k.mahe_ejra,
       k.mabnaye_mohasebe, k.maliat, k.anbashtgar, k.entegal, k.estegrar,
       k.name_kosorat, m.noe_kosorat, m.olaviat, k.sal_etabar, k.mah_etabar, k.moavage_sale_jari, k.moavage_na_pazir,
       k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_kosorat_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_kosorat AS m ON m.name_kosorat = k.name_kosorat AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND k.sale_ejra * 100 + k.mahe_ejra <= @sal_rooz * 100 + @mah_rooz
  AND k.sale_sodor * 100 + k.mahe_sodor = (SELECT MAX(x.sale_sodor * 100 + x.mahe_sodor) FROM dbo.p_av_kosorat_khososiat AS x
        WHERE x.name_kosorat = k.name_kosorat AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND x.sale_ejra * 100 + x.mahe_ejra <= @sal_rooz * 100 + @mah_rooz AND x.sale_sodor * 100 + x.mahe_sodor <= @sal_rooz * 100 + @mah_rooz)
GO

-- kosorat items in force in month @sal_rooz/@mah_rooz (F_Frm_Ev_Hokm_Kosor_Kosor.3).
CREATE PROCEDURE [dbo].[kosorat_motabar_Hokm_Kosor_test] (@sal_rooz int, @mah_rooz int, @code_personel nvarchar(50)) AS
SELECT k.code_makhfi, k.code_estekhdam, k.sale_sodor, k.mahe_sodor, k.sale_ejra, k.mahe_ejra,
       k.mabnaye_mohasebe, k.maliat, k.anbashtgar, k.entegal, k.estegrar,
       k.name_kosorat, m.noe_kosorat, m.olaviat, k.sal_etabar, k.mah_etabar, k.moavage_sale_jari, k.moavage_na_pazir,
       k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_kosorat_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_kosorat AS m ON m.name_kosorat = k.name_kosorat AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND k.sale_ejra * 100 + k.mahe_ejra <= @sal_rooz * 100 + @mah_rooz
  AND k.sale_sodor * 100 + k.mahe_sodor = (SELECT MAX(x.sale_sodor * 100 + x.mahe_sodor) FROM dbo.p_av_kosorat_khososiat AS x
        WHERE x.name_kosorat = k.name_kosorat AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND x.sale_ejra * 100 + x.mahe_ejra <= @sal_rooz * 100 + @mah_rooz AND x.sale_sodor * 100 + x.mahe_sodor <= @sal_rooz * 100 + @mah_rooz)
GO

-- taahodat items in force in month @sal_rooz/@mah_rooz, for deduction order @sh_hokm of @code_personel (F_Frm_Ev_Hokm_Kosor_Kosor).
CREATE PROCEDURE [dbo].[taahodat_motabar_Hokm_Kosor] (@sal_rooz int, @mah_rooz int, @sh_hokm int, @code_personel nvarchar(50)) AS
SELECT k.code_makhfi, k.code_estekhdam, k.sale_sodor, k.mahe_sodor, k.sale_ejra, k.mahe_ejra,
       k.mabnaye_mohasebe, k.maliat, k.anbashtgar, k.entegal, k.estegrar,
       k.name_taahodat, m.noe_taahodat, m.olaviat, k.sal_etabar, k.mah_etabar, k.moavage_sale_jari, k.moavage_na_pazir,
       k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_taahodat_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_taahodat AS m ON m.name_taahodat = k.name_taahodat AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND k.sale_ejra * 100 + k.mahe_ejra <= @sal_rooz * 100 + @mah_rooz
  AND k.sale_sodor * 100 + k.mahe_sodor = (SELECT MAX(x.sale_sodor * 100 + x.mahe_sodor) FROM dbo.p_av_taahodat_khososiat AS x
        WHERE x.name_taahodat = k.name_taahodat AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND x.sale_ejra * 100 + x.mahe_ejra <= @sal_rooz * 100 + @mah_rooz AND x.sale_sodor * 100 + x.mahe_sodor <= @sal_rooz * 100 + @mah_rooz)
GO

-- taahodat items in force in month @sal_rooz/@mah_rooz (F_Frm_Ev_Hokm_Kosor_Kosor.3).
CREATE PROCEDURE [dbo].[taahodat_motabar_Hokm_Kosor_test] (@sal_rooz int, @mah_rooz int, @code_personel nvarchar(50)) AS
SELECT k.code_makhfi, k.code_estekhdam, k.sale_sodor, k.mahe_sodor, k.sale_ejra, k.mahe_ejra,
       k.mabnaye_mohasebe, k.maliat, k.anbashtgar, k.entegal, k.estegrar,
       k.name_taahodat, m.noe_taahodat, m.olaviat, k.sal_etabar, k.mah_etabar, k.moavage_sale_jari, k.moavage_na_pazir,
       k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_taahodat_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_taahodat AS m ON m.name_taahodat = k.name_taahodat AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND k.sale_ejra * 100 + k.mahe_ejra <= @sal_rooz * 100 + @mah_rooz
  AND k.sale_sodor * 100 + k.mahe_sodor = (SELECT MAX(x.sale_sodor * 100 + x.mahe_sodor) FROM dbo.p_av_taahodat_khososiat AS x
        WHERE x.name_taahodat = k.name_taahodat AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND x.sale_ejra * 100 + x.mahe_ejra <= @sal_rooz * 100 + @mah_rooz AND x.sale_sodor * 100 + x.mahe_sodor <= @sal_rooz * 100 + @mah_rooz)
GO

-- Work-time items (karkard) in force in month @sal_rooz/@mah_rooz: the last issue up to that month
-- of each item per employment type. Callers read 0 code_makhfi, 9 name_karkard, 13 noe_karkard (day,
-- hour or minute) and filter by code_estekhdam, olaviat and the organisation codes; the leave types'
-- work-item picker (F1_Frm_Av_karkard) shows the employment type's name (noe_estekhdam).
CREATE PROCEDURE [dbo].[karkard_Ev_Etelaate_Mahane] (@sal_rooz int, @mah_rooz int) AS
SELECT k.code_makhfi, k.code_estekhdam, k.sale_sodor, k.mahe_sodor, k.sale_ejra, k.mahe_ejra,
       k.estegrar, k.entegal, k.anbashtgar, k.name_karkard, k.moavage, m.olaviat, k.Sabt, k.noe_karkard,
       k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy,
       (SELECT TOP (1) e.noe_estekhdam FROM dbo.p_estekhdam AS e WHERE e.code_estekhdam = k.code_estekhdam AND e.code_a = k.code_a AND e.code_sh = k.code_sh AND e.code_b = k.code_b AND e.code_da = k.code_da AND e.code_dy = k.code_dy) AS noe_estekhdam
FROM dbo.p_av_karkard_khososiat AS k
     INNER JOIN dbo.p_av_karkard AS m ON m.name_karkard = k.name_karkard AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND k.sale_sodor * 100 + k.mahe_sodor = (SELECT MAX(x.sale_sodor * 100 + x.mahe_sodor) FROM dbo.p_av_karkard_khososiat AS x
        WHERE x.name_karkard = k.name_karkard AND x.code_estekhdam = k.code_estekhdam AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND x.sale_sodor * 100 + x.mahe_sodor <= @sal_rooz * 100 + @mah_rooz)
GO

-- Leave types in force in month @sal_rooz/@mah_rooz with their ceilings and carry-over limits
-- (D_Frm_Av_Morakhasi_Mojavez, DateFunction): the last setting up to that month of each leave type.
CREATE PROCEDURE [dbo].[morakhasie_motabar] (@sal_rooz int, @mah_rooz int) AS
SELECT m.code_morakhasi, m.code_estekhdam, m.name_karkard, k.sale_ejra, k.mahe_ejra,
       k.sagfe_m_rooz, k.sagfe_m_saat, k.sagfe_m_dagige, k.zakhire_m_rooz, k.zakhire_m_saat, k.zakhire_m_dagige,
       m.megyas, m.noe_morakhasi, m.code_makhfi_karkard, k.estegrar, k.entegale_kol, k.moaser_bazkharid,
       k.adame_sodore_mojavez, k.ejaze_pish_estefade, k.morakhasi_bedune_hogug, k.code_morakhasie_bedune_hogug,
       k.mande_rooz, k.mande_saat, k.mande_dagige, k.mande_sabet, k.zakhire, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy
FROM dbo.p_av_morakhasi_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_morakhasi AS m ON m.code_morakhasi = k.code_morakhasi AND m.code_a = k.code_a AND m.code_sh = k.code_sh AND m.code_b = k.code_b AND m.code_da = k.code_da AND m.code_dy = k.code_dy
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND CAST(k.sale_ejra AS int) * 100 + CAST(k.mahe_ejra AS int) = (SELECT MAX(CAST(x.sale_ejra AS int) * 100 + CAST(x.mahe_ejra AS int))
        FROM dbo.p_av_morakhasi_khososiat AS x WHERE x.code_morakhasi = k.code_morakhasi AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy
          AND CAST(x.sale_ejra AS int) * 100 + CAST(x.mahe_ejra AS int) <= @sal_rooz * 100 + @mah_rooz)
GO

-- Voucher totals per account up to @date (Shamsi yyyy/mm/dd), read by tafrig_bodje_9/10/11 joined on
-- salmali, the account codes and the organisation codes.
CREATE FUNCTION [dbo].[sanad_jam] (@date char(10)) RETURNS table AS RETURN (
SELECT sanad2.salmali, sanad2.code_g, sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_t2,
       SUM(sanad2.mab_bad) AS mab_bad, SUM(sanad2.mab_bas) AS mab_bas,
       sanad2.code_a, sanad2.code_sh, sanad2.code_b, sanad2.code_da, sanad2.code_dy
FROM dbo.sanad2 INNER JOIN dbo.sanad1 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s
     AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND sanad1.code_b = sanad2.code_b
     AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy
WHERE sanad1.date_s <= @date
GROUP BY sanad2.salmali, sanad2.code_g, sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_t2,
         sanad2.code_a, sanad2.code_sh, sanad2.code_b, sanad2.code_da, sanad2.code_dy)
GO

-- Pay results of month @sal/@mah for the village @code_da/@code_dy (payroll lists G_Frm_M_List*:
-- olaviat, code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe and the
-- organisation codes), as the view p_M_Mohasebe_HoGOgShowKoli gives them (arrears under the month
-- that paid them, sal_moaser/mah_moaser: what the month they make up pays under the new decree, the
-- calculation's p_M_Mohasebe_Moavage row, less what that month paid). @code_estakhdam is the
-- employment type (te1 of the payroll reports, t1 of M_Frm_As_Asnad_Riz); 0 in it, in @sal or in
-- @mah takes every type, year or month (G_Frm_M_gozaresh_Hogog_M1 passes month 0 for the whole year,
-- M_Frm_As_Pardakht_Hogog_Per1A 0, 0, 0 for every period).
CREATE FUNCTION [dbo].[p_M_Mohasebe_HogogShowKoliFu] (@code_da char(10), @code_dy nvarchar(50), @code_estakhdam int, @sal int, @mah int)
RETURNS table AS RETURN (
SELECT h.olaviat, h.code_estakhdam, h.sal_jari, h.mah_jari, h.code_p, h.name_amalkar, h.magdar, h.noe_amalkar,
       '1' AS Noe, h.code_a, h.code_sh, h.code_b, h.code_da, h.code_dy
FROM dbo.p_M_Mohasebe_Hogog AS h
WHERE h.code_da = @code_da AND h.code_dy = @code_dy AND (@sal = 0 OR h.sal_jari = @sal) AND (@mah = 0 OR h.mah_jari = @mah)
  AND h.name_amalkar <> N'معوقه' AND (@code_estakhdam = 0 OR h.code_estakhdam = @code_estakhdam)
UNION ALL
SELECT m.olaviat, m.code_estakhdam, m.sal_moaser, m.mah_moaser, m.code_p, m.name_amalkar,
       m.magdar - ISNULL((SELECT SUM(p.magdar) FROM dbo.p_M_Mohasebe_Hogog AS p WHERE p.code_p = m.code_p AND p.sal_jari = m.sal_jari AND p.mah_jari = m.mah_jari
         AND p.name_amalkar = m.name_amalkar AND p.noe_amalkar = m.noe_amalkar AND p.code_a = m.code_a AND p.code_sh = m.code_sh AND p.code_b = m.code_b AND p.code_da = m.code_da AND p.code_dy = m.code_dy), 0) AS magdar, m.noe_amalkar,
       '2' AS Noe, m.code_a, m.code_sh, m.code_b, m.code_da, m.code_dy
FROM dbo.p_M_Mohasebe_Moavage AS m
WHERE m.code_da = @code_da AND m.code_dy = @code_dy AND (@sal = 0 OR m.sal_moaser = @sal) AND (@mah = 0 OR m.mah_moaser = @mah)
  AND (@code_estakhdam = 0 OR m.code_estakhdam = @code_estakhdam))
GO

-- Arrears (moavage) paid in month @sal/@mah (sal_moaser/mah_moaser: the run that computed them, as
-- F_Frm_Ev_Etelaate_Mahane2 and G_Frm_M_gozaresh_Hogog_M0A read them; sal_jari/mah_jari is the month
-- they make up; magdar: what that month pays under the new decree less what it paid) for the village
-- @code_da/@code_dy and employment type @code_estakhdam
-- (G_Frm_M_ListBime2, G_Frm_M_gozaresh_Hogog_M0A); 0 takes every type, year or month, and village
-- '0' every village (M_Frm_As_Pardakht_Hogog1A, Frm_MogayesePhishVaSanad match on code_p).
CREATE FUNCTION [dbo].[p_M_Mohasebe_Moavage_ShowFu] (@code_da char(10), @code_dy nvarchar(50), @code_estakhdam int, @sal int, @mah int)
RETURNS table AS RETURN (
SELECT m.olaviat, m.code_estakhdam, m.sal_jari, m.mah_jari, m.sal_moaser, m.mah_moaser, m.code_p, m.name_amalkar,
       m.magdar - ISNULL((SELECT SUM(p.magdar) FROM dbo.p_M_Mohasebe_Hogog AS p WHERE p.code_p = m.code_p AND p.sal_jari = m.sal_jari AND p.mah_jari = m.mah_jari
         AND p.name_amalkar = m.name_amalkar AND p.noe_amalkar = m.noe_amalkar AND p.code_a = m.code_a AND p.code_sh = m.code_sh AND p.code_b = m.code_b AND p.code_da = m.code_da AND p.code_dy = m.code_dy), 0) AS magdar, m.noe_amalkar, '2' AS Noe, m.code_a, m.code_sh, m.code_b, m.code_da, m.code_dy
FROM dbo.p_M_Mohasebe_Moavage AS m
WHERE (@code_da = '0' OR m.code_da = @code_da) AND (@code_dy = N'0' OR m.code_dy = @code_dy)
  AND (@sal = 0 OR m.sal_moaser = @sal) AND (@mah = 0 OR m.mah_moaser = @mah)
  AND (@code_estakhdam = 0 OR m.code_estakhdam = @code_estakhdam))
GO

-- Staff whose last salary decree up to @dat_payan puts them on medical or unpaid leave from a date up
-- to @date_shoro (F_Frm_Ev_Etelaate_Mahane2 lists them beside personel_motabar_mahane).
CREATE FUNCTION [dbo].[personel_motabar_mahaneMorakhsi] (@date_shoro char(10), @dat_payan char(10)) RETURNS table AS RETURN (
SELECT s.code_p, s.name_k, s.olaviat, s.code_estekhdam, s.sh_hokm, s.name_p, s.family_p, s.date_ejra, s.date_sodor,
       s.code_a, s.code_sh, s.code_b, s.code_da, s.code_dy
FROM dbo.p_Ev_Ahkam_Moshakhasat_show AS s
WHERE (s.vaziat = N'مرخصی پزشکی' OR s.vaziat = N'مرخصی بدون حقوق') AND s.date_ejra <= @date_shoro
  AND s.olaviat = (SELECT MAX(o.olaviat) FROM dbo.p_Ev_Ahkam_Moshakhasat_show AS o WHERE o.code_p = s.code_p
        AND o.code_a = s.code_a AND o.code_sh = s.code_sh AND o.code_b = s.code_b AND o.code_da = s.code_da
        AND o.code_dy = s.code_dy AND o.date_ejra <= @dat_payan AND o.date_sodor <= @dat_payan))
GO

-- Leave taken from @shoro to @payan in fiscal year @code_salmali by staff of employment type
-- @code_estekhdam (DateFunction sums Qi, the days of each permit, per person and leave type);
-- a permit reaches its person through the decree it was issued under (sh_hokm).
CREATE FUNCTION [dbo].[For_morakhasi_rafte_jadid] (@shoro char(10), @payan char(10), @code_salmali int, @code_estekhdam int)
RETURNS table AS RETURN (
SELECT h.code_p, m.code_morakhasi, m.jam_rooz AS Qi, m.start_date, m.end_date, m.shomare, m.code_a, m.code_sh, m.code_b, m.code_da, m.code_dy
FROM dbo.p_av_morakhasi_mojavez AS m
     INNER JOIN dbo.p_Ev_Ahkam_Moshakhasat AS h ON h.sh_hokm = m.sh_hokm AND h.code_a = m.code_a AND h.code_sh = m.code_sh AND h.code_b = m.code_b AND h.code_da = m.code_da AND h.code_dy = m.code_dy
WHERE m.salmali = @code_salmali AND m.start_date >= @shoro AND m.start_date <= @payan
  AND h.code_estakhdam = @code_estekhdam AND ISNULL(m.flag, 0) = 0)
GO

-- Payroll voucher of employment type @code_estekhdam for month @sal/@mah of the village @code_da/@code_dy,
-- one line per pay result (M_Frm_As_Asnad_Riz.db_show sums them per account and keeps the net side;
-- its checks before the call name the accounts used: p_ep_hasab for each person's net pay, p_shobe for
-- the organisations). The accounts of benefits, deductions, loans and employer obligations are those set
-- per employment type (*_estekhdam_hesab, as the bonus voucher reads p_mazaya_estekhdam_hesab), found by
-- the name the calculation stores in name_amalkar; a deduction with no such row (the tax, whose account
-- معرفی کسورات keeps on its first tab) books to its own account in p_av_moarefi_kosorat, where one is set. noe2 orders the lines: 1 benefits (debit),
-- 2 deductions and loans (credit), 3 employer obligations (debit), 4 the same owed to their organisation's
-- branch (credit), 5 net pay to each person's payable account (credit, row sum_daryafti).
CREATE FUNCTION [dbo].[p_sanad_hogog_f] (@code_da char(10), @code_dy nvarchar(50), @salmali int, @code_estekhdam int, @sal int, @mah int)
RETURNS table AS RETURN (
SELECT e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.code_v1, e.code_v2, e.code_m1, e.code_m2, e.code_m3,
       h.magdar AS bad, 0 AS bas, 1 AS noe2, h.code_p, h.name_amalkar, h.code_a, h.code_sh, h.code_b, h.code_da, h.code_dy
FROM dbo.p_M_Mohasebe_Hogog AS h
     INNER JOIN dbo.p_mazaya_estekhdam_hesab AS e ON e.name_mazaya = h.name_amalkar AND e.code_estekhdam = h.code_estakhdam AND e.code_a = h.code_a AND e.code_sh = h.code_sh AND e.code_b = h.code_b AND e.code_da = h.code_da AND e.code_dy = h.code_dy
WHERE h.code_da = @code_da AND h.code_dy = @code_dy AND h.code_estakhdam = @code_estekhdam AND h.sal_jari = @sal AND h.mah_jari = @mah
UNION ALL
SELECT e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.code_v1, e.code_v2, e.code_m1, e.code_m2, e.code_m3,
       0, h.magdar, 2, h.code_p, h.name_amalkar, h.code_a, h.code_sh, h.code_b, h.code_da, h.code_dy
FROM dbo.p_M_Mohasebe_Hogog AS h
     INNER JOIN dbo.p_kosorat_estekhdam_hesab AS e ON e.name_kosorat = h.name_amalkar AND e.code_estekhdam = h.code_estakhdam AND e.code_a = h.code_a AND e.code_sh = h.code_sh AND e.code_b = h.code_b AND e.code_da = h.code_da AND e.code_dy = h.code_dy
WHERE h.code_da = @code_da AND h.code_dy = @code_dy AND h.code_estakhdam = @code_estekhdam AND h.sal_jari = @sal AND h.mah_jari = @mah
UNION ALL
SELECT m.code_g, m.code_k, m.code_m, m.code_t, m.code_t2, m.code_v1, m.code_v2, m.code_m1, m.code_m2, m.code_m3,
       0, h.magdar, 2, h.code_p, h.name_amalkar, h.code_a, h.code_sh, h.code_b, h.code_da, h.code_dy
FROM dbo.p_M_Mohasebe_Hogog AS h
     INNER JOIN dbo.p_av_moarefi_kosorat AS m ON m.name_kosorat = h.name_amalkar AND m.code_g > 0 AND m.code_a = h.code_a AND m.code_sh = h.code_sh AND m.code_b = h.code_b AND m.code_da = h.code_da AND m.code_dy = h.code_dy
WHERE h.code_da = @code_da AND h.code_dy = @code_dy AND h.code_estakhdam = @code_estekhdam AND h.sal_jari = @sal AND h.mah_jari = @mah
  AND NOT EXISTS (SELECT 1 FROM dbo.p_kosorat_estekhdam_hesab AS e WHERE e.name_kosorat = h.name_amalkar AND e.code_estekhdam = h.code_estakhdam AND e.code_a = h.code_a AND e.code_sh = h.code_sh AND e.code_b = h.code_b AND e.code_da = h.code_da AND e.code_dy = h.code_dy)
UNION ALL
SELECT e.code_g, e.code_k, e.code_m, e.code_t, 0, N'0', N'0', 0, 0, 0,
       0, h.magdar, 2, h.code_p, h.name_amalkar, h.code_a, h.code_sh, h.code_b, h.code_da, h.code_dy
FROM dbo.p_M_Mohasebe_Hogog AS h
     INNER JOIN dbo.p_vam_estekhdam_hesab AS e ON e.name_vam = h.name_amalkar AND e.code_estekhdam = h.code_estakhdam AND e.code_a = h.code_a AND e.code_sh = h.code_sh AND e.code_b = h.code_b AND e.code_da = h.code_da AND e.code_dy = h.code_dy
WHERE h.code_da = @code_da AND h.code_dy = @code_dy AND h.code_estakhdam = @code_estekhdam AND h.sal_jari = @sal AND h.mah_jari = @mah
UNION ALL
SELECT e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.code_v1, e.code_v2, e.code_m1, e.code_m2, e.code_m3,
       h.magdar, 0, 3, h.code_p, h.name_amalkar, h.code_a, h.code_sh, h.code_b, h.code_da, h.code_dy
FROM dbo.p_M_Mohasebe_Hogog AS h
     INNER JOIN dbo.p_taahodat_estekhdam_hesab AS e ON e.name_taahodat = h.name_amalkar AND e.code_estekhdam = h.code_estakhdam AND e.code_a = h.code_a AND e.code_sh = h.code_sh AND e.code_b = h.code_b AND e.code_da = h.code_da AND e.code_dy = h.code_dy
WHERE h.code_da = @code_da AND h.code_dy = @code_dy AND h.code_estakhdam = @code_estekhdam AND h.sal_jari = @sal AND h.mah_jari = @mah
UNION ALL
SELECT (SELECT TOP (1) x.[code_g] FROM dbo.[p_sazeman] AS s INNER JOIN dbo.[p_shobe] AS x ON x.code_shobe = s.code_shobe AND x.code_a = s.code_a AND x.code_sh = s.code_sh AND x.code_b = s.code_b AND x.code_da = s.code_da AND x.code_dy = s.code_dy WHERE s.code_sazeman = m.code_sazeman AND s.code_a = m.code_a AND s.code_sh = m.code_sh AND s.code_b = m.code_b AND s.code_da = m.code_da AND s.code_dy = m.code_dy), (SELECT TOP (1) x.[code_k] FROM dbo.[p_sazeman] AS s INNER JOIN dbo.[p_shobe] AS x ON x.code_shobe = s.code_shobe AND x.code_a = s.code_a AND x.code_sh = s.code_sh AND x.code_b = s.code_b AND x.code_da = s.code_da AND x.code_dy = s.code_dy WHERE s.code_sazeman = m.code_sazeman AND s.code_a = m.code_a AND s.code_sh = m.code_sh AND s.code_b = m.code_b AND s.code_da = m.code_da AND s.code_dy = m.code_dy),
       (SELECT TOP (1) x.[code_m] FROM dbo.[p_sazeman] AS s INNER JOIN dbo.[p_shobe] AS x ON x.code_shobe = s.code_shobe AND x.code_a = s.code_a AND x.code_sh = s.code_sh AND x.code_b = s.code_b AND x.code_da = s.code_da AND x.code_dy = s.code_dy WHERE s.code_sazeman = m.code_sazeman AND s.code_a = m.code_a AND s.code_sh = m.code_sh AND s.code_b = m.code_b AND s.code_da = m.code_da AND s.code_dy = m.code_dy), (SELECT TOP (1) x.[code_t] FROM dbo.[p_sazeman] AS s INNER JOIN dbo.[p_shobe] AS x ON x.code_shobe = s.code_shobe AND x.code_a = s.code_a AND x.code_sh = s.code_sh AND x.code_b = s.code_b AND x.code_da = s.code_da AND x.code_dy = s.code_dy WHERE s.code_sazeman = m.code_sazeman AND s.code_a = m.code_a AND s.code_sh = m.code_sh AND s.code_b = m.code_b AND s.code_da = m.code_da AND s.code_dy = m.code_dy),
       (SELECT TOP (1) x.[code_t2] FROM dbo.[p_sazeman] AS s INNER JOIN dbo.[p_shobe] AS x ON x.code_shobe = s.code_shobe AND x.code_a = s.code_a AND x.code_sh = s.code_sh AND x.code_b = s.code_b AND x.code_da = s.code_da AND x.code_dy = s.code_dy WHERE s.code_sazeman = m.code_sazeman AND s.code_a = m.code_a AND s.code_sh = m.code_sh AND s.code_b = m.code_b AND s.code_da = m.code_da AND s.code_dy = m.code_dy), (SELECT TOP (1) x.[code_v1] FROM dbo.[p_sazeman] AS s INNER JOIN dbo.[p_shobe] AS x ON x.code_shobe = s.code_shobe AND x.code_a = s.code_a AND x.code_sh = s.code_sh AND x.code_b = s.code_b AND x.code_da = s.code_da AND x.code_dy = s.code_dy WHERE s.code_sazeman = m.code_sazeman AND s.code_a = m.code_a AND s.code_sh = m.code_sh AND s.code_b = m.code_b AND s.code_da = m.code_da AND s.code_dy = m.code_dy),
       (SELECT TOP (1) x.[code_v2] FROM dbo.[p_sazeman] AS s INNER JOIN dbo.[p_shobe] AS x ON x.code_shobe = s.code_shobe AND x.code_a = s.code_a AND x.code_sh = s.code_sh AND x.code_b = s.code_b AND x.code_da = s.code_da AND x.code_dy = s.code_dy WHERE s.code_sazeman = m.code_sazeman AND s.code_a = m.code_a AND s.code_sh = m.code_sh AND s.code_b = m.code_b AND s.code_da = m.code_da AND s.code_dy = m.code_dy), 0, 0, 0,
       0, h.magdar, 4, h.code_p, h.name_amalkar, h.code_a, h.code_sh, h.code_b, h.code_da, h.code_dy
FROM dbo.p_M_Mohasebe_Hogog AS h
     INNER JOIN dbo.p_av_moarefi_taahodat AS m ON m.name_taahodat = h.name_amalkar AND m.code_a = h.code_a AND m.code_sh = h.code_sh AND m.code_b = h.code_b AND m.code_da = h.code_da AND m.code_dy = h.code_dy
WHERE h.code_da = @code_da AND h.code_dy = @code_dy AND h.code_estakhdam = @code_estekhdam AND h.sal_jari = @sal AND h.mah_jari = @mah
  AND h.name_amalkar IN (SELECT e.name_taahodat FROM dbo.p_taahodat_estekhdam_hesab AS e WHERE e.code_estekhdam = h.code_estakhdam AND e.code_a = h.code_a AND e.code_sh = h.code_sh AND e.code_b = h.code_b AND e.code_da = h.code_da AND e.code_dy = h.code_dy)
UNION ALL
SELECT p.code_ghp, p.code_khp, p.code_mhp, p.code_thp, p.code_t2hp, CAST(p.code_V1hp AS nvarchar(50)), CAST(p.code_V2hp AS nvarchar(50)), 0, 0, 0,
       0, h.magdar, 5, h.code_p, h.name_amalkar, h.code_a, h.code_sh, h.code_b, h.code_da, h.code_dy
FROM dbo.p_M_Mohasebe_Hogog AS h
     INNER JOIN dbo.p_ep_hasab AS p ON p.code_p = h.code_p AND p.code_a = h.code_a AND p.code_sh = h.code_sh AND p.code_b = h.code_b AND p.code_da = h.code_da AND p.code_dy = h.code_dy
WHERE h.code_da = @code_da AND h.code_dy = @code_dy AND h.code_estakhdam = @code_estekhdam AND h.sal_jari = @sal AND h.mah_jari = @mah AND h.noe_amalkar = 'sum_daryafti')
GO

-- ---------------------------------------------------------------------------------------------
-- Views of the chart of accounts that the code reads but never creates.
-- ---------------------------------------------------------------------------------------------

-- Every account of the four-level chart (group code_g / kol code_k / moein code_m / tafsili code_t /
-- tafsili2 code_t2) with its code (code_h) and name (name_m); the lower levels are 0 on the upper
-- rows. Read by account pickers and code/name look-ups across calriro, Miritor and mivirel.
CREATE VIEW [dbo].[code_hasab] AS
SELECT k.code_h, k.code_g, k.salmali, k.code_k, 0 AS code_m, 0 AS code_t, 0 AS code_t2, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy,
       k.name_k AS name_m, N'' AS Bank_name, 1 AS RCode, 0 AS noe_vabaste
FROM dbo.kol_hasab AS k
UNION ALL
SELECT m.code_h, m.code_g, m.salmali, m.code_k, m.code_m, 0, 0, m.code_a, m.code_sh, m.code_b, m.code_da, m.code_dy, m.name_m, N'', 2, m.noe_vabaste
FROM dbo.moein_hasab AS m
UNION ALL
SELECT t.code_h, t.code_g, t.salmali, t.code_k, t.code_m, t.code_t, 0, t.code_a, t.code_sh, t.code_b, t.code_da, t.code_dy, t.name_t, N'', 3, t.noe_vabaste
FROM dbo.tafsili_hasab AS t
UNION ALL
SELECT t2.code_h, t2.code_g, t2.salmali, t2.code_k, t2.code_m, t2.code_t, t2.code_t2, t2.code_a, t2.code_sh, t2.code_b, t2.code_da, t2.code_dy, t2.name_t2, N'', 4, t2.noe_vabaste
FROM dbo.tafsili_hasab2 AS t2
GO

-- The same accounts with the codes and names of every level above them (code_hk/name_k,
-- code_hm/name_m, code_ht/name_t, code_h_t2/name_t2, name_g): budget views, budget and voucher
-- reports, SelbeTo's account picker (Sabt = 0, the upper rows have 0 in the lower codes).
CREATE VIEW [dbo].[serch_hasab] AS
SELECT k.salmali, k.code_g, k.code_k, 0 AS code_m, 0 AS code_t, 0 AS code_t2, N'' AS name_t2, '' AS code_h_t2, k.code_a, k.code_sh, k.code_b, k.code_da, k.code_dy,
       k.code_h AS code_hk, k.name_k, '' AS code_hm, N'' AS name_m, '' AS code_ht, N'' AS name_t,
       k.code_h, k.name_k AS name_h, 0 AS sabt,
       (SELECT TOP (1) g.name_g FROM dbo.goroh_hasab AS g WHERE g.salmali = k.salmali AND g.code_g = k.code_g AND g.code_a = k.code_a AND g.code_sh = k.code_sh AND g.code_b = k.code_b AND g.code_da = k.code_da AND g.code_dy = k.code_dy) AS name_g
FROM dbo.kol_hasab AS k
UNION ALL
SELECT m.salmali, m.code_g, m.code_k, m.code_m, 0, 0, N'', '', m.code_a, m.code_sh, m.code_b, m.code_da, m.code_dy, k.code_h, k.name_k, m.code_h, m.name_m, '', N'',
       m.code_h, m.name_m, 0,
       (SELECT TOP (1) g.name_g FROM dbo.goroh_hasab AS g WHERE g.salmali = m.salmali AND g.code_g = m.code_g AND g.code_a = m.code_a AND g.code_sh = m.code_sh AND g.code_b = m.code_b AND g.code_da = m.code_da AND g.code_dy = m.code_dy)
FROM dbo.moein_hasab AS m
     LEFT OUTER JOIN dbo.kol_hasab AS k ON k.salmali = m.salmali AND k.code_g = m.code_g AND k.code_k = m.code_k AND k.code_a = m.code_a AND k.code_sh = m.code_sh AND k.code_b = m.code_b AND k.code_da = m.code_da AND k.code_dy = m.code_dy
UNION ALL
SELECT t.salmali, t.code_g, t.code_k, t.code_m, t.code_t, 0, N'', '', t.code_a, t.code_sh, t.code_b, t.code_da, t.code_dy, k.code_h, k.name_k, m.code_h, m.name_m,
       t.code_h, t.name_t, t.code_h, t.name_t, 0,
       (SELECT TOP (1) g.name_g FROM dbo.goroh_hasab AS g WHERE g.salmali = t.salmali AND g.code_g = t.code_g AND g.code_a = t.code_a AND g.code_sh = t.code_sh AND g.code_b = t.code_b AND g.code_da = t.code_da AND g.code_dy = t.code_dy)
FROM dbo.tafsili_hasab AS t
     LEFT OUTER JOIN dbo.kol_hasab AS k ON k.salmali = t.salmali AND k.code_g = t.code_g AND k.code_k = t.code_k AND k.code_a = t.code_a AND k.code_sh = t.code_sh AND k.code_b = t.code_b AND k.code_da = t.code_da AND k.code_dy = t.code_dy
     LEFT OUTER JOIN dbo.moein_hasab AS m ON m.salmali = t.salmali AND m.code_g = t.code_g AND m.code_k = t.code_k AND m.code_m = t.code_m AND m.code_a = t.code_a AND m.code_sh = t.code_sh AND m.code_b = t.code_b AND m.code_da = t.code_da AND m.code_dy = t.code_dy
UNION ALL
SELECT t2.salmali, t2.code_g, t2.code_k, t2.code_m, t2.code_t, t2.code_t2, t2.name_t2, t2.code_h, t2.code_a, t2.code_sh, t2.code_b, t2.code_da, t2.code_dy, k.code_h, k.name_k,
       m.code_h, m.name_m, t.code_h, t.name_t, t2.code_h, t2.name_t2, 0,
       (SELECT TOP (1) g.name_g FROM dbo.goroh_hasab AS g WHERE g.salmali = t2.salmali AND g.code_g = t2.code_g AND g.code_a = t2.code_a AND g.code_sh = t2.code_sh AND g.code_b = t2.code_b AND g.code_da = t2.code_da AND g.code_dy = t2.code_dy)
FROM dbo.tafsili_hasab2 AS t2
     LEFT OUTER JOIN dbo.kol_hasab AS k ON k.salmali = t2.salmali AND k.code_g = t2.code_g AND k.code_k = t2.code_k AND k.code_a = t2.code_a AND k.code_sh = t2.code_sh AND k.code_b = t2.code_b AND k.code_da = t2.code_da AND k.code_dy = t2.code_dy
     LEFT OUTER JOIN dbo.moein_hasab AS m ON m.salmali = t2.salmali AND m.code_g = t2.code_g AND m.code_k = t2.code_k AND m.code_m = t2.code_m AND m.code_a = t2.code_a AND m.code_sh = t2.code_sh AND m.code_b = t2.code_b AND m.code_da = t2.code_da AND m.code_dy = t2.code_dy
     LEFT OUTER JOIN dbo.tafsili_hasab AS t ON t.salmali = t2.salmali AND t.code_g = t2.code_g AND t.code_k = t2.code_k AND t.code_m = t2.code_m
        AND t.code_t = t2.code_t AND t.code_a = t2.code_a AND t.code_sh = t2.code_sh AND t.code_b = t2.code_b AND t.code_da = t2.code_da AND t.code_dy = t2.code_dy
GO

-- The year's budget lines (boje) as the budget forms and reports read them: the amount after
-- amendments (sum_mande = approved + increases - decreases) and the account's name at its level.
CREATE VIEW [dbo].[boje_kol] AS
SELECT b.salmali, b.code_g, b.code_k, b.code_m, b.code_t, b.mab_m, b.mab_af, b.mab_ka, b.code_h, b.sabt_b, b.fahal,
       b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy, b.sabt_m, ISNULL(b.code_t2, 0) AS code_t2,
       CAST(ISNULL(b.mab_m, 0) + ISNULL(b.mab_af, 0) - ISNULL(b.mab_ka, 0) AS numeric(18, 0)) AS sum_mande,
       (SELECT TOP (1) s.name_h FROM dbo.serch_hasab AS s WHERE s.salmali = b.salmali AND s.code_g = b.code_g AND s.code_k = b.code_k AND s.code_m = b.code_m
           AND s.code_t = b.code_t AND s.code_t2 = ISNULL(b.code_t2, 0) AND s.code_a = b.code_a AND s.code_sh = b.code_sh AND s.code_b = b.code_b AND s.code_da = b.code_da AND s.code_dy = b.code_dy) AS name_t2
FROM dbo.boje AS b
GO

-- Every account of the chart at each level (the voucher lines' code lookup, the account pickers):
-- its own code and name, its general and subsidiary accounts and group as serch_hasab gives them,
-- and whether it takes related accounts (noe_vabaste). name, id and code are the warehouse's
-- account columns (its own database) and stay empty here.
CREATE VIEW [dbo].[hasab_kol] AS
SELECT s.code_g, s.code_k, s.code_m, s.code_t, s.code_h, s.name_h, s.salmali, s.code_t2, s.code_a, s.code_sh, s.code_b, s.code_da, s.code_dy,
       CAST(NULL AS nvarchar(200)) AS name, CAST(NULL AS int) AS id, CAST(NULL AS numeric(18, 0)) AS code,
       (SELECT TOP (1) c.noe_vabaste FROM dbo.code_hasab AS c WHERE c.salmali = s.salmali AND c.code_g = s.code_g AND c.code_k = s.code_k AND c.code_m = s.code_m
           AND c.code_t = s.code_t AND c.code_t2 = s.code_t2 AND c.code_a = s.code_a AND c.code_sh = s.code_sh AND c.code_b = s.code_b AND c.code_da = s.code_da AND c.code_dy = s.code_dy) AS noe_vabaste,
       s.code_hm, s.name_m, s.code_hk, s.name_k, s.name_g
FROM dbo.serch_hasab AS s
GO

-- Over hasab_kol, so made after it.
CREATE VIEW [dbo].[moshakashat_chek_k] AS SELECT        sanad2.code_gd, sanad2.code_kd, sanad2.code_md, sanad2.code_td, sanad2.code_hd, hasab_kol.name_h, sanad2.dae_ch, sanad2.mab_bas, sanad2.vagh, sanad2.code_g,     sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_s, sanad2.r, sanad2.salmali, sanad2.code_a, sanad2.code_sh, sanad2.code_b, sanad2.code_da,    sanad2.code_dy, sanad2.code_t2d, sanad2.code_t2, sanad2.code_goroh, sanad2.code_zirgoroh, zirgroh_vabaste.name_m, sanad2.code_goroh_d, sanad2.code_zirgoroh_d,     sanad2.Telephone, sanad2.Adres, sanad2.shomare, sanad2.ShomareSheba, sanad2.Nazadebank, sanad2.ShMelli FROM            sanad2 INNER JOIN   hasab_kol ON sanad2.salmali = hasab_kol.salmali AND sanad2.code_gd = hasab_kol.code_g AND sanad2.code_kd = hasab_kol.code_k AND sanad2.code_md = hasab_kol.code_m AND     sanad2.code_td = hasab_kol.code_t AND sanad2.code_a = hasab_kol.code_a AND sanad2.code_sh = hasab_kol.code_sh AND sanad2.code_b = hasab_kol.code_b AND    sanad2.code_da = hasab_kol.code_da AND sanad2.code_dy = hasab_kol.code_dy AND sanad2.code_t2d = hasab_kol.code_t2 LEFT OUTER JOIN  zirgroh_vabaste ON sanad2.code_zirgoroh_d = zirgroh_vabaste.code_m AND sanad2.code_goroh_d = zirgroh_vabaste.code_groh AND sanad2.code_dy = zirgroh_vabaste.code_dy AND      sanad2.code_da = zirgroh_vabaste.code_da AND sanad2.code_b = zirgroh_vabaste.code_b AND sanad2.code_sh = zirgroh_vabaste.code_sh AND    sanad2.code_a = zirgroh_vabaste.code_a AND sanad2.salmali = zirgroh_vabaste.salmali
GO

-- The code ALTERs this view at start once it has added PayanKar, PayanKarn, azafekarin, bime, eidin, jimen, mabalg_jozen, maliyat, mamoriatn, refahi; until then
-- those columns read NULL here.
CREATE VIEW [dbo].[p_As_Pardakht_Hogog_show] AS SELECT        p_As_Pardakht_Hogog.code, p_As_Pardakht_Hogog.code_p, p_etlate_persnel.name_p, p_etlate_persnel.family_p,     CASE WHEN zirgroh_vabaste.code_m > '0' THEN rtrim(hasab_kol.code_h) + CAST(zirgroh_vabaste.code_groh AS nvarchar(10)) + CAST(zirgroh_vabaste.code_m AS nvarchar(10))    ELSE hasab_kol.code_h END AS code_h, CASE WHEN zirgroh_vabaste.code_m > '0' THEN zirgroh_vabaste.name_m ELSE hasab_kol.name_h END AS name_h, hasab_kol.salmali,   p_sal_mali.shoro, p_sal_mali.payan, p_As_Pardakht_Hogog.mabalg_joze, hasab_kol.code_g, hasab_kol.code_k, hasab_kol.code_m, hasab_kol.code_t,     p_As_Pardakht_Hogog.salmali AS Expr1, p_As_Pardakht_Hogog.azafekari, p_As_Pardakht_Hogog.mamoriat, p_As_Pardakht_Hogog.jime, p_As_Pardakht_Hogog.eidi,    p_As_Pardakht_Hogog_sarbarg.sal, p_As_Pardakht_Hogog_sarbarg.mah, p_As_Pardakht_Hogog_sarbarg.noe_mande, p_As_Pardakht_Hogog_sarbarg.sh_sanad,     p_As_Pardakht_Hogog_sarbarg.flag, p_ep_hasab.code_t2hp, p_ep_hasab.code_V1hp, p_ep_hasab.code_V2hp, hasab_kol.code_t2, p_As_Pardakht_Hogog.code_a,      p_As_Pardakht_Hogog.code_sh, p_As_Pardakht_Hogog.code_b, p_As_Pardakht_Hogog.code_da, p_As_Pardakht_Hogog.code_dy, p_As_Pardakht_Hogog.sepordeBarhogog, NULL AS [bime] , NULL AS [maliyat], NULL AS [azafekarin], NULL AS [mamoriatn], NULL AS [jimen], NULL AS [eidin],NULL AS [mabalg_jozen], p_etlate_persnel.code_mali,NULL AS [PayanKar],NULL AS [PayanKarn] , NULL AS [refahi]    FROM            p_As_Pardakht_Hogog INNER JOIN    p_etlate_persnel ON p_As_Pardakht_Hogog.code_p = p_etlate_persnel.code_p AND p_As_Pardakht_Hogog.code_a = p_etlate_persnel.code_a AND    p_As_Pardakht_Hogog.code_sh = p_etlate_persnel.code_sh AND p_As_Pardakht_Hogog.code_b = p_etlate_persnel.code_b AND   p_As_Pardakht_Hogog.code_da = p_etlate_persnel.code_da AND p_As_Pardakht_Hogog.code_dy = p_etlate_persnel.code_dy INNER JOIN     p_ep_hasab ON p_As_Pardakht_Hogog.code_p = p_ep_hasab.code_p AND p_As_Pardakht_Hogog.code_a = p_ep_hasab.code_a AND     p_As_Pardakht_Hogog.code_sh = p_ep_hasab.code_sh AND p_As_Pardakht_Hogog.code_b = p_ep_hasab.code_b AND p_As_Pardakht_Hogog.code_da = p_ep_hasab.code_da AND     p_As_Pardakht_Hogog.code_dy = p_ep_hasab.code_dy INNER JOIN    hasab_kol ON p_ep_hasab.code_ghp = hasab_kol.code_g AND p_ep_hasab.code_khp = hasab_kol.code_k AND p_ep_hasab.code_mhp = hasab_kol.code_m AND     p_ep_hasab.code_thp = hasab_kol.code_t AND p_As_Pardakht_Hogog.salmali = hasab_kol.salmali AND p_ep_hasab.code_t2hp = hasab_kol.code_t2 AND    p_ep_hasab.code_a = hasab_kol.code_a AND p_ep_hasab.code_sh = hasab_kol.code_sh AND p_ep_hasab.code_b = hasab_kol.code_b AND    p_ep_hasab.code_da = hasab_kol.code_da AND p_ep_hasab.code_dy = hasab_kol.code_dy INNER JOIN    p_sal_mali ON hasab_kol.salmali = p_sal_mali.code AND hasab_kol.code_a = p_sal_mali.code_a AND hasab_kol.code_sh = p_sal_mali.code_sh AND   hasab_kol.code_b = p_sal_mali.code_b AND hasab_kol.code_da = p_sal_mali.code_da AND hasab_kol.code_dy = p_sal_mali.code_dy INNER JOIN     p_As_Pardakht_Hogog_sarbarg ON p_As_Pardakht_Hogog.salmali = p_As_Pardakht_Hogog_sarbarg.salmali AND p_As_Pardakht_Hogog.code = p_As_Pardakht_Hogog_sarbarg.code AND     p_As_Pardakht_Hogog.code_a = p_As_Pardakht_Hogog_sarbarg.code_a AND p_As_Pardakht_Hogog.code_sh = p_As_Pardakht_Hogog_sarbarg.code_sh AND     p_As_Pardakht_Hogog.code_b = p_As_Pardakht_Hogog_sarbarg.code_b AND p_As_Pardakht_Hogog.code_da = p_As_Pardakht_Hogog_sarbarg.code_da AND    p_As_Pardakht_Hogog.code_dy = p_As_Pardakht_Hogog_sarbarg.code_dy LEFT OUTER JOIN     zirgroh_vabaste ON hasab_kol.code_dy = zirgroh_vabaste.code_dy AND hasab_kol.code_da = zirgroh_vabaste.code_da AND hasab_kol.code_b = zirgroh_vabaste.code_b AND       hasab_kol.code_sh = zirgroh_vabaste.code_sh AND hasab_kol.code_a = zirgroh_vabaste.code_a AND hasab_kol.salmali = zirgroh_vabaste.salmali AND    p_ep_hasab.code_V1hp = zirgroh_vabaste.code_groh AND p_ep_hasab.code_V2hp = zirgroh_vabaste.code_m
GO

-- Revenue and expense budget amounts per account with the account names, one shape for both
-- (tafrig_bodje_10: approved mab_boje_m, proposed mab_boje_p, amended mab_boje_motamem(_p)).
-- The company database is one organisation: Id is 0 and the level flags 1.
CREATE VIEW [dbo].[boje_jam] AS
SELECT b.salmali, b.code_g, b.code_k, b.code_m, b.code_t, b.code_t2, s.code_hk, s.name_k, s.code_hm, s.name_m, s.code_ht, s.name_t,
       s.code_h_t2, s.name_t2, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy, b.mab_boje_p, b.mab_boje_m, b.mab_boje_motamem, b.mab_boje_motamem_p,
       0 AS Id, 1 AS sabtos, 1 AS sabtsh, 1 AS sabtba, 1 AS sabtda, 1 AS sabtdy
FROM dbo.budje_pishnahadi_daramad AS b
     LEFT OUTER JOIN dbo.serch_hasab AS s ON s.salmali = b.salmali AND s.code_g = b.code_g AND s.code_k = b.code_k AND s.code_m = b.code_m
        AND s.code_t = b.code_t AND s.code_t2 = b.code_t2 AND s.code_a = b.code_a AND s.code_sh = b.code_sh AND s.code_b = b.code_b AND s.code_da = b.code_da AND s.code_dy = b.code_dy
UNION ALL
SELECT b.salmali, b.code_g, b.code_k, b.code_m, b.code_t, b.code_t2, s.code_hk, s.name_k, s.code_hm, s.name_m, s.code_ht, s.name_t,
       s.code_h_t2, s.name_t2, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy, b.mab_pishnadi, b.mab_mosavab, b.mab_motamem, b.mab_motamem_p,
       0, 1, 1, 1, 1, 1
FROM dbo.budje_pishnahadi_hazinejari AS b
     LEFT OUTER JOIN dbo.serch_hasab AS s ON s.salmali = b.salmali AND s.code_g = b.code_g AND s.code_k = b.code_k AND s.code_m = b.code_m
        AND s.code_t = b.code_t AND s.code_t2 = b.code_t2 AND s.code_a = b.code_a AND s.code_sh = b.code_sh AND s.code_b = b.code_b AND s.code_da = b.code_da AND s.code_dy = b.code_dy
GO

-- ---------------------------------------------------------------------------------------------
-- Bravara: the household register view its other View_Khanevar* views and forms read.
-- ---------------------------------------------------------------------------------------------
-- Household members with their household's address (CodeKhanevar is the household's id).
CREATE VIEW [dbo].[View_Khanevar] AS
SELECT a.*, k.Address, k.Phone, k.Saken, k.Khiaban, k.Kuche, k.Pelak, k.CodePosti
FROM dbo.Table_ER_Khanevar_Afrad AS a
     LEFT OUTER JOIN dbo.Table_ER_Khanevar AS k ON k.id = a.CodeKhanevar AND k.code_dy = a.code_dy
GO

CREATE VIEW [dbo].[AddressAllShow] AS
SELECT b.*,
       z.email AS [email],
       z.shomaretamas AS [Mobile],
       z.shahr AS [name_shahr],
       z.tel AS [tel],
       z.fax AS [Fax],
       z.Ostan AS [name_ostan]
FROM dbo.[AddressAll] AS b
     LEFT OUTER JOIN dbo.zirgroh_vabaste_Address AS z ON z.code_groh = b.v1 AND CAST(z.code_m AS nvarchar(50)) = b.v2 AND z.salmali = b.salmali AND z.code_a = b.code_a
        AND z.code_sh = b.code_sh AND z.code_b = b.code_b AND z.code_da = b.code_da AND z.code_dy = b.code_dy AND ISNULL(z.code_m1, 0) = 0 AND ISNULL(z.code_m2, 0) = 0 AND ISNULL(z.code_m3, 0) = 0
GO

CREATE VIEW [dbo].[boje_aSho] AS
SELECT b.*
FROM dbo.[boje_a] AS b
GO

CREATE VIEW [dbo].[budje_pishnahadi_daramad_sh] AS
SELECT b.*
FROM dbo.[budje_pishnahadi_daramad] AS b
GO

CREATE VIEW [dbo].[budje_pishnahadi_daramad_shO] AS
SELECT b.*
FROM dbo.[budje_pishnahadi_daramad] AS b
GO

CREATE VIEW [dbo].[budje_pishnahadi_daramadi_a] AS
SELECT b.*
FROM dbo.[budje_pishnahadi_daramad] AS b
GO

CREATE VIEW [dbo].[budje_pishnahadi_hazineomrani_amaliatproge_show] AS
SELECT b.*,
       CAST(NULL AS nvarchar(200)) AS [ms_name_amaliat],
       CAST(NULL AS nvarchar(200)) AS [ms_name_vahed],
       CAST(NULL AS nvarchar(200)) AS [mt_name_amaliat],
       CAST(NULL AS nvarchar(200)) AS [mt_name_vahed],
       CAST(NULL AS nvarchar(200)) AS [pi_name_amaliat],
       CAST(NULL AS nvarchar(200)) AS [pi_name_vahed],
       CAST(NULL AS nvarchar(200)) AS [p_mt_name_amaliat],
       CAST(NULL AS nvarchar(200)) AS [p_mt_name_vahed]
FROM dbo.[budje_pishnahadi_hazineomrani_amaliatproge] AS b
GO

CREATE VIEW [dbo].[code_hasabvabaste] AS
SELECT CAST(RTRIM(CAST(z.code_groh AS nvarchar(10))) + RTRIM(CAST(z.code_m AS nvarchar(10)))
            + CASE WHEN ISNULL(z.code_m1, 0) > 0 THEN RTRIM(CAST(z.code_m1 AS nvarchar(10))) ELSE N'' END
            + CASE WHEN ISNULL(z.code_m2, 0) > 0 THEN RTRIM(CAST(z.code_m2 AS nvarchar(10))) ELSE N'' END
            + CASE WHEN ISNULL(z.code_m3, 0) > 0 THEN RTRIM(CAST(z.code_m3 AS nvarchar(10))) ELSE N'' END AS nvarchar(50)) AS code_h,
       0 AS code_g, z.salmali, 0 AS code_k, z.code_m, 0 AS code_t, 0 AS code_t2, z.code_a, z.code_sh, z.code_b, z.code_da, z.code_dy,
       z.name_m, N'' AS Bank_name, 0 AS RCode, 0 AS noe_vabaste,
       z.code_groh AS [code_groh],
       z.code_m1 AS [code_m1],
       z.code_m2 AS [code_m2],
       z.code_m3 AS [code_m3],
       z.gofl AS [gofl],
       (SELECT TOP (1) g.name_m FROM dbo.groh_vabaste AS g WHERE g.code_m = z.code_groh AND g.salmali = z.salmali AND g.code_a = z.code_a AND g.code_sh = z.code_sh AND g.code_b = z.code_b AND g.code_da = z.code_da AND g.code_dy = z.code_dy) AS [name_groh],
       z.name_m AS [name_h]
FROM dbo.zirgroh_vabaste AS z
GO

CREATE VIEW [dbo].[d_bigani_name_varde] AS
SELECT b.*,
       CAST(NULL AS numeric(18, 0)) AS [code],
       CAST(NULL AS nvarchar(50)) AS [code_dabirkhane],
       CAST(NULL AS nvarchar(50)) AS [code_dore],
       CAST(NULL AS nvarchar(200)) AS [code_name],
       CAST(NULL AS nvarchar(10)) AS [date_b],
       CAST(NULL AS int) AS [id_bigani],
       CAST(NULL AS nvarchar(50)) AS [sh_sabt]
FROM dbo.[d_bigani] AS b
GO

CREATE VIEW [dbo].[d_erja_name_ashkhas] AS
SELECT b.*,
       CAST(NULL AS nvarchar(50)) AS [code_shakhs]
FROM dbo.[d_erja_name] AS b
GO

-- Income slips (daramad1) with their slip lines (daramad2) and the bank account each line is paid
-- into (code_h_h_a), as the revenue review lists them and its voucher reads them by slip number.
CREATE VIEW [dbo].[daramad_show] AS
SELECT b.*, l.r, l.sh_chek, l.mablag_chek, l.id, l.shomare_parvand, l.code_g_h_a, l.code_k_h_a, l.code_m_h_a, l.code_t_h_a, l.code_t2_h_a,
       l.code_gv_h_a, l.code_zv_h_a, h.code_h AS code_h_h_a, CAST(NULL AS nvarchar(200)) AS saheb_chek
FROM dbo.[daramad1] AS b
     LEFT OUTER JOIN dbo.daramad2 AS l ON l.salmali = b.salmali AND l.code_d = b.code_d AND l.code_a = b.code_a AND l.code_sh = b.code_sh AND l.code_b = b.code_b AND l.code_da = b.code_da AND l.code_dy = b.code_dy
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.salmali = l.salmali AND h.code_g = l.code_g_h_a AND h.code_k = l.code_k_h_a AND h.code_m = l.code_m_h_a AND h.code_t = l.code_t_h_a
        AND h.code_t2 = l.code_t2_h_a AND h.code_a = l.code_a AND h.code_sh = l.code_sh AND h.code_b = l.code_b AND h.code_da = l.code_da AND h.code_dy = l.code_dy
GO

CREATE VIEW [dbo].[daryaft1_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_daramad],
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daryaftkonande] AND x.[code_k] = b.[code_k_daryaftkonande] AND x.[code_m] = b.[code_m_daryaftkonande] AND x.[code_t] = b.[code_t_daryaftkonande] AND x.[code_t2] = b.[code_t2_daryaftkonande] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_daryaftkonande],
       (SELECT TOP (1) CAST(x.[code_groh] AS nvarchar(10)) + CAST(x.[code_m] AS nvarchar(10)) FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_daramad] AND x.[code_m] = b.[code_zv_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_zv_daramad],
       (SELECT TOP (1) CAST(x.[code_groh] AS nvarchar(10)) + CAST(x.[code_m] AS nvarchar(10)) FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_daryaftkonande] AND x.[code_m] = b.[code_zv_daryaftkonande] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_zv_daryaftkonande],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_daramad],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daryaftkonande] AND x.[code_k] = b.[code_k_daryaftkonande] AND x.[code_m] = b.[code_m_daryaftkonande] AND x.[code_t] = b.[code_t_daryaftkonande] AND x.[code_t2] = b.[code_t2_daryaftkonande] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_daryaftkonande],
       (SELECT TOP (1) x.[name_m] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_daramad] AND x.[code_m] = b.[code_zv_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_zv_daramad],
       (SELECT TOP (1) x.[name_m] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_daryaftkonande] AND x.[code_m] = b.[code_zv_daryaftkonande] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_zv_daryaftkonande]
FROM dbo.[daryaft1] AS b
GO

-- One row per received cheque's line (daryaft2, on its keys) with its current agreed date: the line's
-- latest change (daryaft2tarikhtagir, highest r), or, for a line whose date was never changed, its own
-- due date (date_chek) as datetavafogi, with no change's r_d, r, datetagir or tozihat.
CREATE VIEW [dbo].[daryaft2tarikhtagir_show_max] AS
SELECT d.[id], d.[salmali], d.[code_d], t.[r_d], t.[r], t.[datetagir],
       CASE WHEN t.[n] IS NULL THEN d.[date_chek] ELSE t.[datetavafogi] END AS [datetavafogi], t.[tozihat],
       d.[code_a], d.[code_sh], d.[code_b], d.[code_da], d.[code_dy]
FROM dbo.[daryaft2] AS d
LEFT JOIN (SELECT x.*, ROW_NUMBER() OVER (PARTITION BY x.[id], x.[salmali], x.[code_d], x.[code_a], x.[code_sh], x.[code_b], x.[code_da], x.[code_dy] ORDER BY x.[r] DESC) AS [n]
           FROM dbo.[daryaft2tarikhtagir] AS x) AS t
       ON t.[n] = 1 AND t.[id] = d.[id] AND t.[salmali] = d.[salmali] AND t.[code_d] = d.[code_d] AND t.[code_a] = d.[code_a]
      AND t.[code_sh] = d.[code_sh] AND t.[code_b] = d.[code_b] AND t.[code_da] = d.[code_da] AND t.[code_dy] = d.[code_dy]
GO

-- The received cheques with what their grid shows: the bank (shobe, bank), the accounts' codes and
-- names (code_hasab, zirgroh_vabaste) and the first income share (daryaft_daramad) with its account.
CREATE VIEW [dbo].[daryaft_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[code_g_daramad] FROM dbo.[daryaft_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_g_daramad_r],
       (SELECT TOP (1) x.[code_gv_daramad] FROM dbo.[daryaft1] AS x WHERE x.[code_a] = b.[code_a] AND x.[code_b] = b.[code_b] AND x.[code_d] = b.[code_d] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy] AND x.[code_sh] = b.[code_sh] AND x.[salmali] = b.[salmali]) AS [code_gv_daramad],
       (SELECT TOP (1) c.[code_h] FROM dbo.[daryaft_daramad] AS x JOIN dbo.[code_hasab] AS c ON c.[code_g] = x.[code_g_daramad] AND c.[code_k] = x.[code_k_daramad] AND c.[code_m] = x.[code_m_daramad] AND c.[code_t] = x.[code_t_daramad] AND c.[code_t2] = x.[code_t2_daramad] AND c.[salmali] = x.[salmali] AND c.[code_dy] = x.[code_dy] WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_daramad_r],
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_h_a] AND x.[code_k] = b.[code_k_h_a] AND x.[code_m] = b.[code_m_h_a] AND x.[code_t] = b.[code_t_h_a] AND x.[code_t2] = b.[code_t2_h_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_h_a],
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_t_a] AND x.[code_k] = b.[code_k_t_a] AND x.[code_m] = b.[code_m_t_a] AND x.[code_t] = b.[code_t_t_a] AND x.[code_t2] = b.[code_t2_t_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_t_a],
       (SELECT TOP (1) CAST(x.[code_groh] AS nvarchar(10)) + CAST(x.[code_m] AS nvarchar(10)) FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_h_a] AND x.[code_m] = b.[code_zv_h_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_zv_h_a],
       (SELECT TOP (1) CAST(x.[code_groh] AS nvarchar(10)) + CAST(x.[code_m] AS nvarchar(10)) FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_t_a] AND x.[code_m] = b.[code_zv_t_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_zv_t_a],
       (SELECT TOP (1) x.[code_k_daramad] FROM dbo.[daryaft_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_k_daramad_r],
       (SELECT TOP (1) x.[code_m_daramad] FROM dbo.[daryaft_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_m_daramad_r],
       (SELECT TOP (1) x.[code_t2_daramad] FROM dbo.[daryaft_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_t2_daramad_r],
       (SELECT TOP (1) x.[code_t_daramad] FROM dbo.[daryaft_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_t_daramad_r],
       (SELECT TOP (1) x.[code_zv_daramad] FROM dbo.[daryaft1] AS x WHERE x.[code_a] = b.[code_a] AND x.[code_b] = b.[code_b] AND x.[code_d] = b.[code_d] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy] AND x.[code_sh] = b.[code_sh] AND x.[salmali] = b.[salmali]) AS [code_zv_daramad],
       (SELECT TOP (1) x.[datetavafogi] FROM dbo.[daryaft2tarikhtagir_show_max] AS x WHERE x.[id] = b.[id] AND x.[code_d] = b.[code_d] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy] ORDER BY x.[r] DESC) AS [datetavafogi],
       (SELECT TOP (1) x.[mablag_chek] FROM dbo.[daryaft_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [mablag_chek_daramad_r],
       (SELECT TOP (1) k.[name_b] + N' - ' + x.[fax] FROM dbo.[shobe] AS x LEFT JOIN dbo.[bank] AS k ON k.[code_b] = x.[code_b] AND k.[code_a] = x.[code_a] AND k.[code_dy] = x.[code_dy] WHERE x.[code] = b.[code_bank_shobe] AND x.[code_a] = b.[code_a] AND x.[code_dy] = b.[code_dy]) AS [name_bank_shobe],
       (SELECT TOP (1) c.[name_m] FROM dbo.[daryaft_daramad] AS x JOIN dbo.[code_hasab] AS c ON c.[code_g] = x.[code_g_daramad] AND c.[code_k] = x.[code_k_daramad] AND c.[code_m] = x.[code_m_daramad] AND c.[code_t] = x.[code_t_daramad] AND c.[code_t2] = x.[code_t2_daramad] AND c.[salmali] = x.[salmali] AND c.[code_dy] = x.[code_dy] WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_daramad_r],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_h_a] AND x.[code_k] = b.[code_k_h_a] AND x.[code_m] = b.[code_m_h_a] AND x.[code_t] = b.[code_t_h_a] AND x.[code_t2] = b.[code_t2_h_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_h_a],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_t_a] AND x.[code_k] = b.[code_k_t_a] AND x.[code_m] = b.[code_m_t_a] AND x.[code_t] = b.[code_t_t_a] AND x.[code_t2] = b.[code_t2_t_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_t_a],
       (SELECT TOP (1) x.[name_m] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_h_a] AND x.[code_m] = b.[code_zv_h_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_zv_h_a],
       (SELECT TOP (1) x.[name_m] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_t_a] AND x.[code_m] = b.[code_zv_t_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_zv_t_a]
FROM dbo.[daryaft2] AS b
GO

-- The cheques of the opening balance with their income account, as daryaft_show gives them for receipts.
CREATE VIEW [dbo].[chek_avaldore_show] AS
SELECT d.code_g_daramad_r, d.code_k_daramad_r, d.code_m_daramad_r, d.code_t_daramad_r, d.code_t2_daramad_r, d.code_h_daramad_r, d.name_h_daramad_r,
       d.id, d.salmali, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy
FROM dbo.daryaft_show AS d
GO

CREATE VIEW [dbo].[ertabat_groh_vabaste_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[gofl] FROM dbo.[groh_vabaste] AS x WHERE x.[code_m] = b.[code_groh] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [gofl],
       (SELECT TOP (1) x.[name_m] FROM dbo.[groh_vabaste] AS x WHERE x.[code_m] = b.[code_groh] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_m]
FROM dbo.[ertabat_groh_vabaste] AS b
GO

CREATE VIEW [dbo].[ertabat_zirgroh_vabaste_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[gofl] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_m] = b.[code_zirgroh] AND x.[code_groh] = b.[code_groh] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [gofl],
       (SELECT TOP (1) x.[name_m] FROM dbo.[groh_vabaste] AS x WHERE x.[code_m] = b.[code_groh] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_groh],
       (SELECT TOP (1) x.[name_m] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_m] = b.[code_zirgroh] AND x.[code_groh] = b.[code_groh] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_m]
FROM dbo.[ertabat_zirgroh_vabaste] AS b
GO

-- Deposit slips (Fish) with the code and name of the bank account they are paid into (code_hb,
-- name_hb) and of the revenue account of their first share (FishDaramad: code_hd, name_hd), as
-- Form_Kh_Fish shows them and the revenue review's voucher reads them.
CREATE VIEW [dbo].[FishShow] AS
SELECT b.*, h.code_h AS code_hb, h.name_m AS name_hb,
       (SELECT TOP (1) c.code_h FROM dbo.FishDaramad AS f JOIN dbo.code_hasab AS c ON c.salmali = f.salmali AND c.code_g = f.code_g_daramad AND c.code_k = f.code_k_daramad
           AND c.code_m = f.code_m_daramad AND c.code_t = f.code_t_daramad AND c.code_t2 = f.code_t2_daramad AND c.code_a = f.code_a AND c.code_sh = f.code_sh AND c.code_b = f.code_b AND c.code_da = f.code_da AND c.code_dy = f.code_dy
        WHERE f.id = b.id AND f.salmali = b.salmali AND f.code_a = b.code_a AND f.code_sh = b.code_sh AND f.code_b = b.code_b AND f.code_da = b.code_da AND f.code_dy = b.code_dy) AS code_hd,
       (SELECT TOP (1) c.name_m FROM dbo.FishDaramad AS f JOIN dbo.code_hasab AS c ON c.salmali = f.salmali AND c.code_g = f.code_g_daramad AND c.code_k = f.code_k_daramad
           AND c.code_m = f.code_m_daramad AND c.code_t = f.code_t_daramad AND c.code_t2 = f.code_t2_daramad AND c.code_a = f.code_a AND c.code_sh = f.code_sh AND c.code_b = f.code_b AND c.code_da = f.code_da AND c.code_dy = f.code_dy
        WHERE f.id = b.id AND f.salmali = b.salmali AND f.code_a = b.code_a AND f.code_sh = b.code_sh AND f.code_b = b.code_b AND f.code_da = b.code_da AND f.code_dy = b.code_dy) AS name_hd
FROM dbo.[Fish] AS b
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.salmali = b.salmali AND h.code_g = b.code_gb AND h.code_k = b.code_kb AND h.code_m = b.code_mb AND h.code_t = b.code_tb
        AND h.code_t2 = b.code_t2b AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy
GO

CREATE VIEW [dbo].[goroh_hasab_a] AS
SELECT b.*
FROM dbo.[goroh_hasab] AS b
GO

CREATE VIEW [dbo].[goroh_hasab_mali] AS
SELECT b.*
FROM dbo.[goroh_hasab] AS b
GO

CREATE VIEW [dbo].[kol_hasab_a] AS
SELECT b.*
FROM dbo.[kol_hasab] AS b
GO

CREATE VIEW [dbo].[moshakhasat_bank_show] AS
SELECT b.*,
       CAST(NULL AS nvarchar(500)) AS [adress],
       b.[code_sh] AS [Expr1],
       b.[code_b] AS [Expr2],
       CAST(NULL AS nvarchar(50)) AS [fax],
       (SELECT TOP (1) x.[fax] FROM dbo.[shobe] AS x WHERE x.[code] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sha] = b.[code_sh] AND x.[code_b1] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name],
       (SELECT TOP (1) x.[name_b] FROM dbo.[bakhsh] AS x WHERE x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b]) AS [name_b],
       CAST(NULL AS nvarchar(50)) AS [tel]
FROM dbo.[moshakhasat_bank] AS b
GO

CREATE VIEW [dbo].[nagde_vagozari_bank_max] AS
SELECT b.*,
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_bankr] AND x.[code_k] = b.[code_k_bankr] AND x.[code_m] = b.[code_m_bankr] AND x.[code_t] = b.[code_t_bankr] AND x.[code_t2] = b.[code_t2_bankr] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_bank],
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_daramd],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_bankr] AND x.[code_k] = b.[code_k_bankr] AND x.[code_m] = b.[code_m_bankr] AND x.[code_t] = b.[code_t_bankr] AND x.[code_t2] = b.[code_t2_bankr] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_bank],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_daramad]
FROM dbo.[nagde_vagozari_bank] AS b
GO

-- The bank lines of a cashing or deposit (one per income line of a cheque) with that income line's amount.
CREATE VIEW [dbo].[nagde_vagozari_bank_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_daramd],
       (SELECT SUM(x.mablag_chek) FROM dbo.daryaft_daramad AS x WHERE x.id = b.id AND x.salmali = b.salmali AND x.code_dy = b.code_dy AND x.code_g_daramad = b.code_g_daramad
         AND x.code_k_daramad = b.code_k_daramad AND x.code_m_daramad = b.code_m_daramad AND x.code_t_daramad = b.code_t_daramad AND x.code_t2_daramad = b.code_t2_daramad) AS [mablag_chek],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_daramad]
FROM dbo.[nagde_vagozari_bank] AS b
GO

-- A cashing or deposit document (nagde_vagozari_daryafty1) with its bank account's code and name.
CREATE VIEW [dbo].[nagde_vagozari_daryafty1_show] AS
SELECT b.*,
       k.code_h AS [code_hb],
       k.name_m AS [name_hb],
       CAST(NULL AS bit) AS [Sabt]
FROM dbo.[nagde_vagozari_daryafty1] AS b
LEFT JOIN dbo.code_hasab AS k ON k.salmali = b.salmali AND k.code_g = b.code_gb AND k.code_k = b.code_kb AND k.code_m = b.code_mb AND k.code_t = b.code_tb AND k.code_t2 = b.code_t2b
     AND k.code_a = b.code_a AND k.code_sh = b.code_sh AND k.code_b = b.code_b AND k.code_da = b.code_da AND k.code_dy = b.code_dy
GO

-- One line per cheque of a cashing or deposit document: the document with its bank, the cheque's id and amount.
CREATE VIEW [dbo].[nagde_vagozari_daryafty_show] AS
SELECT b.*,
       d.[id],
       d.[mablag_chek]
FROM dbo.[nagde_vagozari_daryafty1_show] AS b
JOIN dbo.nagde_vagozari_daryafty2 AS n ON n.code = b.code AND n.salmali = b.salmali AND n.code_a = b.code_a AND n.code_sh = b.code_sh AND n.code_b = b.code_b AND n.code_da = b.code_da AND n.code_dy = b.code_dy
JOIN dbo.daryaft2 AS d ON d.id = n.id_chek AND d.salmali = n.salmali AND d.code_a = n.code_a AND d.code_sh = n.code_sh AND d.code_b = n.code_b AND d.code_da = n.code_da AND d.code_dy = n.code_dy
GO

-- The cheques received (daryaft2 lines, noe 1) that a cashing or deposit (Form_Kh_Nagd) lists by
-- position: those at the cashbox, code 0 and unticked, with their status now, once per operation with the
-- pair its voucher books from the defaults (pish_farz): noe_nomayesh 1 cashing (the cashbox pair reversed),
-- 2 deposit (debit the cheques at the banks, credit their contra account; the deposit reverses the cashbox
-- pair from the cheque's own accounts); and those a document (code) holds, ticked, noe_nomayesh 3, with the
-- accounts, earlier status and line (id_r) it stored and its bank. r_d is the receipt's line.
-- Each pair carries the cheque's related parties as its receipt booked them (code_gv/zv_h_a on the
-- cheques' side, _t_a on the contra side).
CREATE VIEW [dbo].[dg_nagde_vagozari_daryafty_bank_show] AS
SELECT d.salmali, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy, d.code_d, d.r AS r_d, d.id, d.mablag_chek, d.sh_chek, d.date_chek, d.sh_jari,
       d.name_bank AS name_bank_shobe, 0 AS code, 1 AS noe_nomayesh, CAST(0 AS bit) AS entakhab, 0 AS id_r, d.vaziat AS vaziatgabi, d.vaziat_farsi,
       CAST(NULL AS nvarchar(50)) AS code_h_bankr, CAST(NULL AS nvarchar(200)) AS name_h_bankr, 0 AS code_g_bankr, 0 AS code_k_bankr, 0 AS code_m_bankr, 0 AS code_t_bankr, 0 AS code_t2_bankr,
       b.code_g AS code_g_bad, b.code_k AS code_k_bad, b.code_m AS code_m_bad, b.code_t AS code_t_bad, b.code_t2 AS code_t2_bad, d.code_gv_t_a AS code_gv_bad, d.code_zv_t_a AS code_zv_bad,
       c.code_g AS code_g_bas, c.code_k AS code_k_bas, c.code_m AS code_m_bas, c.code_t AS code_t_bas, c.code_t2 AS code_t2_bas, d.code_gv_h_a AS code_gv_bas, d.code_zv_h_a AS code_zv_bas,
       hb.code_h AS code_h_bad, hb.name_m AS name_h_bad, hc.code_h AS code_h_bas, hc.name_m AS name_h_bas,
       CAST(NULL AS nvarchar(50)) AS code_h_v_bad, CAST(NULL AS nvarchar(200)) AS name_h_v_bad, CAST(NULL AS nvarchar(50)) AS code_h_v_bas, CAST(NULL AS nvarchar(200)) AS name_h_v_bas,
       0 AS code_g_daramad_r, 0 AS code_k_daramad_r, 0 AS code_m_daramad_r, 0 AS code_t_daramad_r, 0 AS code_t2_daramad_r
FROM dbo.daryaft2 AS d
LEFT JOIN dbo.pish_farz AS b ON b.salmali = d.salmali AND b.code_a = d.code_a AND b.code_sh = d.code_sh AND b.code_b = d.code_b AND b.code_da = d.code_da AND b.code_dy = d.code_dy
     AND b.name_h IN (N'طرف اسناد دریافتنی نزد صندوق', N'طرف اسناد دريافتني نزد صندوق')
LEFT JOIN dbo.pish_farz AS c ON c.salmali = d.salmali AND c.code_a = d.code_a AND c.code_sh = d.code_sh AND c.code_b = d.code_b AND c.code_da = d.code_da AND c.code_dy = d.code_dy
     AND c.name_h IN (N'اسناد دریافتنی نزد صندوق', N'اسناد دريافتني نزد صندوق')
LEFT JOIN dbo.code_hasab AS hb ON hb.salmali = d.salmali AND hb.code_g = b.code_g AND hb.code_k = b.code_k AND hb.code_m = b.code_m AND hb.code_t = b.code_t AND hb.code_t2 = b.code_t2 AND hb.code_dy = d.code_dy
LEFT JOIN dbo.code_hasab AS hc ON hc.salmali = d.salmali AND hc.code_g = c.code_g AND hc.code_k = c.code_k AND hc.code_m = c.code_m AND hc.code_t = c.code_t AND hc.code_t2 = c.code_t2 AND hc.code_dy = d.code_dy
WHERE d.noe = 1 AND d.vaziat IN ('nazdesandog', 'bargashti', 'nazdesandogbargashti')
UNION ALL
SELECT d.salmali, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy, d.code_d, d.r AS r_d, d.id, d.mablag_chek, d.sh_chek, d.date_chek, d.sh_jari,
       d.name_bank AS name_bank_shobe, 0 AS code, 2 AS noe_nomayesh, CAST(0 AS bit) AS entakhab, 0 AS id_r, d.vaziat AS vaziatgabi, d.vaziat_farsi,
       CAST(NULL AS nvarchar(50)) AS code_h_bankr, CAST(NULL AS nvarchar(200)) AS name_h_bankr, 0 AS code_g_bankr, 0 AS code_k_bankr, 0 AS code_m_bankr, 0 AS code_t_bankr, 0 AS code_t2_bankr,
       b.code_g AS code_g_bad, b.code_k AS code_k_bad, b.code_m AS code_m_bad, b.code_t AS code_t_bad, b.code_t2 AS code_t2_bad, d.code_gv_h_a AS code_gv_bad, d.code_zv_h_a AS code_zv_bad,
       c.code_g AS code_g_bas, c.code_k AS code_k_bas, c.code_m AS code_m_bas, c.code_t AS code_t_bas, c.code_t2 AS code_t2_bas, d.code_gv_t_a AS code_gv_bas, d.code_zv_t_a AS code_zv_bas,
       hb.code_h AS code_h_bad, hb.name_m AS name_h_bad, hc.code_h AS code_h_bas, hc.name_m AS name_h_bas,
       CAST(NULL AS nvarchar(50)) AS code_h_v_bad, CAST(NULL AS nvarchar(200)) AS name_h_v_bad, CAST(NULL AS nvarchar(50)) AS code_h_v_bas, CAST(NULL AS nvarchar(200)) AS name_h_v_bas,
       0 AS code_g_daramad_r, 0 AS code_k_daramad_r, 0 AS code_m_daramad_r, 0 AS code_t_daramad_r, 0 AS code_t2_daramad_r
FROM dbo.daryaft2 AS d
LEFT JOIN dbo.pish_farz AS b ON b.salmali = d.salmali AND b.code_a = d.code_a AND b.code_sh = d.code_sh AND b.code_b = d.code_b AND b.code_da = d.code_da AND b.code_dy = d.code_dy
     AND b.name_h IN (N'اسناد دریافتنی نزد بانکها', N'اسناد دريافتني نزد بانکها')
LEFT JOIN dbo.pish_farz AS c ON c.salmali = d.salmali AND c.code_a = d.code_a AND c.code_sh = d.code_sh AND c.code_b = d.code_b AND c.code_da = d.code_da AND c.code_dy = d.code_dy
     AND c.name_h IN (N'طرف اسناد دریافتنی نزد بانکها', N'طرف اسناد دريافتني نزد بانکها')
LEFT JOIN dbo.code_hasab AS hb ON hb.salmali = d.salmali AND hb.code_g = b.code_g AND hb.code_k = b.code_k AND hb.code_m = b.code_m AND hb.code_t = b.code_t AND hb.code_t2 = b.code_t2 AND hb.code_dy = d.code_dy
LEFT JOIN dbo.code_hasab AS hc ON hc.salmali = d.salmali AND hc.code_g = c.code_g AND hc.code_k = c.code_k AND hc.code_m = c.code_m AND hc.code_t = c.code_t AND hc.code_t2 = c.code_t2 AND hc.code_dy = d.code_dy
WHERE d.noe = 1 AND d.vaziat IN ('nazdesandog', 'bargashti', 'nazdesandogbargashti')
UNION ALL
SELECT d.salmali, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy, d.code_d, d.r, d.id, d.mablag_chek, d.sh_chek, d.date_chek, d.sh_jari,
       d.name_bank, n.code, 3, CAST(1 AS bit), n.id_r, n.vaziatgabi, n.vaziat_farsi,
       hk.code_h, hk.name_m, h.code_gb, h.code_kb, h.code_mb, h.code_tb, h.code_t2b,
       n.code_g_bad, n.code_k_bad, n.code_m_bad, n.code_t_bad, n.code_t2_bad, n.code_gv_bad, n.code_zv_bad,
       n.code_g_bas, n.code_k_bas, n.code_m_bas, n.code_t_bas, n.code_t2_bas, n.code_gv_bas, n.code_zv_bas,
       hb.code_h, hb.name_m, hc.code_h, hc.name_m, NULL, NULL, NULL, NULL, 0, 0, 0, 0, 0
FROM dbo.nagde_vagozari_daryafty2 AS n
JOIN dbo.daryaft2 AS d ON d.id = n.id_chek AND d.salmali = n.salmali AND d.code_a = n.code_a AND d.code_sh = n.code_sh AND d.code_b = n.code_b AND d.code_da = n.code_da AND d.code_dy = n.code_dy
JOIN dbo.nagde_vagozari_daryafty1 AS h ON h.code = n.code AND h.salmali = n.salmali AND h.code_a = n.code_a AND h.code_sh = n.code_sh AND h.code_b = n.code_b AND h.code_da = n.code_da AND h.code_dy = n.code_dy
LEFT JOIN dbo.code_hasab AS hk ON hk.salmali = h.salmali AND hk.code_g = h.code_gb AND hk.code_k = h.code_kb AND hk.code_m = h.code_mb AND hk.code_t = h.code_tb AND hk.code_t2 = h.code_t2b AND hk.code_dy = h.code_dy
LEFT JOIN dbo.code_hasab AS hb ON hb.salmali = n.salmali AND hb.code_g = n.code_g_bad AND hb.code_k = n.code_k_bad AND hb.code_m = n.code_m_bad AND hb.code_t = n.code_t_bad AND hb.code_t2 = n.code_t2_bad AND hb.code_dy = n.code_dy
LEFT JOIN dbo.code_hasab AS hc ON hc.salmali = n.salmali AND hc.code_g = n.code_g_bas AND hc.code_k = n.code_k_bas AND hc.code_m = n.code_m_bas AND hc.code_t = n.code_t_bas AND hc.code_t2 = n.code_t2_bas AND hc.code_dy = n.code_dy
GO

-- The cheques received (daryaft2 lines, noe 1) that collection, bounce or return to the cashbox
-- (Form_Kh_Vosol1) lists by position: each cheque at a bank (the bank the deposit gave it), code 0 and
-- unticked, once per operation with the pair its voucher books from the defaults (pish_farz):
-- noe_nomayesh 1 collection (the banks' cheque pair reversed), 2 bounce (the bounced cheques' pair),
-- 4 back to the cashbox (the cashbox pair); and those a document (code) holds, ticked, noe_nomayesh 3,
-- with the bank, accounts, earlier status and deposit line (IdNagde) it stored.
-- Each pair carries the cheque's related parties as its receipt booked them (code_gv/zv_h_a on the
-- cheques' side, _t_a on the contra side).
CREATE VIEW [dbo].[dg_vosol_bargashti_show] AS
SELECT d.salmali, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy, d.id, d.mablag_chek, d.sh_chek, d.date_chek, d.sh_jari, d.name_bank AS name_bank_shobe,
       0 AS code, 1 AS noe_nomayesh, CAST(0 AS bit) AS entakhab, d.vaziat AS vaziatgabi, d.vaziat_farsi, d.IdNagde,
       d.code_g_bank, d.code_k_bank, d.code_m_bank, d.code_t_bank, d.code_t2_bank, hk.code_h AS code_h_bank, hk.name_m AS name_h_bank,
       b.code_g AS code_g_bad, b.code_k AS code_k_bad, b.code_m AS code_m_bad, b.code_t AS code_t_bad, b.code_t2 AS code_t2_bad, d.code_gv_t_a AS code_gv_bad, d.code_zv_t_a AS code_zv_bad,
       c.code_g AS code_g_bas, c.code_k AS code_k_bas, c.code_m AS code_m_bas, c.code_t AS code_t_bas, c.code_t2 AS code_t2_bas, d.code_gv_h_a AS code_gv_bas, d.code_zv_h_a AS code_zv_bas,
       hb.code_h AS code_h_bad, hb.name_m AS name_h_bad, hc.code_h AS code_h_bas, hc.name_m AS name_h_bas,
       CAST(NULL AS nvarchar(50)) AS code_h_v_bad, CAST(NULL AS nvarchar(200)) AS name_h_v_bad, CAST(NULL AS nvarchar(50)) AS code_h_v_bas, CAST(NULL AS nvarchar(200)) AS name_h_v_bas
FROM dbo.daryaft2 AS d
LEFT JOIN dbo.pish_farz AS b ON b.salmali = d.salmali AND b.code_a = d.code_a AND b.code_sh = d.code_sh AND b.code_b = d.code_b AND b.code_da = d.code_da AND b.code_dy = d.code_dy AND b.name_h IN (N'طرف اسناد دریافتنی نزد بانکها', N'طرف اسناد دريافتني نزد بانکها')
LEFT JOIN dbo.pish_farz AS c ON c.salmali = d.salmali AND c.code_a = d.code_a AND c.code_sh = d.code_sh AND c.code_b = d.code_b AND c.code_da = d.code_da AND c.code_dy = d.code_dy AND c.name_h IN (N'اسناد دریافتنی نزد بانکها', N'اسناد دريافتني نزد بانکها')
LEFT JOIN dbo.code_hasab AS hk ON hk.salmali = d.salmali AND hk.code_g = d.code_g_bank AND hk.code_k = d.code_k_bank AND hk.code_m = d.code_m_bank AND hk.code_t = d.code_t_bank AND hk.code_t2 = d.code_t2_bank AND hk.code_dy = d.code_dy
LEFT JOIN dbo.code_hasab AS hb ON hb.salmali = d.salmali AND hb.code_g = b.code_g AND hb.code_k = b.code_k AND hb.code_m = b.code_m AND hb.code_t = b.code_t AND hb.code_t2 = b.code_t2 AND hb.code_dy = d.code_dy
LEFT JOIN dbo.code_hasab AS hc ON hc.salmali = d.salmali AND hc.code_g = c.code_g AND hc.code_k = c.code_k AND hc.code_m = c.code_m AND hc.code_t = c.code_t AND hc.code_t2 = c.code_t2 AND hc.code_dy = d.code_dy
WHERE d.noe = 1 AND d.vaziat = 'nazdebank'
UNION ALL
SELECT d.salmali, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy, d.id, d.mablag_chek, d.sh_chek, d.date_chek, d.sh_jari, d.name_bank AS name_bank_shobe,
       0 AS code, 2 AS noe_nomayesh, CAST(0 AS bit) AS entakhab, d.vaziat AS vaziatgabi, d.vaziat_farsi, d.IdNagde,
       d.code_g_bank, d.code_k_bank, d.code_m_bank, d.code_t_bank, d.code_t2_bank, hk.code_h AS code_h_bank, hk.name_m AS name_h_bank,
       b.code_g AS code_g_bad, b.code_k AS code_k_bad, b.code_m AS code_m_bad, b.code_t AS code_t_bad, b.code_t2 AS code_t2_bad, d.code_gv_h_a AS code_gv_bad, d.code_zv_h_a AS code_zv_bad,
       c.code_g AS code_g_bas, c.code_k AS code_k_bas, c.code_m AS code_m_bas, c.code_t AS code_t_bas, c.code_t2 AS code_t2_bas, d.code_gv_t_a AS code_gv_bas, d.code_zv_t_a AS code_zv_bas,
       hb.code_h AS code_h_bad, hb.name_m AS name_h_bad, hc.code_h AS code_h_bas, hc.name_m AS name_h_bas,
       CAST(NULL AS nvarchar(50)) AS code_h_v_bad, CAST(NULL AS nvarchar(200)) AS name_h_v_bad, CAST(NULL AS nvarchar(50)) AS code_h_v_bas, CAST(NULL AS nvarchar(200)) AS name_h_v_bas
FROM dbo.daryaft2 AS d
LEFT JOIN dbo.pish_farz AS b ON b.salmali = d.salmali AND b.code_a = d.code_a AND b.code_sh = d.code_sh AND b.code_b = d.code_b AND b.code_da = d.code_da AND b.code_dy = d.code_dy AND b.name_h IN (N'اسناد دریافتنی برگشتی', N'اسناد دريافتني برگشتي')
LEFT JOIN dbo.pish_farz AS c ON c.salmali = d.salmali AND c.code_a = d.code_a AND c.code_sh = d.code_sh AND c.code_b = d.code_b AND c.code_da = d.code_da AND c.code_dy = d.code_dy AND c.name_h IN (N'طرف اسناد دریافتنی برگشتی', N'طرف اسناد دريافتني برگشتي')
LEFT JOIN dbo.code_hasab AS hk ON hk.salmali = d.salmali AND hk.code_g = d.code_g_bank AND hk.code_k = d.code_k_bank AND hk.code_m = d.code_m_bank AND hk.code_t = d.code_t_bank AND hk.code_t2 = d.code_t2_bank AND hk.code_dy = d.code_dy
LEFT JOIN dbo.code_hasab AS hb ON hb.salmali = d.salmali AND hb.code_g = b.code_g AND hb.code_k = b.code_k AND hb.code_m = b.code_m AND hb.code_t = b.code_t AND hb.code_t2 = b.code_t2 AND hb.code_dy = d.code_dy
LEFT JOIN dbo.code_hasab AS hc ON hc.salmali = d.salmali AND hc.code_g = c.code_g AND hc.code_k = c.code_k AND hc.code_m = c.code_m AND hc.code_t = c.code_t AND hc.code_t2 = c.code_t2 AND hc.code_dy = d.code_dy
WHERE d.noe = 1 AND d.vaziat = 'nazdebank'
UNION ALL
SELECT d.salmali, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy, d.id, d.mablag_chek, d.sh_chek, d.date_chek, d.sh_jari, d.name_bank AS name_bank_shobe,
       0 AS code, 4 AS noe_nomayesh, CAST(0 AS bit) AS entakhab, d.vaziat AS vaziatgabi, d.vaziat_farsi, d.IdNagde,
       d.code_g_bank, d.code_k_bank, d.code_m_bank, d.code_t_bank, d.code_t2_bank, hk.code_h AS code_h_bank, hk.name_m AS name_h_bank,
       b.code_g AS code_g_bad, b.code_k AS code_k_bad, b.code_m AS code_m_bad, b.code_t AS code_t_bad, b.code_t2 AS code_t2_bad, d.code_gv_h_a AS code_gv_bad, d.code_zv_h_a AS code_zv_bad,
       c.code_g AS code_g_bas, c.code_k AS code_k_bas, c.code_m AS code_m_bas, c.code_t AS code_t_bas, c.code_t2 AS code_t2_bas, d.code_gv_t_a AS code_gv_bas, d.code_zv_t_a AS code_zv_bas,
       hb.code_h AS code_h_bad, hb.name_m AS name_h_bad, hc.code_h AS code_h_bas, hc.name_m AS name_h_bas,
       CAST(NULL AS nvarchar(50)) AS code_h_v_bad, CAST(NULL AS nvarchar(200)) AS name_h_v_bad, CAST(NULL AS nvarchar(50)) AS code_h_v_bas, CAST(NULL AS nvarchar(200)) AS name_h_v_bas
FROM dbo.daryaft2 AS d
LEFT JOIN dbo.pish_farz AS b ON b.salmali = d.salmali AND b.code_a = d.code_a AND b.code_sh = d.code_sh AND b.code_b = d.code_b AND b.code_da = d.code_da AND b.code_dy = d.code_dy AND b.name_h IN (N'اسناد دریافتنی نزد صندوق', N'اسناد دريافتني نزد صندوق')
LEFT JOIN dbo.pish_farz AS c ON c.salmali = d.salmali AND c.code_a = d.code_a AND c.code_sh = d.code_sh AND c.code_b = d.code_b AND c.code_da = d.code_da AND c.code_dy = d.code_dy AND c.name_h IN (N'طرف اسناد دریافتنی نزد صندوق', N'طرف اسناد دريافتني نزد صندوق')
LEFT JOIN dbo.code_hasab AS hk ON hk.salmali = d.salmali AND hk.code_g = d.code_g_bank AND hk.code_k = d.code_k_bank AND hk.code_m = d.code_m_bank AND hk.code_t = d.code_t_bank AND hk.code_t2 = d.code_t2_bank AND hk.code_dy = d.code_dy
LEFT JOIN dbo.code_hasab AS hb ON hb.salmali = d.salmali AND hb.code_g = b.code_g AND hb.code_k = b.code_k AND hb.code_m = b.code_m AND hb.code_t = b.code_t AND hb.code_t2 = b.code_t2 AND hb.code_dy = d.code_dy
LEFT JOIN dbo.code_hasab AS hc ON hc.salmali = d.salmali AND hc.code_g = c.code_g AND hc.code_k = c.code_k AND hc.code_m = c.code_m AND hc.code_t = c.code_t AND hc.code_t2 = c.code_t2 AND hc.code_dy = d.code_dy
WHERE d.noe = 1 AND d.vaziat = 'nazdebank'
UNION ALL
SELECT d.salmali, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy, d.id, d.mablag_chek, d.sh_chek, d.date_chek, d.sh_jari, d.name_bank,
       n.code, 3, CAST(1 AS bit), n.vaziatgabi, n.vaziat_farsi, n.IdNagde,
       n.code_g_bank, n.code_k_bank, n.code_m_bank, n.code_t_bank, n.code_t2_bank, hk.code_h, hk.name_m,
       n.code_g_bad, n.code_k_bad, n.code_m_bad, n.code_t_bad, n.code_t2_bad, n.code_gv_bad, n.code_zv_bad,
       n.code_g_bas, n.code_k_bas, n.code_m_bas, n.code_t_bas, n.code_t2_bas, n.code_gv_bas, n.code_zv_bas,
       hb.code_h, hb.name_m, hc.code_h, hc.name_m, NULL, NULL, NULL, NULL
FROM dbo.vosol_bargashti2 AS n
JOIN dbo.daryaft2 AS d ON d.id = n.id_chek AND d.salmali = n.salmali AND d.code_a = n.code_a AND d.code_sh = n.code_sh AND d.code_b = n.code_b AND d.code_da = n.code_da AND d.code_dy = n.code_dy
LEFT JOIN dbo.code_hasab AS hk ON hk.salmali = n.salmali AND hk.code_g = n.code_g_bank AND hk.code_k = n.code_k_bank AND hk.code_m = n.code_m_bank AND hk.code_t = n.code_t_bank AND hk.code_t2 = n.code_t2_bank AND hk.code_dy = n.code_dy
LEFT JOIN dbo.code_hasab AS hb ON hb.salmali = n.salmali AND hb.code_g = n.code_g_bad AND hb.code_k = n.code_k_bad AND hb.code_m = n.code_m_bad AND hb.code_t = n.code_t_bad AND hb.code_t2 = n.code_t2_bad AND hb.code_dy = n.code_dy
LEFT JOIN dbo.code_hasab AS hc ON hc.salmali = n.salmali AND hc.code_g = n.code_g_bas AND hc.code_k = n.code_k_bas AND hc.code_m = n.code_m_bas AND hc.code_t = n.code_t_bas AND hc.code_t2 = n.code_t2_bas AND hc.code_dy = n.code_dy
GO

-- An advance payment's lines with the person's name, advance account (p_ep_hasab's *alalhasabh codes)
-- and that account's code and name in the line's year (M_Frm_As_Pardakht_alalhasab's bank list).
CREATE VIEW [dbo].[p_As_Pardakht_alalhasab_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[code_galalhasabh] FROM dbo.[p_ep_hasab] AS x WHERE x.[code_p] = b.[code_p] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_g],
       (SELECT TOP (1) h.[code_h] FROM dbo.[p_ep_hasab] AS x INNER JOIN dbo.code_hasab AS h ON h.code_g = x.code_galalhasabh AND h.code_k = x.code_kalalhasabh AND h.code_m = x.code_malalhasabh AND h.code_t = x.code_talalhasabh AND h.code_t2 = ISNULL(x.code_t2alalhasabh, 0) AND h.code_a = x.code_a AND h.code_sh = x.code_sh AND h.code_b = x.code_b AND h.code_da = x.code_da AND h.code_dy = x.code_dy WHERE h.[salmali] = b.[salmali] AND x.[code_p] = b.[code_p] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h],
       (SELECT TOP (1) x.[code_kalalhasabh] FROM dbo.[p_ep_hasab] AS x WHERE x.[code_p] = b.[code_p] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_k],
       (SELECT TOP (1) x.[code_malalhasabh] FROM dbo.[p_ep_hasab] AS x WHERE x.[code_p] = b.[code_p] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_m],
       (SELECT TOP (1) x.[code_talalhasabh] FROM dbo.[p_ep_hasab] AS x WHERE x.[code_p] = b.[code_p] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_t],
       (SELECT TOP (1) x.[family_p] FROM dbo.[p_etlate_persnel] AS x WHERE x.[code_p] = b.[code_p] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [family_p],
       (SELECT TOP (1) h.[name_m] FROM dbo.[p_ep_hasab] AS x INNER JOIN dbo.code_hasab AS h ON h.code_g = x.code_galalhasabh AND h.code_k = x.code_kalalhasabh AND h.code_m = x.code_malalhasabh AND h.code_t = x.code_talalhasabh AND h.code_t2 = ISNULL(x.code_t2alalhasabh, 0) AND h.code_a = x.code_a AND h.code_sh = x.code_sh AND h.code_b = x.code_b AND h.code_da = x.code_da AND h.code_dy = x.code_dy WHERE h.[salmali] = b.[salmali] AND x.[code_p] = b.[code_p] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h],
       (SELECT TOP (1) x.[name_p] FROM dbo.[p_etlate_persnel] AS x WHERE x.[code_p] = b.[code_p] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_p]
FROM dbo.[p_As_Pardakht_alalhasab] AS b
GO

-- The account of each item, one row per fiscal year (salmali) whose chart holds it; an item with no
-- such account shows once, with salmali NULL (the windows list salmali = the year or NULL).
CREATE VIEW [dbo].[p_av_moarefi_eydi_show] AS
SELECT b.*, h.code_h, h.name_m AS [name_h], h.salmali
FROM dbo.[p_av_moarefi_Eydi] AS b
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = ISNULL(b.code_t2, 0)
       AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy
GO

CREATE VIEW [dbo].[p_av_moarefi_mazaya_show] AS
SELECT b.*
FROM dbo.[p_av_moarefi_mazaya] AS b
GO

-- A leave type with the work-time item property it stands on (p_av_karkard_khososiat: its kind, the
-- leave's mabna, and its start) and its employment type's name, one row for each council that has the
-- type (p_estekhdam, numbered per council) or holds the item property, with that council's codes and
-- values (the type's name empty where it lacks the type): D_Frm_Av_Morakhasi writes leave types without
-- a council's codes, and lists them for the council in session.
CREATE VIEW [dbo].[p_av_moarefi_morakhasi_show] AS
SELECT DISTINCT b.code_morakhasi, b.name_karkard, b.code_makhfi_karkard, b.code_estekhdam, b.noe_morakhasi, b.megyas, b.Sabt, b.flag,
       c.code_a, c.code_sh, c.code_b, c.code_da, c.code_dy,
       (SELECT TOP (1) x.[noe_estekhdam] FROM dbo.[p_estekhdam] AS x WHERE CAST(x.[code_estekhdam] AS nvarchar(50)) = b.[code_estekhdam] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [noe_estekhdam],
       (SELECT TOP (1) x.[noe_karkard] FROM dbo.[p_av_karkard_khososiat] AS x WHERE x.[name_karkard] = b.[name_karkard] AND CAST(x.[code_makhfi] AS nvarchar(50)) = b.[code_makhfi_karkard] AND CAST(x.[code_estekhdam] AS nvarchar(50)) = b.[code_estekhdam] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [mabna],
       (SELECT TOP (1) x.[mahe_ejra] FROM dbo.[p_av_karkard_khososiat] AS x WHERE x.[name_karkard] = b.[name_karkard] AND CAST(x.[code_makhfi] AS nvarchar(50)) = b.[code_makhfi_karkard] AND CAST(x.[code_estekhdam] AS nvarchar(50)) = b.[code_estekhdam] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [mahe_ejra_karkard],
       (SELECT TOP (1) x.[sale_ejra] FROM dbo.[p_av_karkard_khososiat] AS x WHERE x.[name_karkard] = b.[name_karkard] AND CAST(x.[code_makhfi] AS nvarchar(50)) = b.[code_makhfi_karkard] AND CAST(x.[code_estekhdam] AS nvarchar(50)) = b.[code_estekhdam] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [sale_ejra_karkard]
FROM dbo.[p_av_moarefi_morakhasi] AS b
     INNER JOIN (SELECT CAST(code_estekhdam AS nvarchar(50)) AS code_estekhdam, CAST(NULL AS nvarchar(200)) AS name_karkard, CAST(NULL AS nvarchar(50)) AS code_makhfi, code_a, code_sh, code_b, code_da, code_dy FROM dbo.p_estekhdam
       UNION SELECT CAST(code_estekhdam AS nvarchar(50)), name_karkard, CAST(code_makhfi AS nvarchar(50)), code_a, code_sh, code_b, code_da, code_dy FROM dbo.p_av_karkard_khososiat) AS c
       ON c.code_estekhdam = b.code_estekhdam AND ISNULL(c.name_karkard, b.name_karkard) = b.name_karkard AND ISNULL(c.code_makhfi, b.code_makhfi_karkard) = b.code_makhfi_karkard
       AND c.code_a = ISNULL(b.code_a, c.code_a) AND c.code_sh = ISNULL(b.code_sh, c.code_sh) AND c.code_b = ISNULL(b.code_b, c.code_b) AND c.code_da = ISNULL(b.code_da, c.code_da) AND c.code_dy = ISNULL(b.code_dy, c.code_dy)
GO

-- Leave types whose settings (p_av_morakhasi_khososiat) are in force in month @sal/@mah, once for each
-- council p_av_moarefi_morakhasi_show gives them in, with its codes and mabna (F1_Frm_morakhasiha's
-- pickers take the council in session's rows); D_Frm_Av_Morakhasi writes both without a council's codes.
CREATE FUNCTION [dbo].[morakhasie_motabar_avaldore] (@sal int, @mah int) RETURNS table AS RETURN (
SELECT m.name_karkard, m.noe_morakhasi, m.mabna, m.megyas, m.code_morakhasi, k.code_khososiat,
       k.sagfe_m_rooz, k.sagfe_m_saat, k.sagfe_m_dagige, k.zakhire_m_rooz, k.zakhire_m_saat, k.zakhire_m_dagige,
       m.code_estekhdam, m.code_a, m.code_sh, m.code_b, m.code_da, m.code_dy
FROM dbo.p_av_morakhasi_khososiat AS k
     INNER JOIN dbo.p_av_moarefi_morakhasi_show AS m ON CAST(m.code_morakhasi AS nvarchar(50)) = k.code_morakhasi AND m.code_a = ISNULL(k.code_a, m.code_a) AND m.code_sh = ISNULL(k.code_sh, m.code_sh) AND m.code_b = ISNULL(k.code_b, m.code_b) AND m.code_da = ISNULL(k.code_da, m.code_da) AND m.code_dy = ISNULL(k.code_dy, m.code_dy)
WHERE (k.geyre_faal = 0 OR k.geyre_faal IS NULL)
  AND CAST(k.sale_ejra AS int) * 100 + CAST(k.mahe_ejra AS int) = (SELECT MAX(CAST(x.sale_ejra AS int) * 100 + CAST(x.mahe_ejra AS int))
        FROM dbo.p_av_morakhasi_khososiat AS x WHERE x.code_morakhasi = k.code_morakhasi AND m.code_a = ISNULL(x.code_a, m.code_a) AND m.code_sh = ISNULL(x.code_sh, m.code_sh) AND m.code_b = ISNULL(x.code_b, m.code_b) AND m.code_da = ISNULL(x.code_da, m.code_da) AND m.code_dy = ISNULL(x.code_dy, m.code_dy)
          AND CAST(x.sale_ejra AS int) * 100 + CAST(x.mahe_ejra AS int) <= @sal * 100 + @mah))
GO

-- The severance reserve items with their account, one row per fiscal year (salmali) of each council
-- (p_sal_mali, whose year codes are numbered per council) and that council's codes: D_Frm_Av_Sanavat
-- writes its items without a council's codes, and lists them for the year and council in session, with
-- the account of that council's chart (NULL when it holds none).
CREATE VIEW [dbo].[p_av_moarefi_Sanavat_show] AS
SELECT DISTINCT b.name_Sanavat, b.noe_Sanavat, b.code_t, b.code_m, b.code_k, b.code_g, b.Sabt, b.flag, b.olaviat, b.parameter,
       y.code_a, y.code_sh, y.code_b, y.code_da, y.code_dy, h.code_h, h.name_m AS [name_h], y.code AS [salmali]
FROM dbo.[p_av_moarefi_Sanavat] AS b
     CROSS JOIN dbo.p_sal_mali AS y
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = 0
       AND h.salmali = y.code AND h.code_a = y.code_a AND h.code_sh = y.code_sh AND h.code_b = y.code_b AND h.code_da = y.code_da AND h.code_dy = y.code_dy
GO

CREATE VIEW [dbo].[p_av_moarefi_vam_show] AS
SELECT b.*, h.code_h, h.name_m AS [name_h], h.salmali
FROM dbo.[p_av_moarefi_vam] AS b
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = 0
       AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy
GO

-- Each instalment with its loan's person, name and whole amount (mablage_vamA): the salary calculation's
-- loan deduction of the month (G_Frm_M_gozaresh_Hogog_M0A).
CREATE VIEW [dbo].[p_av_vam_fardiATakhsisShow] AS
SELECT t.*, a.code_p, a.name_vam, a.mablage_vam AS [mablage_vamA], a.geyre_faal
FROM dbo.p_av_vam_fardiATakhsis AS t
     INNER JOIN dbo.p_av_vam_fardiA AS a ON a.shomare = t.shomare AND a.code_a = t.code_a AND a.code_sh = t.code_sh AND a.code_b = t.code_b AND a.code_da = t.code_da AND a.code_dy = t.code_dy
GO

-- A bank account with its account in the chart (one row per fiscal year that holds it), its bank
-- (p_sazeman) and the bank's branch (p_shobe, by the bank's code_shobe).
CREATE VIEW [dbo].[p_bank_show] AS
SELECT b.*, h.code_h, h.name_m AS [name_h],
       (SELECT TOP (1) x.[name_sazeman] FROM dbo.[p_sazeman] AS x WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_sazeman],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe],
       h.salmali,
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe]
FROM dbo.[p_bank] AS b
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = ISNULL(b.code_t2, 0)
       AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy
GO

CREATE VIEW [dbo].[p_ep_adres_show] AS
SELECT b.*
FROM dbo.[p_ep_adres] AS b
GO

-- A person's bank account with its bank (p_sazeman) and the bank's branch (p_shobe), as p_bank_show.
CREATE VIEW [dbo].[p_ep_bank_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[name_sazeman] FROM dbo.[p_sazeman] AS x WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_sazeman],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe]
FROM dbo.[p_ep_Bank] AS b
GO

CREATE VIEW [dbo].[p_ep_maliat_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[name_raste] FROM dbo.[p_raste] AS x WHERE x.[code_raste] = b.[code_raste] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_raste]
FROM dbo.[p_ep_maliat] AS b
GO

-- A person's earlier jobs with the post's name.
CREATE VIEW [dbo].[p_ep_sabege_datagrid_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[name_post] FROM dbo.[p_poste_sazemani] AS x WHERE x.[id] = b.[id_post] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_post]
FROM dbo.[p_ep_sabege] AS b
GO

CREATE VIEW [dbo].[p_ep_tahsilat_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[name_madrak] FROM dbo.[p_madrak] AS x WHERE x.[code_madrak] = b.[code_madrak] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_madrak],
       (SELECT TOP (1) x.[name_reshte] FROM dbo.[p_reshte] AS x WHERE x.[code_reshte] = b.[code_reshte] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_reshte],
       (SELECT TOP (1) x.[name_shahr] FROM dbo.[p_shahr] AS x WHERE x.[code_shahr] = b.[code_shahr] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shahr]
FROM dbo.[p_ep_tahsilat] AS b
GO

-- An employment type with the branches (p_shobe) of what it names: its tax office (p_etelaate_maliat by
-- shomare_parvande, *_daraye), its workshop (p_kargah by code_taminejtemai, which B_Frm_Estekhtam saves
-- as code_kargah; *_taminajtamai) and its insurers (p_sazeman by code_bime*; code_shobe_bimedarmani is the
-- health insurer's branch number, which the window looks the insurer up by).
CREATE VIEW [dbo].[p_estekhdamShow] AS
SELECT b.*,
       b.[code_taminejtemai] AS [code_kargah],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimedarmani] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_shobe_bimedarmani],
       (SELECT TOP (1) x.[name_gorohe_maliati] FROM dbo.[p_gorohe_maliati] AS x WHERE x.[code_gorohe_maliati] = b.[code_gorohe_maliati] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_gorohe_maliati],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimealborz] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe_bimealborz],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimebazneshastagi] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe_bimebazneshastagi],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimedana] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe_bimedana],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimedarmani] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe_bimedarmani],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_etelaate_maliat] AS m INNER JOIN dbo.[p_sazeman] AS x ON x.code_sazeman = m.code_sazeman AND x.code_a = m.code_a AND x.code_sh = m.code_sh AND x.code_b = m.code_b AND x.code_da = m.code_da AND x.code_dy = m.code_dy INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE m.[shomare_parvande] = b.[shomare_parvande] AND m.[code_a] = b.[code_a] AND m.[code_sh] = b.[code_sh] AND m.[code_b] = b.[code_b] AND m.[code_da] = b.[code_da] AND m.[code_dy] = b.[code_dy]) AS [name_shobe_daraye],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_kargah] AS k INNER JOIN dbo.[p_sazeman] AS x ON x.code_sazeman = k.code_sazeman AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE k.[code_kargah] = b.[code_taminejtemai] AND k.[code_a] = b.[code_a] AND k.[code_sh] = b.[code_sh] AND k.[code_b] = b.[code_b] AND k.[code_da] = b.[code_da] AND k.[code_dy] = b.[code_dy]) AS [name_shobe_taminajtamai],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimealborz] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe_bimealborz],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimebazneshastagi] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe_bimebazneshastagi],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimedana] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe_bimedana],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_etelaate_maliat] AS m INNER JOIN dbo.[p_sazeman] AS x ON x.code_sazeman = m.code_sazeman AND x.code_a = m.code_a AND x.code_sh = m.code_sh AND x.code_b = m.code_b AND x.code_da = m.code_da AND x.code_dy = m.code_dy INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE m.[shomare_parvande] = b.[shomare_parvande] AND m.[code_a] = b.[code_a] AND m.[code_sh] = b.[code_sh] AND m.[code_b] = b.[code_b] AND m.[code_da] = b.[code_da] AND m.[code_dy] = b.[code_dy]) AS [shomare_shobe_daraye],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_kargah] AS k INNER JOIN dbo.[p_sazeman] AS x ON x.code_sazeman = k.code_sazeman AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE k.[code_kargah] = b.[code_taminejtemai] AND k.[code_a] = b.[code_a] AND k.[code_sh] = b.[code_sh] AND k.[code_b] = b.[code_b] AND k.[code_da] = b.[code_da] AND k.[code_dy] = b.[code_dy]) AS [shomare_shobe_taminajtamai]
FROM dbo.[p_estekhdam] AS b
GO

-- A tax record with its taxpayer's name and its organisation's branch (p_sazeman, p_shobe).
CREATE VIEW [dbo].[p_etelaate_maliat_show] AS
SELECT b.*,
       LTRIM(RTRIM(ISNULL(b.[nam], N'') + N' ' + ISNULL(b.[famili_sherkat], N''))) AS [name_moadi],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe]
FROM dbo.[p_etelaate_maliat] AS b
GO

-- A person with the cities of issue and birth (p_shahr, the shared list).
CREATE VIEW [dbo].[p_etlate_persnel_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[name_shahr] FROM dbo.[p_shahr] AS x WHERE CAST(x.[code_keshvar] AS nvarchar(50)) = b.[code_keshvar_sodor] AND CAST(x.[code_ostan] AS nvarchar(50)) = b.[code_ostan_sodor] AND CAST(x.[code_shahr] AS nvarchar(50)) = CAST(b.[code_shahr_sodor] AS nvarchar(50))) AS [name_shahr_sodor],
       (SELECT TOP (1) x.[name_shahr] FROM dbo.[p_shahr] AS x WHERE CAST(x.[code_keshvar] AS nvarchar(50)) = b.[code_keshvar_tavalod] AND CAST(x.[code_ostan] AS nvarchar(50)) = b.[code_ostan_tavalod] AND CAST(x.[code_shahr] AS nvarchar(50)) = CAST(b.[code_shahr_tavalod] AS nvarchar(50))) AS [name_shahr_tavalod]
FROM dbo.[p_etlate_persnel] AS b
GO

-- A decree's insurance and tax settings with their branches, as p_estekhdamShow gives the type's.
CREATE VIEW [dbo].[p_Ev_Ahkam_Sayer_show] AS
SELECT b.*,
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimedarmani] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_shobe_bimedarmani],
       (SELECT TOP (1) x.[name_gorohe_maliati] FROM dbo.[p_gorohe_maliati] AS x WHERE x.[code_gorohe_maliati] = b.[code_gorohe_maliati] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_gorohe_maliati],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimealborz] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe_bimealborz],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimebazneshastagi] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe_bimebazneshastagi],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimedana] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe_bimedana],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimedarmani] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe_bimedarmani],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_etelaate_maliat] AS m INNER JOIN dbo.[p_sazeman] AS x ON x.code_sazeman = m.code_sazeman AND x.code_a = m.code_a AND x.code_sh = m.code_sh AND x.code_b = m.code_b AND x.code_da = m.code_da AND x.code_dy = m.code_dy INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE m.[shomare_parvande] = b.[shomare_parvande] AND m.[code_a] = b.[code_a] AND m.[code_sh] = b.[code_sh] AND m.[code_b] = b.[code_b] AND m.[code_da] = b.[code_da] AND m.[code_dy] = b.[code_dy]) AS [name_shobe_daraye],
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_kargah] AS k INNER JOIN dbo.[p_sazeman] AS x ON x.code_sazeman = k.code_sazeman AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE k.[code_kargah] = b.[code_taminejtemai] AND k.[code_a] = b.[code_a] AND k.[code_sh] = b.[code_sh] AND k.[code_b] = b.[code_b] AND k.[code_da] = b.[code_da] AND k.[code_dy] = b.[code_dy]) AS [name_shobe_taminajtamai],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimealborz] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe_bimealborz],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimebazneshastagi] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe_bimebazneshastagi],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_bimedana] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe_bimedana],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_etelaate_maliat] AS m INNER JOIN dbo.[p_sazeman] AS x ON x.code_sazeman = m.code_sazeman AND x.code_a = m.code_a AND x.code_sh = m.code_sh AND x.code_b = m.code_b AND x.code_da = m.code_da AND x.code_dy = m.code_dy INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE m.[shomare_parvande] = b.[shomare_parvande] AND m.[code_a] = b.[code_a] AND m.[code_sh] = b.[code_sh] AND m.[code_b] = b.[code_b] AND m.[code_da] = b.[code_da] AND m.[code_dy] = b.[code_dy]) AS [shomare_shobe_daraye],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_kargah] AS k INNER JOIN dbo.[p_sazeman] AS x ON x.code_sazeman = k.code_sazeman AND x.code_a = k.code_a AND x.code_sh = k.code_sh AND x.code_b = k.code_b AND x.code_da = k.code_da AND x.code_dy = k.code_dy INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE k.[code_kargah] = b.[code_taminejtemai] AND k.[code_a] = b.[code_a] AND k.[code_sh] = b.[code_sh] AND k.[code_b] = b.[code_b] AND k.[code_da] = b.[code_da] AND k.[code_dy] = b.[code_dy]) AS [shomare_shobe_taminajtamai]
FROM dbo.[p_Ev_Ahkam_Sayer] AS b
GO

CREATE VIEW [dbo].[p_eydi_estekhdam_show] AS
SELECT b.*, h.code_h, h.name_m AS [name_h], h.salmali,
       (SELECT TOP (1) x.[noe_estekhdam] FROM dbo.[p_estekhdam] AS x WHERE x.[code_estekhdam] = b.[code_estekhdam] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [noe_estekhdam]
FROM dbo.[p_Eydi_estekhdam_hesab] AS b
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = ISNULL(b.code_t2, 0)
       AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy
GO

CREATE VIEW [dbo].[p_jadvale_maliati_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[name_gorohe_maliati] FROM dbo.[p_gorohe_maliati] AS x WHERE x.[code_gorohe_maliati] = b.[code_gorohe_maliati] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_gorohe_maliati]
FROM dbo.[p_jadvale_maliati] AS b
GO

-- The brackets of each tax table (p_jadval_peyvastmaliat): the amount a bracket spans
-- (mablag_mashmul) and the tax on all of it (maliat_joz), which the salary calculation adds up for
-- the brackets below the one a taxable amount falls in.
CREATE VIEW [dbo].[p_jadvale_peyvast_show] AS
SELECT b.*, b.mablag_ta - b.mablag_az AS [mablag_mashmul], (b.mablag_ta - b.mablag_az) * b.nerkh / 100 AS [maliat_joz]
FROM dbo.[p_jadval_peyvastmaliat] AS b
GO

-- A workshop with its organisation's branch (p_sazeman, p_shobe).
CREATE VIEW [dbo].[p_kargah_show] AS
SELECT b.*,
       (SELECT TOP (1) y.[name_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe],
       (SELECT TOP (1) y.[shomare_shobe] FROM dbo.[p_sazeman] AS x INNER JOIN dbo.[p_shobe] AS y ON y.code_shobe = x.code_shobe AND y.code_a = x.code_a AND y.code_sh = x.code_sh AND y.code_b = x.code_b AND y.code_da = x.code_da AND y.code_dy = x.code_dy WHERE x.[code_sazeman] = b.[code_sazeman] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe]
FROM dbo.[p_kargah] AS b
GO

-- The health insurance rules with each share's rate, or its amount where no rate is set (the grid
-- shows whichever was entered).
CREATE VIEW [dbo].[p_khadamat_darmani_show] AS
SELECT b.*,
       ISNULL(b.[darsad_a1], b.[mablag_a1]) AS [a1],
       ISNULL(b.[darsad_a2], b.[mablag_a2]) AS [a2],
       ISNULL(b.[darsad_b1], b.[mablag_b1]) AS [b1],
       ISNULL(b.[darsad_b2], b.[mablag_b2]) AS [b2]
FROM dbo.[p_khadamat_darmani] AS b
GO

-- The accounts of deductions (and below of earnings and commitments) per employment type, with the
-- fiscal year of the account in the chart, one row per year that holds it, as p_eydi_estekhdam_show.
CREATE VIEW [dbo].[p_kosorat_estekhdam_show] AS
SELECT b.*,
       h.salmali AS [salmali]
FROM dbo.[p_kosorat_estekhdam_hesab] AS b
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = ISNULL(b.code_t2, 0)
       AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy
GO

-- The mission voucher's lines (M_Frm_As_Asnad_Riz.db_showmamoriyat sums them per account): each
-- mission decree (p_M_Mamoriyat, its person's council) debits its travel cost and its allowances with and
-- without a stay to the accounts of those earnings for its employment type (p_mazaya_estekhdam_hesab, names
-- as set_data's defaults give them), and credits their sum to the person's payable account (p_ep_hasab).
CREATE VIEW [dbo].[p_M_MamoriyatSandHogog] AS
SELECT m.*, p.code_a, p.code_sh, p.code_b, p.code_da, p.code_dy, CAST(m.code_estakhdam AS nvarchar(50)) AS [code_estekhdam],
       e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.code_v1, e.code_v2, e.code_m1, e.code_m2, e.code_m3,
       m.HazineSafar AS [MabBad], CAST(0 AS numeric(18, 0)) AS [MabBas], CAST(1 AS smallint) AS [noe], N'' AS [code_hv], N'' AS [name_hv]
FROM dbo.p_M_Mamoriyat AS m
     INNER JOIN dbo.p_etlate_persnel AS p ON p.code_p = m.code_p
     INNER JOIN dbo.p_mazaya_estekhdam_hesab AS e ON e.name_mazaya = N'هزینه سفر' AND e.code_estekhdam = m.code_estakhdam AND e.code_a = p.code_a AND e.code_sh = p.code_sh AND e.code_b = p.code_b AND e.code_da = p.code_da AND e.code_dy = p.code_dy
WHERE m.HazineSafar > 0
UNION ALL
SELECT m.*, p.code_a, p.code_sh, p.code_b, p.code_da, p.code_dy, CAST(m.code_estakhdam AS nvarchar(50)) AS [code_estekhdam],
       e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.code_v1, e.code_v2, e.code_m1, e.code_m2, e.code_m3,
       m.MabBaBeytote AS [MabBad], CAST(0 AS numeric(18, 0)) AS [MabBas], CAST(1 AS smallint) AS [noe], N'' AS [code_hv], N'' AS [name_hv]
FROM dbo.p_M_Mamoriyat AS m
     INNER JOIN dbo.p_etlate_persnel AS p ON p.code_p = m.code_p
     INNER JOIN dbo.p_mazaya_estekhdam_hesab AS e ON e.name_mazaya = N'حق ماموریت بیشتر از 50 کیلومتر' AND e.code_estekhdam = m.code_estakhdam AND e.code_a = p.code_a AND e.code_sh = p.code_sh AND e.code_b = p.code_b AND e.code_da = p.code_da AND e.code_dy = p.code_dy
WHERE m.MabBaBeytote > 0
UNION ALL
SELECT m.*, p.code_a, p.code_sh, p.code_b, p.code_da, p.code_dy, CAST(m.code_estakhdam AS nvarchar(50)) AS [code_estekhdam],
       e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.code_v1, e.code_v2, e.code_m1, e.code_m2, e.code_m3,
       m.MabBedonBeytote AS [MabBad], CAST(0 AS numeric(18, 0)) AS [MabBas], CAST(1 AS smallint) AS [noe], N'' AS [code_hv], N'' AS [name_hv]
FROM dbo.p_M_Mamoriyat AS m
     INNER JOIN dbo.p_etlate_persnel AS p ON p.code_p = m.code_p
     INNER JOIN dbo.p_mazaya_estekhdam_hesab AS e ON e.name_mazaya = N'حق ماموریت کمتر از 50 کیلومتر' AND e.code_estekhdam = m.code_estakhdam AND e.code_a = p.code_a AND e.code_sh = p.code_sh AND e.code_b = p.code_b AND e.code_da = p.code_da AND e.code_dy = p.code_dy
WHERE m.MabBedonBeytote > 0
UNION ALL
SELECT m.*, p.code_a, p.code_sh, p.code_b, p.code_da, p.code_dy, CAST(m.code_estakhdam AS nvarchar(50)),
       h.code_ghp, h.code_khp, h.code_mhp, h.code_thp, h.code_t2hp, CAST(h.code_V1hp AS nvarchar(50)), CAST(h.code_V2hp AS nvarchar(50)), 0, 0, 0,
       CAST(0 AS numeric(18, 0)), ISNULL(m.HazineSafar, 0) + ISNULL(m.MabBaBeytote, 0) + ISNULL(m.MabBedonBeytote, 0), CAST(2 AS smallint), N'', N''
FROM dbo.p_M_Mamoriyat AS m
     INNER JOIN dbo.p_etlate_persnel AS p ON p.code_p = m.code_p
     INNER JOIN dbo.p_ep_hasab AS h ON h.code_p = m.code_p AND h.code_a = p.code_a AND h.code_sh = p.code_sh AND h.code_b = p.code_b AND h.code_da = p.code_da AND h.code_dy = p.code_dy
GO

CREATE VIEW [dbo].[p_M_Mohasebe_Moavage_sanad_hoGOg] AS
SELECT b.*
FROM dbo.[p_M_Mohasebe_Moavage] AS b
GO

CREATE VIEW [dbo].[p_mazaya_estekhdam_show] AS
SELECT b.*,
       h.salmali AS [salmali]
FROM dbo.[p_mazaya_estekhdam_hesab] AS b
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = ISNULL(b.code_t2, 0)
       AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy
GO

-- A post with its unit's name (p_vahed_sazemani), the posts grid's unit column.
CREATE VIEW [dbo].[p_poste_sazemani_datagrid_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[nod_name] FROM dbo.[p_vahed_sazemani] AS x WHERE x.[id] = b.[id_vahed] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [vahed_sazemani]
FROM dbo.[p_poste_sazemani] AS b
GO

-- Each employment type of a severance reserve item (written, as the item, without a council's codes)
-- as p_av_moarefi_Sanavat_show gives the item: for each year of each council that has the type (code
-- and name in p_estekhdam, numbered per council), with the council's codes and the account of its chart.
CREATE VIEW [dbo].[p_sanavat_estekhdam_show] AS
SELECT DISTINCT b.name_Sanavat, b.code_estekhdam, b.code_t, b.code_m, b.code_k, b.code_g,
       y.code_a, y.code_sh, y.code_b, y.code_da, y.code_dy, h.code_h, h.name_m AS [name_h], y.code AS [salmali], e.noe_estekhdam
FROM dbo.[p_sanavat_estekhdam_hesab] AS b
     INNER JOIN dbo.p_estekhdam AS e ON e.code_estekhdam = b.code_estekhdam
     INNER JOIN dbo.p_sal_mali AS y ON y.code_a = e.code_a AND y.code_sh = e.code_sh AND y.code_b = e.code_b AND y.code_da = e.code_da AND y.code_dy = e.code_dy
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = 0
       AND h.salmali = y.code AND h.code_a = y.code_a AND h.code_sh = y.code_sh AND h.code_b = y.code_b AND h.code_da = y.code_da AND h.code_dy = y.code_dy
GO

-- An organisation with its branch (p_shobe, by code_shobe): the branch's name, number and account.
CREATE VIEW [dbo].[p_sazeman_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[code_g] FROM dbo.[p_shobe] AS x WHERE x.[code_shobe] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_g],
       (SELECT TOP (1) x.[code_k] FROM dbo.[p_shobe] AS x WHERE x.[code_shobe] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_k],
       (SELECT TOP (1) x.[code_m] FROM dbo.[p_shobe] AS x WHERE x.[code_shobe] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_m],
       (SELECT TOP (1) x.[code_t] FROM dbo.[p_shobe] AS x WHERE x.[code_shobe] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_t],
       (SELECT TOP (1) x.[code_t2] FROM dbo.[p_shobe] AS x WHERE x.[code_shobe] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_t2],
       (SELECT TOP (1) x.[code_v1] FROM dbo.[p_shobe] AS x WHERE x.[code_shobe] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_v1],
       (SELECT TOP (1) x.[code_v2] FROM dbo.[p_shobe] AS x WHERE x.[code_shobe] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_v2],
       (SELECT TOP (1) x.[name_shobe] FROM dbo.[p_shobe] AS x WHERE x.[code_shobe] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_shobe],
       (SELECT TOP (1) x.[shomare_shobe] FROM dbo.[p_shobe] AS x WHERE x.[code_shobe] = b.[code_shobe] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [shomare_shobe]
FROM dbo.[p_sazeman] AS b
GO

-- Countries, their provinces and the provinces' cities joined outward (A_Frm_Shahr's provinces and
-- cities tabs, Frm_liste_shahrha): a country with no province has a NULL code_ostan, a province with
-- no city a NULL code_shahr, which those readers leave out where they list the lower level.
CREATE VIEW [dbo].[p_shahr_show] AS
SELECT CAST(k.code_keshvar AS int) AS [code_keshvar], CAST(o.code_ostan AS int) AS [code_ostan], b.code_shahr, b.name_shahr, b.pish_shomare_shahr, b.Sabt, b.flag, b.Masafat,
       b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy, k.name_keshvar, o.name_ostan
FROM dbo.[p_keshvar] AS k
     LEFT OUTER JOIN dbo.[p_ostan] AS o ON o.code_keshvar = k.code_keshvar
     LEFT OUTER JOIN dbo.[p_shahr] AS b ON b.code_keshvar = o.code_keshvar AND b.code_ostan = o.code_ostan
GO

-- A branch with its account's code, name and fiscal year in the chart, one row per year, as p_bank_show.
CREATE VIEW [dbo].[p_shobe_show] AS
SELECT b.*,
       h.code_h AS [code_h],
       h.name_m AS [name_h],
       h.salmali AS [salmali]
FROM dbo.[p_shobe] AS b
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = ISNULL(b.code_t2, 0)
       AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy
GO

CREATE VIEW [dbo].[p_taahodat_estekhdam_show] AS
SELECT b.*,
       h.salmali AS [salmali]
FROM dbo.[p_taahodat_estekhdam_hesab] AS b
     LEFT OUTER JOIN dbo.code_hasab AS h ON h.code_g = b.code_g AND h.code_k = b.code_k AND h.code_m = b.code_m AND h.code_t = b.code_t AND h.code_t2 = ISNULL(b.code_t2, 0)
       AND h.code_a = b.code_a AND h.code_sh = b.code_sh AND h.code_b = b.code_b AND h.code_da = b.code_da AND h.code_dy = b.code_dy
GO

CREATE VIEW [dbo].[p_vam_estekhdam_show] AS
SELECT b.*
FROM dbo.[p_vam_estekhdam_hesab] AS b
GO

CREATE VIEW [dbo].[pardakht1_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_daramad],
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daryaftkonande] AND x.[code_k] = b.[code_k_daryaftkonande] AND x.[code_m] = b.[code_m_daryaftkonande] AND x.[code_t] = b.[code_t_daryaftkonande] AND x.[code_t2] = b.[code_t2_daryaftkonande] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_daryaftkonande],
       (SELECT TOP (1) CAST(x.[code_groh] AS nvarchar(10)) + CAST(x.[code_m] AS nvarchar(10)) FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_daramad] AND x.[code_m] = b.[code_zv_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_zv_daramad],
       (SELECT TOP (1) CAST(x.[code_groh] AS nvarchar(10)) + CAST(x.[code_m] AS nvarchar(10)) FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_daryaftkonande] AND x.[code_m] = b.[code_zv_daryaftkonande] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_zv_daryaftkonande],
       CAST(NULL AS nvarchar(50)) AS [kolbadahi],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_daramad],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daryaftkonande] AND x.[code_k] = b.[code_k_daryaftkonande] AND x.[code_m] = b.[code_m_daryaftkonande] AND x.[code_t] = b.[code_t_daryaftkonande] AND x.[code_t2] = b.[code_t2_daryaftkonande] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_daryaftkonande],
       (SELECT TOP (1) x.[name_m] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_daramad] AND x.[code_m] = b.[code_zv_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_zv_daramad],
       (SELECT TOP (1) x.[name_m] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_daryaftkonande] AND x.[code_m] = b.[code_zv_daryaftkonande] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_zv_daryaftkonande],
       CAST(NULL AS nvarchar(50)) AS [sh_phish1],
       CAST(NULL AS nvarchar(50)) AS [shomare_parvand1],
       CAST(NULL AS nvarchar(50)) AS [tasgit]
FROM dbo.[pardakht1] AS b
GO

CREATE VIEW [dbo].[pardakht_daramad_max] AS
SELECT b.*,
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_daramd],
       (SELECT TOP (1) CAST(x.[code_groh] AS nvarchar(10)) + CAST(x.[code_m] AS nvarchar(10)) FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_daramad] AND x.[code_m] = b.[code_zv_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [CodeVabaste],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_daramad] AND x.[code_k] = b.[code_k_daramad] AND x.[code_m] = b.[code_m_daramad] AND x.[code_t] = b.[code_t_daramad] AND x.[code_t2] = b.[code_t2_daramad] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_daramad]
FROM dbo.[pardakht_daramad] AS b
GO

CREATE VIEW [dbo].[pardakht_show] AS
SELECT b.*,
       (SELECT TOP (1) x.[code_g_daramad] FROM dbo.[pardakht_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_g_daramad_r],
       (SELECT TOP (1) x.[code_k_daramad] FROM dbo.[pardakht_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_k_daramad_r],
       (SELECT TOP (1) x.[code_m_daramad] FROM dbo.[pardakht_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_m_daramad_r],
       (SELECT TOP (1) x.[code_t_daramad] FROM dbo.[pardakht_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_t_daramad_r],
       (SELECT TOP (1) x.[code_t2_daramad] FROM dbo.[pardakht_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_t2_daramad_r],
       (SELECT TOP (1) x.[code_gv_daramad] FROM dbo.[pardakht_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_gv_daramad_r],
       (SELECT TOP (1) x.[code_zv_daramad] FROM dbo.[pardakht_daramad] AS x WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_zv_daramad_r],
       (SELECT TOP (1) c.[name_m] FROM dbo.[pardakht_daramad] AS x JOIN dbo.[code_hasab] AS c ON c.[code_g] = x.[code_g_daramad] AND c.[code_k] = x.[code_k_daramad] AND c.[code_m] = x.[code_m_daramad] AND c.[code_t] = x.[code_t_daramad] AND c.[code_t2] = x.[code_t2_daramad] AND c.[salmali] = x.[salmali] AND c.[code_dy] = x.[code_dy] WHERE x.[id] = b.[id] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [namedaramad_r],
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_h_a] AND x.[code_k] = b.[code_k_h_a] AND x.[code_m] = b.[code_m_h_a] AND x.[code_t] = b.[code_t_h_a] AND x.[code_t2] = b.[code_t2_h_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_h_a],
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_t_a] AND x.[code_k] = b.[code_k_t_a] AND x.[code_m] = b.[code_m_t_a] AND x.[code_t] = b.[code_t_t_a] AND x.[code_t2] = b.[code_t2_t_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_t_a],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = b.[code_g_t_a] AND x.[code_k] = b.[code_k_t_a] AND x.[code_m] = b.[code_m_t_a] AND x.[code_t] = b.[code_t_t_a] AND x.[code_t2] = b.[code_t2_t_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_t_a],
       (SELECT TOP (1) CAST(x.[code_groh] AS nvarchar(10)) + CAST(x.[code_m] AS nvarchar(10)) FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_t_a] AND x.[code_m] = b.[code_zv_t_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [code_h_zv_t_a],
       (SELECT TOP (1) x.[name_m] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = b.[code_gv_t_a] AND x.[code_m] = b.[code_zv_t_a] AND x.[salmali] = b.[salmali] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_h_zv_t_a]
FROM dbo.[pardakht2] AS b
GO

-- The payment cheques (pardakht2) that the cheque operations window (Form_Kh_PardakhtAmaliyat) lists
-- and totals, one row per cheque and operation (PardakhtAmaliyat2) that holds it, with that operation's
-- header (PardakhtAmaliyat1) in its columns' order, then the cheque: the payer (the h_a account), the
-- recipient (t_a) and his linked account, codes and names.
CREATE VIEW [dbo].[PardakhtAmaliyat_show] AS
SELECT c.salmali, a.code, h.[Date], h.sharh, h.vosol, c.code_a, c.code_sh, c.code_b, c.code_da, c.code_dy, h.code_s, h.flag, h.Sabt,
       c.date_chek AS [date_chek],
       c.mablag_chek AS [mablag_chek],
       c.r, c.sh_chek, c.darvach AS Darvach, a.entakhab, c.id AS id_chek, c.vaziat, a.vaziatgabli, c.vaziat_farsi, a.vaziatgabliF,
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = c.[code_g_h_a] AND x.[code_k] = c.[code_k_h_a] AND x.[code_m] = c.[code_m_h_a] AND x.[code_t] = c.[code_t_h_a] AND x.[code_t2] = c.[code_t2_h_a] AND x.[salmali] = c.[salmali] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [code_hpardakhtkonade],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = c.[code_g_h_a] AND x.[code_k] = c.[code_k_h_a] AND x.[code_m] = c.[code_m_h_a] AND x.[code_t] = c.[code_t_h_a] AND x.[code_t2] = c.[code_t2_h_a] AND x.[salmali] = c.[salmali] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [name_hpardakhtkonade],
       (SELECT TOP (1) x.[code_h] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = c.[code_g_t_a] AND x.[code_k] = c.[code_k_t_a] AND x.[code_m] = c.[code_m_t_a] AND x.[code_t] = c.[code_t_t_a] AND x.[code_t2] = c.[code_t2_t_a] AND x.[salmali] = c.[salmali] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [code_hdaryaftkonande],
       (SELECT TOP (1) x.[name_m] FROM dbo.[code_hasab] AS x WHERE x.[code_g] = c.[code_g_t_a] AND x.[code_k] = c.[code_k_t_a] AND x.[code_m] = c.[code_m_t_a] AND x.[code_t] = c.[code_t_t_a] AND x.[code_t2] = c.[code_t2_t_a] AND x.[salmali] = c.[salmali] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [name_hdaryaftkonande],
       (SELECT TOP (1) CAST(x.[code_groh] AS nvarchar(10)) + CAST(x.[code_m] AS nvarchar(10)) FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = c.[code_gv_t_a] AND x.[code_m] = c.[code_zv_t_a] AND x.[salmali] = c.[salmali] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [code_hvdaryaftkonande],
       (SELECT TOP (1) x.[name_m] FROM dbo.[zirgroh_vabaste] AS x WHERE x.[code_groh] = c.[code_gv_t_a] AND x.[code_m] = c.[code_zv_t_a] AND x.[salmali] = c.[salmali] AND x.[code_a] = c.[code_a] AND x.[code_sh] = c.[code_sh] AND x.[code_b] = c.[code_b] AND x.[code_da] = c.[code_da] AND x.[code_dy] = c.[code_dy]) AS [name_vhdaryaftkonande],
       c.code_g_t_a, c.code_k_t_a, c.code_m_t_a, c.code_t_t_a, c.code_t2_t_a, c.code_gv_t_a, c.code_zv_t_a, c.code_m1_t_a, c.code_m2_t_a, c.code_m3_t_a
FROM dbo.pardakht2 AS c
     LEFT OUTER JOIN dbo.PardakhtAmaliyat2 AS a ON a.id_chek = c.id AND a.salmali = c.salmali AND a.code_a = c.code_a AND a.code_sh = c.code_sh AND a.code_b = c.code_b AND a.code_da = c.code_da AND a.code_dy = c.code_dy
     LEFT OUTER JOIN dbo.PardakhtAmaliyat1 AS h ON h.code = a.code AND h.salmali = a.salmali AND h.code_a = a.code_a AND h.code_sh = a.code_sh AND h.code_b = a.code_b AND h.code_da = a.code_da AND h.code_dy = a.code_dy
GO

CREATE VIEW [dbo].[sanad2show] AS
SELECT b.*
FROM dbo.[sanad2] AS b
GO

CREATE VIEW [dbo].[serch_hasab_tafrig_tafzel] AS
SELECT b.*
FROM dbo.[serch_hasab] AS b
GO

-- Each account of the chart (serch_hasab) with the detail groups linked to it (ertabat_zirgroh_vabaste:
-- group code_groh / sub-group code_zirgroh, named in groh_vabaste and zirgroh_vabaste), one line per
-- link; an account without links stands once with group 0. code_hv/name_hv join the account's code and
-- name with the link's (code_v), as the account pickers show them.
CREATE VIEW [dbo].[serch_hasab_vabaste] AS
SELECT b.*, CAST(0 AS int) AS [code_groh], CAST(b.code_h AS nvarchar(50)) AS [code_hv], CAST(0 AS int) AS [code_m1], CAST(0 AS int) AS [code_m2], CAST(0 AS int) AS [code_m3],
       CAST(0 AS int) AS [code_zirgroh], CAST(N'' AS nvarchar(200)) AS [name_groh], CAST(b.name_h AS nvarchar(200)) AS [name_hv], CAST(N'' AS nvarchar(200)) AS [name_zirgroh]
FROM dbo.[serch_hasab] AS b
WHERE NOT EXISTS (SELECT 1 FROM dbo.ertabat_zirgroh_vabaste AS e WHERE e.code_g = b.code_g AND e.code_k = b.code_k AND e.code_m = b.code_m AND e.code_t = b.code_t AND e.code_t2 = b.code_t2 AND e.salmali = b.salmali AND e.code_a = b.code_a AND e.code_sh = b.code_sh AND e.code_b = b.code_b AND e.code_da = b.code_da AND e.code_dy = b.code_dy)
UNION ALL
SELECT b.*, e.code_groh, CAST(RTRIM(b.code_h) + RTRIM(ISNULL(e.code_v, N'')) AS nvarchar(50)), e.code_m1, e.code_m2, e.code_m3, e.code_zirgroh,
       CAST((SELECT TOP (1) g.name_m FROM dbo.groh_vabaste AS g WHERE g.code_m = e.code_groh AND g.salmali = e.salmali AND g.code_a = e.code_a AND g.code_sh = e.code_sh AND g.code_b = e.code_b AND g.code_da = e.code_da AND g.code_dy = e.code_dy) AS nvarchar(200)),
       CAST(b.name_h + N' - ' + ISNULL((SELECT TOP (1) z.name_m FROM dbo.zirgroh_vabaste AS z WHERE z.code_m = e.code_zirgroh AND z.code_groh = e.code_groh AND z.salmali = e.salmali AND z.code_a = e.code_a AND z.code_sh = e.code_sh AND z.code_b = e.code_b AND z.code_da = e.code_da AND z.code_dy = e.code_dy), N'') AS nvarchar(200)),
       CAST((SELECT TOP (1) z.name_m FROM dbo.zirgroh_vabaste AS z WHERE z.code_m = e.code_zirgroh AND z.code_groh = e.code_groh AND z.salmali = e.salmali AND z.code_a = e.code_a AND z.code_sh = e.code_sh AND z.code_b = e.code_b AND z.code_da = e.code_da AND z.code_dy = e.code_dy) AS nvarchar(200))
FROM dbo.[serch_hasab] AS b
     INNER JOIN dbo.ertabat_zirgroh_vabaste AS e ON e.code_g = b.code_g AND e.code_k = b.code_k AND e.code_m = b.code_m AND e.code_t = b.code_t AND e.code_t2 = b.code_t2 AND e.salmali = b.salmali AND e.code_a = b.code_a AND e.code_sh = b.code_sh AND e.code_b = b.code_b AND e.code_da = b.code_da AND e.code_dy = b.code_dy
GO

-- An organisation's bank accounts (shobe: the bank code_b, the account number fax; the organisation's
-- codes in code_a, code_sha, code_b1, code_da, code_dy) with their bank's name, as the readers name them.
CREATE VIEW [dbo].[shobe_show] AS
SELECT b.*,
       b.[code_b1] AS [code_ba],
       b.[fax] AS [name],
       k.[name_b],
       k.[name_b] + N' - ' + b.[fax] AS [name_k]
FROM dbo.[shobe] AS b
LEFT JOIN dbo.[bank] AS k ON k.[code_b] = b.[code_b] AND k.[code_a] = b.[code_a] AND k.[code_sh] = b.[code_sha]
     AND k.[code_ba] = b.[code_b1] AND k.[code_da] = b.[code_da] AND k.[code_dy] = b.[code_dy]
GO

-- The register of cheques received (Form_Kh_Daftar_As_Daryaftani): one line per cheque of a receipt
-- (daryaft2, with the accounts, parties and bank its filter narrows by), its state (vaziat), bank and
-- dates; its branch (shobe_show) and deposit account (nagde_vagozari_bank_max) as daryaft_show_kol; date_d, the
-- date it was received (the receipt's date, as daryaft_show_kol gives it); datetavafogi its latest agreed date
-- (daryaft2tarikhtagir_show_max, its due date where none was agreed), mablag_chek_daramad the cheque's amount
-- (as its print takes it). The income account of its first share (daryaft_daramad, code_*_d with its code
-- and name) and the receipt's income party (daryaft1), as daryaft_show; the bank account of the deposit
-- line that holds it (code_*_b, code_h_bank, and the cheque's amount there); the debit and credit accounts
-- and parties its receipt booked (daryaft2's h_a and t_a sets as code_*_bad / code_*_bas, named as
-- daryaft_show_kol names them); and each stage with its document, date, voucher and voucher date (sanad1):
-- _d the receipt (daryaft1), _n_v the cashing or deposit line it stands on (IdNagde), _v_b the collection
-- or bounce of that deposit (vosol_bargashti2), _o its latest return or legal action (odat_chek_dayafti2).
CREATE VIEW [dbo].[daftar_asnad_daryaftani_show_max_bank] AS
SELECT d.*,
       (SELECT TOP (1) n.name_h_bank FROM dbo.nagde_vagozari_bank_max AS n WHERE n.id_r = d.IdNagde AND n.id = d.id AND n.salmali = d.salmali AND n.code_a = d.code_a AND n.code_sh = d.code_sh
           AND n.code_b = d.code_b AND n.code_da = d.code_da AND n.code_dy = d.code_dy) AS name_h_bank,
       (SELECT TOP (1) z.name_m FROM dbo.zirgroh_vabaste AS z WHERE z.code_groh = d.code_gv_h_a AND z.code_m = d.code_zv_h_a AND z.salmali = d.salmali AND z.code_a = d.code_a AND z.code_sh = d.code_sh
           AND z.code_b = d.code_b AND z.code_da = d.code_da AND z.code_dy = d.code_dy) AS name_vabste_hesabentazami,
       (SELECT TOP (1) s.name_b + N' - ' + s.name FROM dbo.shobe_show AS s WHERE s.code = d.code_bank_shobe AND s.code_a = d.code_a AND s.code_sha = d.code_sh AND s.code_ba = d.code_b
           AND s.code_da = d.code_da AND s.code_dy = d.code_dy) AS name_bank_shobe, d.date_chek AS date_chek_asli, ISNULL(r.[Date], d.date_daryaft) AS date_d,
       d.code_g_d AS code_g_daramad_r, d.code_k_d AS code_k_daramad_r, d.code_m_d AS code_m_daramad_r, d.code_t_d AS code_t_daramad_r, d.code_t2_d AS code_t2_daramad_r,
       (SELECT TOP (1) x.[code_gv_daramad] FROM dbo.[daryaft1] AS x WHERE x.[code_d] = d.[code_d] AND x.[salmali] = d.[salmali] AND x.[code_a] = d.[code_a] AND x.[code_sh] = d.[code_sh] AND x.[code_b] = d.[code_b] AND x.[code_da] = d.[code_da] AND x.[code_dy] = d.[code_dy]) AS [code_gv_daramad],
       (SELECT TOP (1) x.[code_zv_daramad] FROM dbo.[daryaft1] AS x WHERE x.[code_d] = d.[code_d] AND x.[salmali] = d.[salmali] AND x.[code_a] = d.[code_a] AND x.[code_sh] = d.[code_sh] AND x.[code_b] = d.[code_b] AND x.[code_da] = d.[code_da] AND x.[code_dy] = d.[code_dy]) AS [code_zv_daramad],
       (SELECT TOP (1) x.datetavafogi FROM dbo.daryaft2tarikhtagir_show_max AS x WHERE x.id = d.id AND x.code_d = d.code_d AND x.salmali = d.salmali AND x.code_a = d.code_a AND x.code_sh = d.code_sh AND x.code_b = d.code_b AND x.code_da = d.code_da AND x.code_dy = d.code_dy ORDER BY x.r DESC) AS datetavafogi,
       d.mablag_chek AS mablag_chek_daramad,
       (SELECT TOP (1) x.code_h FROM dbo.code_hasab AS x WHERE x.code_g = d.code_g_d AND x.code_k = d.code_k_d AND x.code_m = d.code_m_d AND x.code_t = d.code_t_d AND x.code_t2 = d.code_t2_d
           AND x.salmali = d.salmali AND x.code_a = d.code_a AND x.code_sh = d.code_sh AND x.code_b = d.code_b AND x.code_da = d.code_da AND x.code_dy = d.code_dy) AS code_h_daramad,
       (SELECT TOP (1) x.name_m FROM dbo.code_hasab AS x WHERE x.code_g = d.code_g_d AND x.code_k = d.code_k_d AND x.code_m = d.code_m_d AND x.code_t = d.code_t_d AND x.code_t2 = d.code_t2_d
           AND x.salmali = d.salmali AND x.code_a = d.code_a AND x.code_sh = d.code_sh AND x.code_b = d.code_b AND x.code_da = d.code_da AND x.code_dy = d.code_dy) AS name_h_daramad,
       (SELECT TOP (1) x.name_m FROM dbo.code_hasab AS x WHERE x.code_g = d.code_g_d AND x.code_k = d.code_k_d AND x.code_m = d.code_m_d AND x.code_t = d.code_t_d AND x.code_t2 = d.code_t2_d
           AND x.salmali = d.salmali AND x.code_a = d.code_a AND x.code_sh = d.code_sh AND x.code_b = d.code_b AND x.code_da = d.code_da AND x.code_dy = d.code_dy) AS namedaramad,
       (SELECT TOP (1) x.code_h FROM dbo.code_hasab AS x WHERE x.code_g = d.code_g_b AND x.code_k = d.code_k_b AND x.code_m = d.code_m_b AND x.code_t = d.code_t_b AND x.code_t2 = d.code_t2_b
           AND x.salmali = d.salmali AND x.code_a = d.code_a AND x.code_sh = d.code_sh AND x.code_b = d.code_b AND x.code_da = d.code_da AND x.code_dy = d.code_dy) AS code_h_bank,
       CASE WHEN d.code_g_b IS NOT NULL THEN d.mablag_chek END AS mablag_chek_bank,
       d.code_g_h_a AS code_g_bad, d.code_k_h_a AS code_k_bad, d.code_m_h_a AS code_m_bad, d.code_t_h_a AS code_t_bad, d.code_t2_h_a AS code_t2_bad, d.code_gv_h_a AS code_gv_bad, d.code_zv_h_a AS code_zv_bad,
       d.code_g_t_a AS code_g_bas, d.code_k_t_a AS code_k_bas, d.code_m_t_a AS code_m_bas, d.code_t_t_a AS code_t_bas, d.code_t2_t_a AS code_t2_bas, d.code_gv_t_a AS code_gv_bas, d.code_zv_t_a AS code_zv_bas,
       (SELECT TOP (1) x.name_m FROM dbo.code_hasab AS x WHERE x.code_g = d.code_g_h_a AND x.code_k = d.code_k_h_a AND x.code_m = d.code_m_h_a AND x.code_t = d.code_t_h_a AND x.code_t2 = d.code_t2_h_a
           AND x.salmali = d.salmali AND x.code_a = d.code_a AND x.code_sh = d.code_sh AND x.code_b = d.code_b AND x.code_da = d.code_da AND x.code_dy = d.code_dy) AS name_h_bad,
       (SELECT TOP (1) x.name_m FROM dbo.zirgroh_vabaste AS x WHERE x.code_groh = d.code_gv_h_a AND x.code_m = d.code_zv_h_a AND x.salmali = d.salmali AND x.code_a = d.code_a AND x.code_sh = d.code_sh AND x.code_b = d.code_b AND x.code_da = d.code_da AND x.code_dy = d.code_dy) AS name_v_bad,
       (SELECT TOP (1) x.name_m FROM dbo.code_hasab AS x WHERE x.code_g = d.code_g_t_a AND x.code_k = d.code_k_t_a AND x.code_m = d.code_m_t_a AND x.code_t = d.code_t_t_a AND x.code_t2 = d.code_t2_t_a
           AND x.salmali = d.salmali AND x.code_a = d.code_a AND x.code_sh = d.code_sh AND x.code_b = d.code_b AND x.code_da = d.code_da AND x.code_dy = d.code_dy) AS name_h_bas,
       (SELECT TOP (1) x.name_m FROM dbo.zirgroh_vabaste AS x WHERE x.code_groh = d.code_gv_t_a AND x.code_m = d.code_zv_t_a AND x.salmali = d.salmali AND x.code_a = d.code_a AND x.code_sh = d.code_sh AND x.code_b = d.code_b AND x.code_da = d.code_da AND x.code_dy = d.code_dy) AS name_v_bas,
       r.Sanad AS sanad_d, sd.date_s AS date_s_d,
       n1.[Date] AS date_n_v, n1.code_s AS sanad_n_v, sn.date_s AS date_s_n_v,
       b1.[Date] AS date_v_b, b1.code_s AS sanad_v_b, sb.date_s AS date_s_v_b,
       o1.[Date] AS date_o, o1.code_s AS sanad_o, so.date_s AS date_s_o
FROM (SELECT c.*,
              (SELECT TOP (1) n.code FROM dbo.nagde_vagozari_daryafty2 AS n WHERE n.id_chek = c.id AND n.id_r = c.IdNagde AND c.IdNagde > 0 AND n.salmali = c.salmali AND n.code_a = c.code_a AND n.code_sh = c.code_sh AND n.code_b = c.code_b AND n.code_da = c.code_da AND n.code_dy = c.code_dy) AS code_n_v,
              (SELECT TOP (1) v.code FROM dbo.vosol_bargashti2 AS v WHERE v.id_chek = c.id AND v.IdNagde = c.IdNagde AND c.IdNagde > 0 AND v.salmali = c.salmali AND v.code_a = c.code_a AND v.code_sh = c.code_sh AND v.code_b = c.code_b AND v.code_da = c.code_da AND v.code_dy = c.code_dy ORDER BY v.code DESC) AS code_v_b,
              (SELECT TOP (1) o.code FROM dbo.odat_chek_dayafti2 AS o WHERE o.id_chek = c.id AND o.salmali = c.salmali AND o.code_a = c.code_a AND o.code_sh = c.code_sh AND o.code_b = c.code_b AND o.code_da = c.code_da AND o.code_dy = c.code_dy ORDER BY o.code DESC) AS code_o,
              (SELECT TOP (1) x.code_g_daramad FROM dbo.daryaft_daramad AS x WHERE x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_g_d,
              (SELECT TOP (1) x.code_k_daramad FROM dbo.daryaft_daramad AS x WHERE x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_k_d,
              (SELECT TOP (1) x.code_m_daramad FROM dbo.daryaft_daramad AS x WHERE x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_m_d,
              (SELECT TOP (1) x.code_t_daramad FROM dbo.daryaft_daramad AS x WHERE x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_t_d,
              (SELECT TOP (1) x.code_t2_daramad FROM dbo.daryaft_daramad AS x WHERE x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_t2_d,
              (SELECT TOP (1) x.code_g_bankr FROM dbo.nagde_vagozari_bank_max AS x WHERE x.id_r = c.IdNagde AND x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_g_b,
              (SELECT TOP (1) x.code_k_bankr FROM dbo.nagde_vagozari_bank_max AS x WHERE x.id_r = c.IdNagde AND x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_k_b,
              (SELECT TOP (1) x.code_m_bankr FROM dbo.nagde_vagozari_bank_max AS x WHERE x.id_r = c.IdNagde AND x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_m_b,
              (SELECT TOP (1) x.code_t_bankr FROM dbo.nagde_vagozari_bank_max AS x WHERE x.id_r = c.IdNagde AND x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_t_b,
              (SELECT TOP (1) x.code_t2_bankr FROM dbo.nagde_vagozari_bank_max AS x WHERE x.id_r = c.IdNagde AND x.id = c.id AND x.salmali = c.salmali AND x.code_a = c.code_a AND x.code_sh = c.code_sh AND x.code_b = c.code_b AND x.code_da = c.code_da AND x.code_dy = c.code_dy) AS code_t2_b
      FROM dbo.daryaft2 AS c
      WHERE c.mablag_chek > 0) AS d
     LEFT OUTER JOIN dbo.daryaft1 AS r ON r.code_d = d.code_d AND r.salmali = d.salmali AND r.code_a = d.code_a AND r.code_sh = d.code_sh AND r.code_b = d.code_b AND r.code_da = d.code_da AND r.code_dy = d.code_dy
     LEFT OUTER JOIN dbo.sanad1 AS sd ON sd.code_s = r.Sanad AND sd.salmali = d.salmali AND sd.code_a = d.code_a AND sd.code_sh = d.code_sh AND sd.code_b = d.code_b AND sd.code_da = d.code_da AND sd.code_dy = d.code_dy
     LEFT OUTER JOIN dbo.nagde_vagozari_daryafty1 AS n1 ON n1.code = d.code_n_v AND n1.salmali = d.salmali AND n1.code_a = d.code_a AND n1.code_sh = d.code_sh AND n1.code_b = d.code_b AND n1.code_da = d.code_da AND n1.code_dy = d.code_dy
     LEFT OUTER JOIN dbo.sanad1 AS sn ON sn.code_s = n1.code_s AND sn.salmali = d.salmali AND sn.code_a = d.code_a AND sn.code_sh = d.code_sh AND sn.code_b = d.code_b AND sn.code_da = d.code_da AND sn.code_dy = d.code_dy
     LEFT OUTER JOIN dbo.vosol_bargashti1 AS b1 ON b1.code = d.code_v_b AND b1.salmali = d.salmali AND b1.code_a = d.code_a AND b1.code_sh = d.code_sh AND b1.code_b = d.code_b AND b1.code_da = d.code_da AND b1.code_dy = d.code_dy
     LEFT OUTER JOIN dbo.sanad1 AS sb ON sb.code_s = b1.code_s AND sb.salmali = d.salmali AND sb.code_a = d.code_a AND sb.code_sh = d.code_sh AND sb.code_b = d.code_b AND sb.code_da = d.code_da AND sb.code_dy = d.code_dy
     LEFT OUTER JOIN dbo.odat_chek_dayafti1 AS o1 ON o1.code = d.code_o AND o1.salmali = d.salmali AND o1.code_a = d.code_a AND o1.code_sh = d.code_sh AND o1.code_b = d.code_b AND o1.code_da = d.code_da AND o1.code_dy = d.code_dy
     LEFT OUTER JOIN dbo.sanad1 AS so ON so.code_s = o1.code_s AND so.salmali = d.salmali AND so.code_a = d.code_a AND so.code_sh = d.code_sh AND so.code_b = d.code_b AND so.code_da = d.code_da AND so.code_dy = d.code_dy
GO

CREATE VIEW [dbo].[tafsili_hasab2_a] AS
SELECT b.*
FROM dbo.[tafsili_hasab2] AS b
GO

CREATE VIEW [dbo].[tafsili_hasab_a] AS
SELECT b.*
FROM dbo.[tafsili_hasab] AS b
GO

CREATE VIEW [dbo].[View_Khanevar_AvalDore] AS
SELECT b.*,
       v.Avarez AS [Avarez],
       v.Bedehi AS [Bedehi],
       v.DateDaryaft AS [DateDaryaft],
       v.Talab AS [Talab]
FROM dbo.[View_Khanevar] AS b
     INNER JOIN dbo.Table_AR_Avaledore AS v ON v.name = b.id AND v.LastName = b.CodeKhanevar AND v.code_dy = b.code_dy
GO

CREATE VIEW [dbo].[View_Khanevar_Parvane] AS
SELECT b.*,
       p.id AS [IdParvane]
FROM dbo.[View_Khanevar] AS b
     INNER JOIN dbo.Table_ER_Parvane AS p ON p.name = CAST(b.id AS nvarchar(200)) AND p.LastName = CAST(b.CodeKhanevar AS nvarchar(200)) AND p.code_dy = b.code_dy
GO

CREATE VIEW [dbo].[View_Khanevar_RizMohasebat] AS
SELECT b.*,
       z.Address AS [AddressRiz],
       z.BedehiGabli AS [BedehiGabli],
       z.DateDaryaft AS [DateDaryaft],
       m.DateMohasebe AS [DateMohasebe],
       z.FishDaryaft AS [FishDaryaft],
       m.IdAvarez AS [IdAvarez],
       z.IdGabz AS [IdGabz],
       z.IdMohasebe AS [IdMohasebe],
       z.Id AS [IdRiz],
       z.MablaghAvarez AS [MablaghAvarez],
       z.Moavaghe AS [Moavaghe],
       z.Takhfif AS [Takhfif],
       z.TalabGabli AS [TalabGabli]
FROM dbo.[View_Khanevar] AS b
     INNER JOIN dbo.Table_AR_Mohasebe_ZirList AS z ON z.IdAfrad = b.id AND z.IdKanevar = b.CodeKhanevar AND z.code_dy = b.code_dy
     LEFT OUTER JOIN dbo.Table_AR_Mohasebe AS m ON m.id = z.IdMohasebe AND m.code_dy = z.code_dy
GO

CREATE VIEW [dbo].[View_Khanevar_Zamin_AmKh_AmOm] AS
SELECT b.*,
       z.Address AS [AddressZamin],
       a.id AS [CodeAmKh],
       b.id AS [IdFard],
       z.Masahat AS [MasahatArseZ],
       a.MasahatAyanZ AS [MasahatAyanZ],
       CAST(NULL AS nvarchar(50)) AS [parvaneDarad],
       z.id AS [CodeZamin]
FROM dbo.[View_Khanevar] AS b
     INNER JOIN dbo.Table_ER_Zamin AS z ON z.name = CAST(b.id AS nvarchar(200)) AND z.LastName = CAST(b.CodeKhanevar AS nvarchar(200)) AND z.code_dy = b.code_dy
     INNER JOIN dbo.Table_ER_Amaken_Kh AS a ON a.LastNameMalek = CAST(z.id AS nvarchar(200)) AND a.code_dy = z.code_dy
GO

CREATE VIEW [dbo].[View_Khanevar_Zamin_AmOm] AS
SELECT b.*,
       a.id AS [IdAm],
       z.id AS [CodeZamin]
FROM dbo.[View_Khanevar] AS b
     INNER JOIN dbo.Table_ER_Zamin AS z ON z.name = CAST(b.id AS nvarchar(200)) AND z.LastName = CAST(b.CodeKhanevar AS nvarchar(200)) AND z.code_dy = b.code_dy
     INNER JOIN dbo.Table_ER_Amaken_Om AS a ON a.LastNameMalek = CAST(z.id AS nvarchar(200)) AND a.code_dy = z.code_dy
GO

-- One line per cheque of a collection, bounce or return document: the document, the cheque's id and amount.
CREATE VIEW [dbo].[vosol_bargashti_show] AS
SELECT b.*,
       d.[id],
       d.[mablag_chek]
FROM dbo.[vosol_bargashti1] AS b
JOIN dbo.vosol_bargashti2 AS n ON n.code = b.code AND n.salmali = b.salmali AND n.code_a = b.code_a AND n.code_sh = b.code_sh AND n.code_b = b.code_b AND n.code_da = b.code_da AND n.code_dy = b.code_dy
JOIN dbo.daryaft2 AS d ON d.id = n.id_chek AND d.salmali = n.salmali AND d.code_a = n.code_a AND d.code_sh = n.code_sh AND d.code_b = n.code_b AND d.code_da = n.code_da AND d.code_dy = n.code_dy
GO

CREATE  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN       serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND         budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)
GO

CREATE  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,       serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,          budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,          budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,      serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN         serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND        budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND   budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND        budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0)
GO

CREATE VIEW p_M_Mohasebe_HoGOgShowKoli AS SELECT        code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, '1' AS Expr1, '0' AS s1, '0' AS s2, code_a, code_sh, code_b, code_da, code_dy FROM            dbo.p_M_Mohasebe_HoGOg WHERE        (name_amalkar <> N'معوقه') UNION SELECT        code_estakhdam, sal_moaser, mah_moaser, code_p, name_amalkar, magdar, noe_amalkar, '2' AS Noe, sal_jari, mah_jari, code_a, code_sh, code_b, code_da, code_dy FROM            dbo.p_M_Mohasebe_Moavage_sanad_hoGOg WHERE        (name_amalkar <> N'خالص پرداختی') AND (name_amalkar <> N'معوقه') AND (name_amalkar <> N'مشمول بیمه') AND (name_amalkar <> N'مشمول مالیات') AND     (name_amalkar <> N'بیمه تامین اجتماعی سهم کارفرما') AND (name_amalkar <> N'بیمه خدمات درمانی سهم کار فرما')  AND (name_amalkar <> N'کارکرد موثر') AND (name_amalkar <> N'بیمه بیکاری') AND (name_amalkar <> N'بیمه بازنشستگی سهم کار فرما') AND (name_amalkar <> N'مشمول بازنشستگی') and   (name_amalkar <> N'معوقه مالیات')
GO

CREATE FUNCTION [dbo].[personel_motabar_mahane](@date_shoro  char(10) ,@dat_payan char(10) )   RETURNS table  as  return (  SELECT        code_p,(select top(1) name_p + ' ' + family_p  from p_etlate_persnel where p_Ev_Ahkam_Moshakhasat_show.code_p=code_p and p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and   p_Ev_Ahkam_Moshakhasat_show.code_b=code_b  and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh  and p_Ev_Ahkam_Moshakhasat_show.code_da=code_da and   p_Ev_Ahkam_Moshakhasat_show.code_dy=code_dy    ) as name_k, olaviat,code_estakhdam code_estekhdam, sh_hokm,(select top(1) name_p from p_etlate_persnel where p_Ev_Ahkam_Moshakhasat_show.code_p=code_p  and p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and   p_Ev_Ahkam_Moshakhasat_show.code_b=code_b  and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh  and p_Ev_Ahkam_Moshakhasat_show.code_da=code_da and   p_Ev_Ahkam_Moshakhasat_show.code_dy=code_dy ) as name_p,(select top(1) family_p from p_etlate_persnel where p_Ev_Ahkam_Moshakhasat_show.code_p=code_p  and p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and   p_Ev_Ahkam_Moshakhasat_show.code_b=code_b  and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh  and p_Ev_Ahkam_Moshakhasat_show.code_da=code_da and   p_Ev_Ahkam_Moshakhasat_show.code_dy=code_dy ) as family_p, date_ejra, date_sodor, code_a, code_sh, code_b, code_da, code_dy  FROM            dbo.p_Ev_Ahkam_Moshakhasat as p_Ev_Ahkam_Moshakhasat_show where  code_p not in (select code_p from p_Ev_Ahkam_Moshakhasat_show as a where    p_Ev_Ahkam_Moshakhasat_show.code_a=a.code_a and   p_Ev_Ahkam_Moshakhasat_show.code_b=a.code_b  and p_Ev_Ahkam_Moshakhasat_show.code_sh=a.code_sh  and p_Ev_Ahkam_Moshakhasat_show.code_da=a.code_da and   p_Ev_Ahkam_Moshakhasat_show.code_dy=a.code_dy and   a.code_p=p_Ev_Ahkam_Moshakhasat_show.code_p and a.vaziat=N'پایان خدمت' and   a.date_ejra<=@date_shoro and (a.date_atabar>=@dat_payan or a.date_atabar = '' or a.date_atabar is null) and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy )  and code_p not in (select code_p from p_Ev_Ahkam_Moshakhasat_show as c where  p_Ev_Ahkam_Moshakhasat_show.code_p=c.code_p and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy and (c.vaziat=N'مرخصی پزشکی' or c.vaziat=N'مرخصی بدون حقوق')  and c.date_ejra<= @date_shoro and c.code_p not in ( select code_p from p_Ev_Ahkam_Moshakhasat_show as d where  c.code_p=d.code_p  and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy and d.vaziat=N'برگشت از مرخصی'and   d.date_ejra<=@dat_payan and d.olaviat>c.olaviat ) )  and  olaviat in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat_show as ol where  p_Ev_Ahkam_Moshakhasat_show.code_p=ol.code_p and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy and ol.noe_hokm=N'حقوق' and    ol.date_ejra<=@dat_payan  and   ol.date_sodor<=@dat_payan  )  and  olaviat in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat_show as ol where  p_Ev_Ahkam_Moshakhasat_show.code_p=ol.code_p and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy and ol.noe_hokm=N'حقوق' and    ol.date_ejra<=@dat_payan and   ol.date_sodor<=@dat_payan and (ol.date_atabar>=@date_shoro  or ol.date_atabar = '' or ol.date_atabar is null))  and code_p  in (select code_p from p_etlate_persnel_show as ep where    g_fal<>'1' and    ep.code_p=p_Ev_Ahkam_Moshakhasat_show.code_p and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy   ) )
GO

CREATE VIEW [dbo].[print_nagdevagozarii_show]  AS SELECT        nagde_vagozari_daryafty1.code_gb as code_g_bankr, nagde_vagozari_daryafty1.code_kb as code_k_bankr, nagde_vagozari_daryafty1.code_mb as code_m_bankr, nagde_vagozari_daryafty1.code_tb as code_t_bankr,             nagde_vagozari_daryafty1.code_t2b as code_t2_bankr  , daryaft2.mablag_chek AS mablag_chek, daryaft2.sh_chek, daryaft2tarikhtagir_show_max.datetavafogi AS date_chek,            daryaft2.sh_jari, zirgroh_vabaste.name_m AS namevabaste, daryaft2.id, shobe_show.name_k AS name_bank_shobe, nagde_vagozari_daryafty2.salmali, nagde_vagozari_daryafty2.code,             code_hasab.name_m AS name_bank_jari, CASE WHEN moshakhasat_bank.format_chap_chek IS NOT NULL THEN moshakhasat_bank.format_chap_chek ELSE '-1' END AS format_chap_chek,             nagde_vagozari_daryafty2.code_a, nagde_vagozari_daryafty2.code_sh, nagde_vagozari_daryafty2.code_b, nagde_vagozari_daryafty2.code_da, nagde_vagozari_daryafty2.code_dy,          daryaft2.SharhChek, zirgroh_vabaste_Address.address, zirgroh_vabaste_Address.tel FROM            zirgroh_vabaste_Address RIGHT OUTER JOIN               zirgroh_vabaste ON zirgroh_vabaste_Address.code_dy = zirgroh_vabaste.code_dy AND zirgroh_vabaste_Address.code_da = zirgroh_vabaste.code_da AND         zirgroh_vabaste_Address.code_b = zirgroh_vabaste.code_b AND zirgroh_vabaste_Address.code_sh = zirgroh_vabaste.code_sh AND zirgroh_vabaste_Address.code_a = zirgroh_vabaste.code_a AND              zirgroh_vabaste_Address.salmali = zirgroh_vabaste.salmali AND zirgroh_vabaste_Address.code_m = zirgroh_vabaste.code_m AND           zirgroh_vabaste_Address.code_groh = zirgroh_vabaste.code_groh RIGHT OUTER JOIN             code_hasab INNER JOIN             nagde_vagozari_daryafty1 ON code_hasab.salmali = nagde_vagozari_daryafty1.salmali AND code_hasab.code_g = nagde_vagozari_daryafty1.code_gb AND                 code_hasab.code_k = nagde_vagozari_daryafty1.code_kb AND code_hasab.code_m = nagde_vagozari_daryafty1.code_mb AND                code_hasab.code_t = nagde_vagozari_daryafty1.code_tb AND code_hasab.code_t2 = nagde_vagozari_daryafty1.code_t2b AND             code_hasab.code_a = nagde_vagozari_daryafty1.code_a AND code_hasab.code_sh = nagde_vagozari_daryafty1.code_sh AND code_hasab.code_b = nagde_vagozari_daryafty1.code_b AND                code_hasab.code_da = nagde_vagozari_daryafty1.code_da AND code_hasab.code_dy = nagde_vagozari_daryafty1.code_dy RIGHT OUTER JOIN                   daryaft2tarikhtagir_show_max INNER JOIN             daryaft2 ON daryaft2tarikhtagir_show_max.id = daryaft2.id AND daryaft2tarikhtagir_show_max.salmali = daryaft2.salmali AND daryaft2tarikhtagir_show_max.code_d = daryaft2.code_d AND              daryaft2tarikhtagir_show_max.code_a = daryaft2.code_a AND daryaft2tarikhtagir_show_max.code_sh = daryaft2.code_sh AND daryaft2tarikhtagir_show_max.code_b = daryaft2.code_b AND                  daryaft2tarikhtagir_show_max.code_da = daryaft2.code_da AND daryaft2tarikhtagir_show_max.code_dy = daryaft2.code_dy INNER JOIN                nagde_vagozari_daryafty2 ON daryaft2.salmali = nagde_vagozari_daryafty2.salmali AND daryaft2.id = nagde_vagozari_daryafty2.id_chek AND                 daryaft2.code_a = nagde_vagozari_daryafty2.code_a AND daryaft2.code_sh = nagde_vagozari_daryafty2.code_sh AND daryaft2.code_b = nagde_vagozari_daryafty2.code_b AND                daryaft2.code_da = nagde_vagozari_daryafty2.code_da AND daryaft2.code_dy = nagde_vagozari_daryafty2.code_dy ON nagde_vagozari_daryafty1.salmali = nagde_vagozari_daryafty2.salmali AND               nagde_vagozari_daryafty1.code = nagde_vagozari_daryafty2.code AND              nagde_vagozari_daryafty1.code_a = nagde_vagozari_daryafty2.code_a AND nagde_vagozari_daryafty1.code_sh = nagde_vagozari_daryafty2.code_sh AND                 nagde_vagozari_daryafty1.code_b = nagde_vagozari_daryafty2.code_b AND nagde_vagozari_daryafty1.code_da = nagde_vagozari_daryafty2.code_da AND                 nagde_vagozari_daryafty1.code_dy = nagde_vagozari_daryafty2.code_dy LEFT OUTER JOIN               shobe_show ON daryaft2.code_dy = shobe_show.code_dy AND daryaft2.code_da = shobe_show.code_da AND daryaft2.code_b = shobe_show.code_ba AND               daryaft2.code_sh = shobe_show.code_sha AND daryaft2.code_a = shobe_show.code_a AND daryaft2.code_bank_shobe = shobe_show.code ON             zirgroh_vabaste.code_dy = daryaft2.code_dy AND zirgroh_vabaste.code_da = daryaft2.code_da AND zirgroh_vabaste.code_b = daryaft2.code_b AND              zirgroh_vabaste.code_sh = daryaft2.code_sh AND zirgroh_vabaste.code_a = daryaft2.code_a AND zirgroh_vabaste.code_m = daryaft2.code_zv_h_a AND            zirgroh_vabaste.code_groh = daryaft2.code_gv_h_a AND zirgroh_vabaste.salmali = daryaft2.salmali LEFT OUTER JOIN        moshakhasat_bank ON nagde_vagozari_daryafty1.code_dy = moshakhasat_bank.code_dy AND nagde_vagozari_daryafty1.code_da = moshakhasat_bank.code_da AND         nagde_vagozari_daryafty1.code_b = moshakhasat_bank.code_b AND nagde_vagozari_daryafty1.code_sh = moshakhasat_bank.code_sh AND         nagde_vagozari_daryafty1.code_a = moshakhasat_bank.code_a AND nagde_vagozari_daryafty1.code_t2b = moshakhasat_bank.code_t2 AND       nagde_vagozari_daryafty1.code_tb = moshakhasat_bank.code_t AND nagde_vagozari_daryafty1.code_mb = moshakhasat_bank.code_m AND       nagde_vagozari_daryafty1.code_kb = moshakhasat_bank.code_k AND nagde_vagozari_daryafty1.code_gb = moshakhasat_bank.code_g AND         nagde_vagozari_daryafty1.salmali = moshakhasat_bank.salmali GROUP BY daryaft2.mablag_chek,nagde_vagozari_daryafty1.code_gb, nagde_vagozari_daryafty1.code_kb, nagde_vagozari_daryafty1.code_mb, nagde_vagozari_daryafty1.code_tb,   nagde_vagozari_daryafty1.code_t2b, daryaft2.sh_chek, daryaft2tarikhtagir_show_max.datetavafogi, daryaft2.sh_jari, zirgroh_vabaste.name_m, daryaft2.id, shobe_show.name_k,      nagde_vagozari_daryafty2.salmali, nagde_vagozari_daryafty2.code, code_hasab.name_m, moshakhasat_bank.format_chap_chek, nagde_vagozari_daryafty2.code_a,     nagde_vagozari_daryafty2.code_sh, nagde_vagozari_daryafty2.code_b, nagde_vagozari_daryafty2.code_da, nagde_vagozari_daryafty2.code_dy, daryaft2.SharhChek,    zirgroh_vabaste_Address.address, zirgroh_vabaste_Address.tel
GO

CREATE VIEW [dbo].[sanad] AS SELECT        sanad1.salmali, sanad1.code_s, sanad1.date_s, sanad1.sharh, sanad1.taraz, sanad1.sabt_m, sanad1.sabt_g, sanad1.sum_bad, sanad1.sum_bas, sanad1.ekhtalaf,       sanad2.r, sanad2.code_h, sanad2.code_g, sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_mh, sanad2.sharh_articl, sanad2.mab_bad,      sanad2.mab_bas, code_hasab.name_m, markaz_hazene.name_m AS name_ma, sanad1.id, isnull(sanad1.noe,0) as noe , CASE WHEN sanad2.mab_bad > 0 THEN 1 ELSE 2 END AS noe_bad_bas,       CASE WHEN sanad2.code_mh > 0 AND sanad2.code_zirgoroh > 0 THEN ltrim(rtrim(CAST(sanad2.code_h AS nvarchar(25)))) + CAST(sanad2.code_goroh AS nvarchar(10))     + CAST(sanad2.code_zirgoroh AS nvarchar(10)) ELSE sanad2.code_h END AS code_h_m, CASE WHEN sanad2.code_mh > 0 AND      sanad2.code_zirgoroh > 0 THEN zirgroh_vabaste.name_m ELSE code_hasab.name_m END AS name_h_m, sanad1.code_sal, sanad2.sh_atf, isnull(sanad2.noe_atf,'') as noe_atf, sanad2.shomare,      sanad2.dae_ch, sanad2.code_hd, sanad2.code_gd, sanad2.code_kd, sanad2.code_md, sanad2.code_td, sanad2.vagh, sanad1.code_a, sanad1.code_sh,    sanad1.code_b, sanad1.code_da, sanad1.code_dy, sanad2.chek, sanad2.sh_fish, sanad2.code_t2, sanad2.code_goroh, sanad2.code_zirgoroh,   zirgroh_vabaste.name_m AS name_vabaste,sanad2.CodeSEtebar, dbo.sanad1.Atf   FROM            zirgroh_vabaste RIGHT OUTER JOIN    sanad2 ON zirgroh_vabaste.salmali = sanad2.salmali  AND zirgroh_vabaste.code_m3 = sanad2.code_m3  AND zirgroh_vabaste.code_m2 = sanad2.code_m2 AND zirgroh_vabaste.code_m1 = sanad2.code_m1 AND zirgroh_vabaste.code_m = sanad2.code_zirgoroh AND zirgroh_vabaste.code_groh = sanad2.code_goroh AND     zirgroh_vabaste.code_a = sanad2.code_a AND zirgroh_vabaste.code_sh = sanad2.code_sh AND zirgroh_vabaste.code_b = sanad2.code_b AND       zirgroh_vabaste.code_da = sanad2.code_da AND zirgroh_vabaste.code_dy = sanad2.code_dy LEFT OUTER JOIN     code_hasab ON sanad2.code_t2 = code_hasab.code_t2 AND sanad2.code_dy = code_hasab.code_dy AND sanad2.code_da = code_hasab.code_da AND    sanad2.code_b = code_hasab.code_b AND sanad2.code_sh = code_hasab.code_sh AND sanad2.code_a = code_hasab.code_a AND sanad2.salmali = code_hasab.salmali AND     sanad2.code_g = code_hasab.code_g AND sanad2.code_k = code_hasab.code_k AND sanad2.code_m = code_hasab.code_m AND    sanad2.code_t = code_hasab.code_t RIGHT OUTER JOIN   sanad1 ON sanad2.code_dy = sanad1.code_dy AND sanad2.code_da = sanad1.code_da AND sanad2.code_b = sanad1.code_b AND     sanad2.code_sh = sanad1.code_sh AND sanad2.code_a = sanad1.code_a AND sanad2.salmali = sanad1.salmali AND sanad2.code_s = sanad1.code_s LEFT OUTER JOIN     ertabat_markaz_hazeine ON sanad2.code_dy = ertabat_markaz_hazeine.code_dy AND sanad2.code_da = ertabat_markaz_hazeine.code_da AND        sanad2.code_b = ertabat_markaz_hazeine.code_b AND sanad2.code_sh = ertabat_markaz_hazeine.code_sh AND sanad2.code_a = ertabat_markaz_hazeine.code_a AND       sanad2.code_g = ertabat_markaz_hazeine.code_g AND sanad2.salmali = ertabat_markaz_hazeine.salmali AND sanad2.code_k = ertabat_markaz_hazeine.code_k AND      sanad2.code_m = ertabat_markaz_hazeine.code_m AND sanad2.code_t = ertabat_markaz_hazeine.code_t AND sanad2.code_mh = ertabat_markaz_hazeine.code_mh LEFT OUTER JOIN       markaz_hazene ON ertabat_markaz_hazeine.code_dy = markaz_hazene.code_dy AND ertabat_markaz_hazeine.code_da = markaz_hazene.code_da AND     ertabat_markaz_hazeine.code_b = markaz_hazene.code_b AND ertabat_markaz_hazeine.code_sh = markaz_hazene.code_sh AND   ertabat_markaz_hazeine.code_a = markaz_hazene.code_a AND ertabat_markaz_hazeine.salmali = markaz_hazene.salmali AND   ertabat_markaz_hazeine.code_mh = markaz_hazene.code_m
GO

CREATE VIEW [dbo].[sanad_kol] AS SELECT        sanad.salmali, sanad.code_s, sanad.date_s, sanad.sharh, sanad.taraz, sanad.sabt_m, sanad.sabt_g, sanad.sum_bad, sanad.sum_bas, sanad.ekhtalaf, sanad.r,                          sanad.code_h, sanad.code_g, sanad.code_k, sanad.code_m, sanad.code_t, sanad.code_mh, LTRIM(RTRIM(sanad.sharh_articl)) AS sharh_articl, sanad.mab_bad, sanad.mab_bas,                           sanad.name_m, sanad.id, sanad.noe, sanad.noe_bad_bas, sanad.code_h_m, sanad.name_h_m, sanad.code_sal, sanad.sh_atf, sanad.noe_atf, kol_hasab.code_h AS code_hk,                          LTRIM(RTRIM(kol_hasab.name_k)) AS name_k, moein_hasab.code_h AS code_hm, LTRIM(RTRIM(moein_hasab.name_m)) AS name_mh, sanad.name_m AS name_t, sanad.shomare, sanad.code_a,                          sanad.code_sh, sanad.code_b, sanad.code_da, sanad.code_dy, sanad.chek, sanad.sh_fish, sanad.code_t2, sanad.code_goroh, sanad.code_zirgoroh, tafsili_hasab.code_h AS code_ht,                         LTRIM(RTRIM(tafsili_hasab.name_t)) AS name_ht, LTRIM(RTRIM(sanad.name_vabaste)) AS name_vabaste, code_hasab.name_m AS name_h, sanad.Atf FROM            sanad INNER JOIN                        kol_hasab ON sanad.salmali = kol_hasab.salmali AND sanad.code_g = kol_hasab.code_g AND sanad.code_k = kol_hasab.code_k AND sanad.code_a = kol_hasab.code_a AND                       sanad.code_sh = kol_hasab.code_sh AND sanad.code_b = kol_hasab.code_b AND sanad.code_da = kol_hasab.code_da AND sanad.code_dy = kol_hasab.code_dy INNER JOIN                      moein_hasab ON sanad.salmali = moein_hasab.salmali AND sanad.code_g = moein_hasab.code_g AND sanad.code_k = moein_hasab.code_k AND                      sanad.code_m = moein_hasab.code_m AND sanad.code_a = moein_hasab.code_a AND sanad.code_sh = moein_hasab.code_sh AND sanad.code_b = moein_hasab.code_b AND                     sanad.code_da = moein_hasab.code_da AND sanad.code_dy = moein_hasab.code_dy LEFT OUTER JOIN                    code_hasab ON sanad.code_t2 = code_hasab.code_t2 AND sanad.code_dy = code_hasab.code_dy AND sanad.code_da = code_hasab.code_da AND                    sanad.code_b = code_hasab.code_b AND sanad.code_sh = code_hasab.code_sh AND sanad.code_a = code_hasab.code_a AND sanad.code_t = code_hasab.code_t AND                   sanad.code_m = code_hasab.code_m AND sanad.code_k = code_hasab.code_k AND sanad.code_g = code_hasab.code_g AND sanad.salmali = code_hasab.salmali LEFT OUTER JOIN                 tafsili_hasab ON sanad.code_dy = tafsili_hasab.code_dy AND sanad.code_da = tafsili_hasab.code_da AND sanad.code_b = tafsili_hasab.code_b AND                 sanad.code_sh = tafsili_hasab.code_sh AND sanad.code_a = tafsili_hasab.code_a AND sanad.salmali = tafsili_hasab.salmali AND sanad.code_g = tafsili_hasab.code_g AND                  sanad.code_k = tafsili_hasab.code_k AND sanad.code_m = tafsili_hasab.code_m AND sanad.code_t = tafsili_hasab.code_t
GO

-- Each voucher's lines at every level (general, subsidiary, detail, linked), as the vouchers print
-- them (the layouts over chap_sanad; Form_chape_sanad2 reads it for one voucher): the query of the
-- procedure chap_sanadDehAllS that Form_chape_sanad2 creates, over every voucher.
CREATE VIEW [dbo].[chap_sanad] AS
SELECT salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_hk, name_k, '0' AS code_m, '0' AS code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'kol' AS sath, '0' AS shomare, sharh, '0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r FROM dbo.sanad_kol GROUP BY salmali, code_s, date_s, code_g, code_k, code_hk, name_k, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas 
UNION SELECT salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_hm, name_mh, code_m, '0' AS code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'moein' AS sath, '0' AS shomare, sharh, '0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r FROM dbo.sanad_kol AS sanad_kol_1 WHERE  ( (code_t > '0') OR (code_t = '0') AND (code_goroh > '0')) GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_hm, name_mh, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas 
UNION SELECT salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_hm, name_m, code_m, '0' AS code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'kol' AS sath, shomare, sharh, sh_fish, code_a, code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r FROM dbo.sanad_kol AS sanad_kol_2 WHERE  (code_t = '0') AND (code_goroh = '0') 
UNION SELECT salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_ht, name_ht, code_m, code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't1' AS sath, '0' AS Expr1, sharh, '0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r FROM dbo.sanad_kol AS sanad_kol_1 WHERE  ( (code_t2 > '0') OR (code_t2 = '0') AND (code_goroh > '0')) GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, code_ht, name_ht, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas HAVING (code_ht IS NOT NULL) 
UNION SELECT salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_ht, name_ht, code_m, code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't1' AS sath, shomare, sharh, sh_fish, code_a, code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r FROM dbo.sanad_kol AS sanad_kol_1 WHERE  (code_t2 = '0') AND (code_t > 0) AND (code_goroh = '0') 
UNION SELECT salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_h, name_m, code_m, code_t, code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't2' AS sath, '0' AS Expr1, sharh, '0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r FROM dbo.sanad_kol AS sanad_kol_1 WHERE  (code_t2 > '0') AND (code_goroh > '0') GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, code_t2, code_h, name_m, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas 
UNION SELECT salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_h, name_m, code_m, code_t, code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't2' AS sath, shomare, sharh, sh_fish, code_a, code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r FROM dbo.sanad_kol AS sanad_kol_1 WHERE  (code_goroh = '0') AND (code_t2 > 0) 
UNION SELECT salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_h_m, name_vabaste, code_m, code_t, code_t2, code_goroh, code_zirgoroh, 'vabaste' AS sath, shomare, sharh, sh_fish, code_a, code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r FROM dbo.sanad_kol AS sanad_kol_1 WHERE  (code_goroh > '0')
GO

-- The credit ledgers' lines (Form_Show_Daftare_Etebarat reads them by position: 0 code_g, 4 and 5
-- the debit and credit, 7 the voucher, 8 its date, 21 the line's narration): the voucher lines
-- without the closing vouchers (noe 1, 2).
CREATE VIEW [dbo].[daftar_atabarat] AS
SELECT d.code_g, d.code_k, d.code_m, d.code_t, ISNULL(d.mab_bad, 0) AS mab_bad, ISNULL(d.mab_bas, 0) AS mab_bas, ISNULL(d.code_t2, 0) AS code_t2,
       h.code_s, h.date_s, d.r, h.sabt_m, h.salmali, h.code_a, h.code_sh, h.code_b, h.code_da, h.code_dy, h.sabt_g, h.noe, d.code_h, h.sharh, d.sharh_articl
FROM dbo.sanad1 AS h INNER JOIN dbo.sanad2 AS d ON d.salmali = h.salmali AND d.code_s = h.code_s AND d.code_a = h.code_a AND d.code_sh = h.code_sh
     AND d.code_b = h.code_b AND d.code_da = h.code_da AND d.code_dy = h.code_dy
WHERE ISNULL(h.noe, 0) NOT IN (1, 2)
GO

CREATE PROCEDURE [dbo].[tafrig_bodje_10]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@date char(10),@TagsimArgam int) AS SELECT     dbo.boje_jam.code_g, dbo.boje_jam.code_k, dbo.boje_jam.code_m,     dbo.boje_jam.code_t, dbo.boje_jam.code_t2, dbo.boje_jam.code_hk,     dbo.boje_jam.name_k, dbo.boje_jam.code_hm, dbo.boje_jam.name_m,   dbo.boje_jam.code_ht, dbo.boje_jam.name_t, dbo.boje_jam.code_h_t2,     dbo.boje_jam.name_t2, CASE WHEN (dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas) IS NOT NULL  and  dbo.sanad_jam.code_k<'3' THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_jari, CASE WHEN dbo.sanad_jam.code_k='3'    THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_omrani,  CASE WHEN (dbo.boje_jam.mab_boje_p) IS NOT NULL   THEN dbo.boje_jam.mab_boje_p ELSE 0 END as mab_boje_p,  CASE WHEN (dbo.boje_jam.mab_boje_m) IS NOT NULL   THEN dbo.boje_jam.mab_boje_m ELSE 0 END as mab_boje_m,  CASE WHEN (dbo.boje_jam.mab_boje_motamem_p) IS NOT NULL   THEN dbo.boje_jam.mab_boje_motamem_p ELSE 0 END as mab_boje_motamem_p,  CASE WHEN (dbo.boje_jam.mab_boje_motamem) IS NOT NULL  THEN dbo.boje_jam.mab_boje_motamem ELSE 0 END as mab_boje_motamem FROM         dbo.boje_jam LEFT OUTER JOIN    dbo.sanad_jam ( @date ) ON dbo.boje_jam.salmali = dbo.sanad_jam.salmali    and   dbo.boje_jam.code_g = dbo.sanad_jam.code_g AND   dbo.boje_jam.code_k = dbo.sanad_jam.code_k AND    dbo.boje_jam.code_m = dbo.sanad_jam.code_m AND      dbo.boje_jam.code_t = dbo.sanad_jam.code_t AND   dbo.boje_jam.code_t2 = dbo.sanad_jam.code_t2 AND      dbo.boje_jam.code_a = dbo.sanad_jam.code_a AND     dbo.boje_jam.code_sh = dbo.sanad_jam.code_sh AND      dbo.boje_jam.code_b = dbo.sanad_jam.code_b AND    dbo.boje_jam.code_da = dbo.sanad_jam.code_da AND     dbo.boje_jam.code_dy = dbo.sanad_jam.code_dy WHERE     dbo.boje_jam.salmali=@sal and  (dbo.boje_jam.code_g = '8')   and  dbo.boje_jam.code_a = @code_a  and dbo.boje_jam.code_sh = @code_sh and dbo.boje_jam.code_b = @code_b  and dbo.boje_jam.code_da = @code_da  and dbo.boje_jam.code_dy = @code_dy
GO

CREATE PROCEDURE [dbo].[tafrig_bodje_11]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@date char(10),@TagsimArgam int) AS SELECT       budje_pishnahadi_daramad_show.name_m,                       CASE WHEN sum( sanad_jam.mab_bas - sanad_jam.mab_bad) IS NOT NULL  THEN round(sum( sanad_jam.mab_bas - sanad_jam.mab_bad)/@TagsimArgam,0) ELSE 0 END AS jam_vosoli ,ROUND((SUM(( sanad_jam.mab_bas - sanad_jam.mab_bad)* sahm_jari_m)/(@TagsimArgam*100) ),0)  AS sahm_jar_m , ROUND((SUM(( sanad_jam.mab_bas - sanad_jam.mab_bad)*(100 - sahm_jari_m)) / (@TagsimArgam*100)), 0) AS sahm_omrani_m , budje_pishnahadi_daramad_show.code_hm,  ROUND((SUM(( sanad_jam.mab_bas - sanad_jam.mab_bad)*sahm_jarie_motamem) / (@TagsimArgam*100)), 0) AS sahm_jar_motamem , ROUND((SUM(( sanad_jam.mab_bas - sanad_jam.mab_bad)*(100 - sahm_jarie_motamem)) / (@TagsimArgam*100)), 0) AS sahm_omrani_motamem FROM         budje_pishnahadi_daramad_show LEFT OUTER JOIN                      sanad_jam(@date)as   sanad_jam  ON budje_pishnahadi_daramad_show.salmali = sanad_jam.salmali AND                     budje_pishnahadi_daramad_show.code_g = sanad_jam.code_g AND                     budje_pishnahadi_daramad_show.code_k = sanad_jam.code_k AND                     budje_pishnahadi_daramad_show.code_m = sanad_jam.code_m AND                    budje_pishnahadi_daramad_show.code_t = sanad_jam.code_t AND                      budje_pishnahadi_daramad_show.code_t2 = sanad_jam.code_t2 AND                      budje_pishnahadi_daramad_show.code_a = sanad_jam.code_a AND                      budje_pishnahadi_daramad_show.code_sh = sanad_jam.code_sh AND                       budje_pishnahadi_daramad_show.code_b = sanad_jam.code_b AND                       budje_pishnahadi_daramad_show.code_da = sanad_jam.code_da AND                       budje_pishnahadi_daramad_show.code_dy = sanad_jam.code_dy GROUP BY  budje_pishnahadi_daramad_show.code_g, budje_pishnahadi_daramad_show.code_k, budje_pishnahadi_daramad_show.code_m, budje_pishnahadi_daramad_show.name_m, budje_pishnahadi_daramad_show.code_a, budje_pishnahadi_daramad_show.code_sh, budje_pishnahadi_daramad_show.code_b, budje_pishnahadi_daramad_show.code_da, budje_pishnahadi_daramad_show.code_dy, budje_pishnahadi_daramad_show.salmali, budje_pishnahadi_daramad_show.code_hm   HAVING   budje_pishnahadi_daramad_show.salmali =@sal and  ( budje_pishnahadi_daramad_show.code_g = '7')   and  budje_pishnahadi_daramad_show.code_a = @code_a   and budje_pishnahadi_daramad_show.code_sh = @code_sh   and budje_pishnahadi_daramad_show.code_b = @code_b  and budje_pishnahadi_daramad_show.code_da = @code_da  and budje_pishnahadi_daramad_show.code_dy = @code_dy
GO

CREATE PROCEDURE [dbo].[tafrig_bodje_9]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@date char(10),@TagsimArgam int) AS SELECT     budje_pishnahadi_daramad_show.code_g, budje_pishnahadi_daramad_show.code_k, budje_pishnahadi_daramad_show.code_m,                      budje_pishnahadi_daramad_show.code_t, budje_pishnahadi_daramad_show.code_t2, budje_pishnahadi_daramad_show.code_hk,                     budje_pishnahadi_daramad_show.name_k, budje_pishnahadi_daramad_show.code_hm, budje_pishnahadi_daramad_show.name_m,                    budje_pishnahadi_daramad_show.code_ht, budje_pishnahadi_daramad_show.name_t, budje_pishnahadi_daramad_show.code_h_t2,                     budje_pishnahadi_daramad_show.name_t2, CASE WHEN (sanad_jam.mab_bas - sanad_jam.mab_bad) IS NOT NULL                     THEN round((sanad_jam.mab_bas - sanad_jam.mab_bad)/@TagsimArgam,0) ELSE 0 END AS jam_vosoli, CASE WHEN budje_pishnahadi_daramad_show.mab_boje_p IS NOT NULL                    THEN budje_pishnahadi_daramad_show.mab_boje_p ELSE 0 END AS mab_boje_p,                    budje_pishnahadi_daramad_show.sahm_jari, CASE WHEN budje_pishnahadi_daramad_show.mab_boje_m IS NOT NULL                     THEN budje_pishnahadi_daramad_show.mab_boje_m ELSE 0 END AS mab_boje_m,                    budje_pishnahadi_daramad_show.sahm_jari_m, CASE WHEN budje_pishnahadi_daramad_show.mab_boje_motamem IS NOT NULL                    THEN budje_pishnahadi_daramad_show.mab_boje_motamem ELSE 0 END AS  mab_boje_motamem,                   budje_pishnahadi_daramad_show.sahm_jarie_motamem,CASE WHEN budje_pishnahadi_daramad_show.mab_boje_motamem_p IS NOT NULL                  THEN budje_pishnahadi_daramad_show.mab_boje_motamem_p ELSE 0 END AS  mab_boje_motamem_p,                 budje_pishnahadi_daramad_show.sahm_jarie_motamem_p FROM         budje_pishnahadi_daramad_show LEFT OUTER JOIN                sanad_jam(@date)  as   sanad_jam  ON budje_pishnahadi_daramad_show.salmali = sanad_jam.salmali AND                 budje_pishnahadi_daramad_show.code_g = sanad_jam.code_g AND                 budje_pishnahadi_daramad_show.code_k = sanad_jam.code_k AND                 budje_pishnahadi_daramad_show.code_m = sanad_jam.code_m AND                 budje_pishnahadi_daramad_show.code_t = sanad_jam.code_t AND                budje_pishnahadi_daramad_show.code_t2 = sanad_jam.code_t2 AND                budje_pishnahadi_daramad_show.code_a = sanad_jam.code_a AND               budje_pishnahadi_daramad_show.code_sh = sanad_jam.code_sh AND              budje_pishnahadi_daramad_show.code_b = sanad_jam.code_b AND             budje_pishnahadi_daramad_show.code_da = sanad_jam.code_da AND          budje_pishnahadi_daramad_show.code_dy = sanad_jam.code_dy WHERE    budje_pishnahadi_daramad_show.salmali =@sal and  (budje_pishnahadi_daramad_show.code_g = '7')   and  budje_pishnahadi_daramad_show.code_a = @code_a   and budje_pishnahadi_daramad_show.code_sh = @code_sh   and budje_pishnahadi_daramad_show.code_b = @code_b  and budje_pishnahadi_daramad_show.code_da = @code_da  and budje_pishnahadi_daramad_show.code_dy = @code_dy
GO

CREATE PROCEDURE [dbo].[Tafrigbodjetafsili]  ( @date_s_min char(10),@date_s_max char(10), @code_s_min int, @code_s_max int     )AS begin if @code_s_min > 0   begin SELECT        serch_hasab_tafrig_tafzel.salmali, serch_hasab_tafrig_tafzel.name_g, serch_hasab_tafrig_tafzel.code_g,  serch_hasab_tafrig_tafzel.code_k, serch_hasab_tafrig_tafzel.code_m, serch_hasab_tafrig_tafzel.code_t,   serch_hasab_tafrig_tafzel.name_k, serch_hasab_tafrig_tafzel.code_hk, serch_hasab_tafrig_tafzel.name_m,  serch_hasab_tafrig_tafzel.code_hm, serch_hasab_tafrig_tafzel.name_t, serch_hasab_tafrig_tafzel.code_ht, case when  SUM(sanad_kol.mab_bad) is null then 0 else  SUM(sanad_kol.mab_bad) end AS mab_bad, case when  SUM(sanad_kol.mab_bas) is null then 0 else  SUM(sanad_kol.mab_bas) end AS mab_bas, boje_kol.sum_mande, serch_hasab_tafrig_tafzel.code_a,  serch_hasab_tafrig_tafzel.code_sh, serch_hasab_tafrig_tafzel.code_b, serch_hasab_tafrig_tafzel.code_da,  serch_hasab_tafrig_tafzel.code_dy, serch_hasab_tafrig_tafzel.code_t2, serch_hasab_tafrig_tafzel.code_h_t2,     serch_hasab_tafrig_tafzel.name_t2 FROM            sanad_kol FULL OUTER JOIN   serch_hasab_tafrig_tafzel ON sanad_kol.code_t2 = serch_hasab_tafrig_tafzel.code_t2 AND sanad_kol.sabt_m = 1 AND    sanad_kol.code_dy = serch_hasab_tafrig_tafzel.code_dy AND sanad_kol.code_da = serch_hasab_tafrig_tafzel.code_da AND     sanad_kol.code_b = serch_hasab_tafrig_tafzel.code_b AND sanad_kol.code_sh = serch_hasab_tafrig_tafzel.code_sh AND ((sanad_kol.noe <> 1 AND sanad_kol.noe <> 2) OR    sanad_kol.noe IS NULL)AND     sanad_kol.code_a = serch_hasab_tafrig_tafzel.code_a AND sanad_kol.code_t = serch_hasab_tafrig_tafzel.code_t AND     sanad_kol.code_m = serch_hasab_tafrig_tafzel.code_m AND sanad_kol.code_k = serch_hasab_tafrig_tafzel.code_k AND     sanad_kol.code_g = serch_hasab_tafrig_tafzel.code_g AND sanad_kol.salmali = serch_hasab_tafrig_tafzel.salmali    and  sanad_kol.code_s between @code_s_min and @code_s_max  FULL OUTER JOIN    boje_kol ON serch_hasab_tafrig_tafzel.code_t2 = boje_kol.code_t2 AND serch_hasab_tafrig_tafzel.code_dy = boje_kol.code_dy AND    serch_hasab_tafrig_tafzel.code_da = boje_kol.code_da AND serch_hasab_tafrig_tafzel.code_b = boje_kol.code_b AND      serch_hasab_tafrig_tafzel.code_sh = boje_kol.code_sh AND serch_hasab_tafrig_tafzel.code_a = boje_kol.code_a AND    serch_hasab_tafrig_tafzel.code_t = boje_kol.code_t AND serch_hasab_tafrig_tafzel.code_m = boje_kol.code_m AND    serch_hasab_tafrig_tafzel.code_k = boje_kol.code_k AND serch_hasab_tafrig_tafzel.code_g = boje_kol.code_g AND     serch_hasab_tafrig_tafzel.salmali = boje_kol.salmali GROUP BY serch_hasab_tafrig_tafzel.salmali, serch_hasab_tafrig_tafzel.code_g, serch_hasab_tafrig_tafzel.name_g,    serch_hasab_tafrig_tafzel.code_k, serch_hasab_tafrig_tafzel.name_k, serch_hasab_tafrig_tafzel.code_hk,   serch_hasab_tafrig_tafzel.code_m, serch_hasab_tafrig_tafzel.name_m, serch_hasab_tafrig_tafzel.code_hm,    serch_hasab_tafrig_tafzel.code_t, serch_hasab_tafrig_tafzel.name_t, serch_hasab_tafrig_tafzel.code_ht, boje_kol.sum_mande,     serch_hasab_tafrig_tafzel.code_a, serch_hasab_tafrig_tafzel.code_sh, serch_hasab_tafrig_tafzel.code_b,      serch_hasab_tafrig_tafzel.code_da, serch_hasab_tafrig_tafzel.code_dy, serch_hasab_tafrig_tafzel.code_t2,         serch_hasab_tafrig_tafzel.code_h_t2, serch_hasab_tafrig_tafzel.name_t2 having    serch_hasab_tafrig_tafzel.salmali is not null  end  else  begin SELECT        serch_hasab_tafrig_tafzel.salmali, serch_hasab_tafrig_tafzel.name_g, serch_hasab_tafrig_tafzel.code_g,  serch_hasab_tafrig_tafzel.code_k, serch_hasab_tafrig_tafzel.code_m, serch_hasab_tafrig_tafzel.code_t,  serch_hasab_tafrig_tafzel.name_k, serch_hasab_tafrig_tafzel.code_hk, serch_hasab_tafrig_tafzel.name_m,    serch_hasab_tafrig_tafzel.code_hm, serch_hasab_tafrig_tafzel.name_t, serch_hasab_tafrig_tafzel.code_ht, case when  SUM(sanad_kol.mab_bad) is null then 0 else  SUM(sanad_kol.mab_bad) end  AS mab_bad, case when  SUM(sanad_kol.mab_bas) is null then 0 else  SUM(sanad_kol.mab_bas) end AS mab_bas, boje_kol.sum_mande, serch_hasab_tafrig_tafzel.code_a,   serch_hasab_tafrig_tafzel.code_sh, serch_hasab_tafrig_tafzel.code_b, serch_hasab_tafrig_tafzel.code_da,     serch_hasab_tafrig_tafzel.code_dy, serch_hasab_tafrig_tafzel.code_t2, serch_hasab_tafrig_tafzel.code_h_t2,    serch_hasab_tafrig_tafzel.name_t2  FROM            sanad_kol FULL OUTER JOIN  serch_hasab_tafrig_tafzel ON sanad_kol.code_t2 = serch_hasab_tafrig_tafzel.code_t2 AND sanad_kol.sabt_m = 1 AND   sanad_kol.code_dy = serch_hasab_tafrig_tafzel.code_dy AND sanad_kol.code_da = serch_hasab_tafrig_tafzel.code_da AND     sanad_kol.code_b = serch_hasab_tafrig_tafzel.code_b AND sanad_kol.code_sh = serch_hasab_tafrig_tafzel.code_sh AND  sanad_kol.code_a = serch_hasab_tafrig_tafzel.code_a AND sanad_kol.code_t = serch_hasab_tafrig_tafzel.code_t  AND ((sanad_kol.noe <> 1 AND sanad_kol.noe <> 2) OR  sanad_kol.noe IS NULL) AND  sanad_kol.code_m = serch_hasab_tafrig_tafzel.code_m AND sanad_kol.code_k = serch_hasab_tafrig_tafzel.code_k AND  sanad_kol.code_g = serch_hasab_tafrig_tafzel.code_g AND sanad_kol.salmali = serch_hasab_tafrig_tafzel.salmali     and  sanad_kol.date_s between @date_s_min and @date_s_max FULL OUTER JOIN  boje_kol ON serch_hasab_tafrig_tafzel.code_t2 = boje_kol.code_t2 AND serch_hasab_tafrig_tafzel.code_dy = boje_kol.code_dy AND    serch_hasab_tafrig_tafzel.code_da = boje_kol.code_da AND serch_hasab_tafrig_tafzel.code_b = boje_kol.code_b AND    serch_hasab_tafrig_tafzel.code_sh = boje_kol.code_sh AND serch_hasab_tafrig_tafzel.code_a = boje_kol.code_a AND    serch_hasab_tafrig_tafzel.code_t = boje_kol.code_t AND serch_hasab_tafrig_tafzel.code_m = boje_kol.code_m AND    serch_hasab_tafrig_tafzel.code_k = boje_kol.code_k AND serch_hasab_tafrig_tafzel.code_g = boje_kol.code_g AND   serch_hasab_tafrig_tafzel.salmali = boje_kol.salmali  GROUP BY serch_hasab_tafrig_tafzel.salmali, serch_hasab_tafrig_tafzel.code_g, serch_hasab_tafrig_tafzel.name_g,    serch_hasab_tafrig_tafzel.code_k, serch_hasab_tafrig_tafzel.name_k, serch_hasab_tafrig_tafzel.code_hk,   serch_hasab_tafrig_tafzel.code_m, serch_hasab_tafrig_tafzel.name_m, serch_hasab_tafrig_tafzel.code_hm,    serch_hasab_tafrig_tafzel.code_t, serch_hasab_tafrig_tafzel.name_t, serch_hasab_tafrig_tafzel.code_ht, boje_kol.sum_mande,   serch_hasab_tafrig_tafzel.code_a, serch_hasab_tafrig_tafzel.code_sh, serch_hasab_tafrig_tafzel.code_b,     serch_hasab_tafrig_tafzel.code_da, serch_hasab_tafrig_tafzel.code_dy, serch_hasab_tafrig_tafzel.code_t2,      serch_hasab_tafrig_tafzel.code_h_t2, serch_hasab_tafrig_tafzel.name_t2 having    serch_hasab_tafrig_tafzel.salmali is not null end end
GO

-- The code ALTERs this view at start once it has added Bakh, Gatae, Hoze, ShPelak; until then
-- those columns read NULL here.
CREATE VIEW [dbo].[View_Khanevar_Zamin] AS SELECT        Table_ER_Zamin.Address, Table_ER_Khanevar_Afrad.CodeMelli, Table_ER_Zamin.Sanad, Table_ER_Zamin.Chah, Table_ER_Zamin.Karbari, Table_ER_Zamin.NoeZamin,   Table_ER_Zamin.Gharb, Table_ER_Zamin.Sharg, Table_ER_Zamin.Jonub, Table_ER_Zamin.Shomal, Table_ER_Khanevar_Afrad.CodeKhanevar, Table_ER_Khanevar_Afrad.Name,    Table_ER_Khanevar_Afrad.LastName, Table_ER_Zamin.code_dy, Table_ER_Zamin.Id, Table_ER_Khanevar_Afrad.Id AS IdFard, Table_ER_Khanevar_Afrad.Sarparast,    Table_ER_Zamin.Name AS NameTag, Table_ER_Zamin.LastName AS LastNameTag, Table_ER_Khanevar_Afrad.ShShenasname, Table_ER_Khanevar_Afrad.NamePedar,NULL AS [ShPelak],NULL AS [Bakh] , NULL AS [Gatae] , NULL AS [Hoze],Table_ER_Khanevar_Afrad.Id as IdKh  FROM            Table_ER_Khanevar_Afrad INNER JOIN   Table_ER_Zamin ON Table_ER_Khanevar_Afrad.Id = Table_ER_Zamin.Name AND Table_ER_Khanevar_Afrad.CodeKhanevar = Table_ER_Zamin.LastName AND  Table_ER_Khanevar_Afrad.code_dy = Table_ER_Zamin.code_dy
GO

-- Staff in service on @date_rooz (Shamsi yyyy/mm/dd): personel_motabar_mahane over that one day.
-- Callers read code_p, code_estekhdam or code_estakhdam, sh_hokm and the organisation codes.
CREATE PROCEDURE [dbo].[Persnel_motabar] (@date_rooz char(10)) AS
SELECT code_p, name_k, olaviat, code_estekhdam, code_estekhdam AS code_estakhdam, sh_hokm, name_p, family_p,
       date_ejra, date_sodor, code_a, code_sh, code_b, code_da, code_dy
FROM dbo.personel_motabar_mahane(@date_rooz, @date_rooz)
GO

-- Leave balances carried over from fiscal year @code_salmali (D_Frm_Av_Morakhasi_Entegal binds
-- code_p, name_p, name_karkard, mande_rooz, mande_saat, mande_dagige, code_morakhasi): the opening
-- balances recorded for that year of the staff of employment type @code_estekhdam in service on
-- @tarikhe_rooz, for the leave types in force (morakhasi types that carry over).
CREATE PROCEDURE [dbo].[Mande] (@tarikhe_rooz char(10), @sal_rooz int, @mah_rooz int, @code_salmali int,
    @code_estekhdam int, @morakhasiha nvarchar(4000), @code_salmali_entekhabi int) AS
SELECT p.code_p, p.name_p + ' ' + p.family_p AS name_p, m.name_karkard,
       SUM(CAST(a.rooz AS int)) AS mande_rooz, SUM(CAST(a.saat AS int)) AS mande_saat,
       SUM(CAST(a.dagige AS int)) AS mande_dagige,
       m.code_morakhasi, p.code_a, p.code_sh, p.code_b, p.code_da, p.code_dy
FROM dbo.p_av_morakhasie_avale_dore AS a
     INNER JOIN dbo.p_etlate_persnel AS p ON p.code_p = a.code_p AND p.code_a = a.code_a AND p.code_sh = a.code_sh AND p.code_b = a.code_b AND p.code_da = a.code_da AND p.code_dy = a.code_dy
     INNER JOIN dbo.p_av_moarefi_morakhasi AS m ON m.code_morakhasi = a.code_morakhasi AND m.code_a = a.code_a AND m.code_sh = a.code_sh AND m.code_b = a.code_b AND m.code_da = a.code_da AND m.code_dy = a.code_dy
WHERE a.salmali = @code_salmali
  AND p.code_p IN (SELECT t.code_p FROM dbo.personel_motabar_mahane(@tarikhe_rooz, @tarikhe_rooz) AS t
        WHERE t.code_estekhdam = @code_estekhdam AND t.code_a = p.code_a AND t.code_sh = p.code_sh AND t.code_b = p.code_b AND t.code_da = p.code_da AND t.code_dy = p.code_dy)
GROUP BY p.code_p, p.name_p, p.family_p, m.name_karkard, m.code_morakhasi, p.code_a, p.code_sh, p.code_b, p.code_da, p.code_dy
GO

-- Monthly statistics of budget heads, as Form_Show_Amare_mahane reads them by position: 0 code_g,
-- 1 code_k, 2 name_k, 3 approved budget (boje_kol, or a village's budje_pishnahadi_daramad/_hazinejari), 4 the head's code and 5 its name (the grid's first
-- columns), 6 the registered result from @date_s_min to @date_s_max (received for revenue, the
-- village's group 6 (CodeGDaramad; only the village window, Form_Amare_MahaneDeh, runs amar, and a
-- village's group 7 is its expenses); spent otherwise; closing vouchers left out), 7 the amended budget; @noe = 1 limits the
-- heads to @code_g1/@code_k1 .. @code_g2/@code_k2.
CREATE PROCEDURE [dbo].[amar] (@sal int, @code_a char(10), @code_sh char(10), @code_b char(10), @code_da char(10),
    @code_dy nvarchar(50), @date_s_min char(10), @date_s_max char(10), @noe int, @code_g1 int, @code_k1 int,
    @code_g2 int, @code_k2 int) AS
SELECT k.code_g, k.code_k, k.name_k,
       ISNULL((SELECT SUM(b.mab_m) FROM dbo.boje_kol AS b WHERE b.salmali = @sal AND b.code_g = k.code_g AND b.code_k = k.code_k
            AND b.code_a = @code_a AND b.code_sh = @code_sh AND b.code_b = @code_b AND b.code_da = @code_da AND b.code_dy = @code_dy), 0)
       + ISNULL((SELECT SUM(x.mab_boje_m) FROM dbo.budje_pishnahadi_daramad AS x WHERE x.salmali = @sal AND x.code_g = k.code_g AND x.code_k = k.code_k AND x.code_a = @code_a AND x.code_sh = @code_sh AND x.code_b = @code_b AND x.code_da = @code_da AND x.code_dy = @code_dy), 0)
       + ISNULL((SELECT SUM(x.mab_mosavab) FROM dbo.budje_pishnahadi_hazinejari AS x WHERE x.salmali = @sal AND x.code_g = k.code_g AND x.code_k = k.code_k AND x.code_a = @code_a AND x.code_sh = @code_sh AND x.code_b = @code_b AND x.code_da = @code_da AND x.code_dy = @code_dy), 0) AS mab_boje,
       k.code_h AS code_hk, k.name_k AS name_h,
       (SELECT SUM(CASE WHEN k.code_g = 6 THEN s.mab_bas - s.mab_bad ELSE s.mab_bad - s.mab_bas END) FROM dbo.daftar_atabarat AS s
            WHERE s.salmali = @sal AND s.code_g = k.code_g AND s.code_k = k.code_k AND s.sabt_m = 1
            AND s.date_s >= @date_s_min AND s.date_s <= @date_s_max AND s.code_a = @code_a AND s.code_sh = @code_sh AND s.code_b = @code_b AND s.code_da = @code_da AND s.code_dy = @code_dy) AS mab_dore,
       ISNULL((SELECT SUM(b.sum_mande) FROM dbo.boje_kol AS b WHERE b.salmali = @sal AND b.code_g = k.code_g AND b.code_k = k.code_k
            AND b.code_a = @code_a AND b.code_sh = @code_sh AND b.code_b = @code_b AND b.code_da = @code_da AND b.code_dy = @code_dy), 0)
       + ISNULL((SELECT SUM(CASE WHEN x.mab_boje_motamem > 0 THEN x.mab_boje_motamem ELSE x.mab_boje_m END) FROM dbo.budje_pishnahadi_daramad AS x WHERE x.salmali = @sal AND x.code_g = k.code_g AND x.code_k = k.code_k AND x.code_a = @code_a AND x.code_sh = @code_sh AND x.code_b = @code_b AND x.code_da = @code_da AND x.code_dy = @code_dy), 0)
       + ISNULL((SELECT SUM(CASE WHEN x.mab_motamem > 0 THEN x.mab_motamem ELSE x.mab_mosavab END) FROM dbo.budje_pishnahadi_hazinejari AS x WHERE x.salmali = @sal AND x.code_g = k.code_g AND x.code_k = k.code_k AND x.code_a = @code_a AND x.code_sh = @code_sh AND x.code_b = @code_b AND x.code_da = @code_da AND x.code_dy = @code_dy), 0) AS mab_eslah
FROM dbo.kol_hasab AS k
WHERE k.salmali = @sal AND k.code_a = @code_a AND k.code_sh = @code_sh AND k.code_b = @code_b AND k.code_da = @code_da AND k.code_dy = @code_dy
  AND (@noe = 0 OR (k.code_g * 1000 + k.code_k >= @code_g1 * 1000 + @code_k1 AND k.code_g * 1000 + k.code_k <= @code_g2 * 1000 + @code_k2))
GO

-- The chart of accounts of fiscal year @salmali (account pickers of Miritor:
-- Form_entakhab_hasab_asli_vabaste12 filters code_g, salmali and the organisation codes): each
-- account's code and name (code_h, name_h), its moein (code_hm, name_m) and kol (code_hk, name_k).
CREATE FUNCTION [dbo].[code_hasabF] (@salmali int, @code_dy nvarchar(50)) RETURNS table AS RETURN (
SELECT c.code_h, c.name_m AS name_h, m.code_h AS code_hm, m.name_m, k.code_h AS code_hk, k.name_k,
       c.code_g, c.code_k, c.code_m, c.code_t, c.code_t2, c.salmali, c.noe_vabaste,
       c.code_a, c.code_sh, c.code_b, c.code_da, c.code_dy
FROM dbo.code_hasab AS c
     LEFT JOIN dbo.moein_hasab AS m ON c.code_m > 0 AND m.salmali = c.salmali AND m.code_g = c.code_g AND m.code_k = c.code_k AND m.code_m = c.code_m
          AND m.code_a = c.code_a AND m.code_sh = c.code_sh AND m.code_b = c.code_b AND m.code_da = c.code_da AND m.code_dy = c.code_dy
     LEFT JOIN dbo.kol_hasab AS k ON k.salmali = c.salmali AND k.code_g = c.code_g AND k.code_k = c.code_k
          AND k.code_a = c.code_a AND k.code_sh = c.code_sh AND k.code_b = c.code_b AND k.code_da = c.code_da AND k.code_dy = c.code_dy
WHERE c.salmali = @salmali)
GO

-- Accounts of fiscal year @salmali with the subsidiary (vabaste) accounts linked to them
-- (Form_sanad_ha1Del, mivirel's purchase request): code_hv/name_hv are the linked subgroup's code and
-- name, code_groh/code_zirgroh its group and subgroup.
CREATE FUNCTION [dbo].[Code_hasabAll] (@salmali int) RETURNS table AS RETURN (
SELECT c.code_h, c.code_g, c.code_k, c.code_m, c.code_t, c.code_t2, c.salmali, e.code_groh, e.code_zirgroh,
       z.code_m AS code_hv, z.name_m AS name_hv, c.code_a, c.code_sh, c.code_b, c.code_da, c.code_dy
FROM dbo.code_hasab AS c
     INNER JOIN dbo.ertabat_zirgroh_vabaste AS e ON e.salmali = c.salmali AND e.code_g = c.code_g AND e.code_k = c.code_k
        AND e.code_m = c.code_m AND e.code_t = c.code_t AND e.code_t2 = c.code_t2 AND e.code_a = c.code_a
        AND e.code_sh = c.code_sh AND e.code_b = c.code_b AND e.code_da = c.code_da AND e.code_dy = c.code_dy
     INNER JOIN dbo.zirgroh_vabaste AS z ON z.salmali = e.salmali AND z.code_groh = e.code_groh AND z.code_m = e.code_zirgroh
        AND z.code_a = e.code_a AND z.code_sh = e.code_sh AND z.code_b = e.code_b AND z.code_da = e.code_da AND z.code_dy = e.code_dy
WHERE c.salmali = @salmali)
GO

-- Leave balances of fiscal year @salmali for the carry-over grid (D_Frm_Av_Morakhasi_Entegal binds
-- code_p, name_p, name_karkard, mande_rooz/saat/dagige, code_morakhasi) of staff of employment type
-- @code_estekhdam in service on @tarikh.
CREATE FUNCTION [dbo].[morakhasi_entegal_dg_show] (@tarikh char(10), @salmali int, @sal int, @mah int, @code_estekhdam int)
RETURNS table AS RETURN (
SELECT p.code_p, p.name_p + N' ' + p.family_p AS name_p, m.name_karkard, CAST(a.rooz AS int) AS mande_rooz,
       CAST(a.saat AS int) AS mande_saat, CAST(a.dagige AS int) AS mande_dagige, m.code_morakhasi, a.code_a, a.code_sh, a.code_b, a.code_da, a.code_dy
FROM dbo.p_av_morakhasie_avale_dore AS a
     INNER JOIN dbo.p_etlate_persnel AS p ON p.code_p = a.code_p AND p.code_a = a.code_a AND p.code_sh = a.code_sh AND p.code_b = a.code_b AND p.code_da = a.code_da AND p.code_dy = a.code_dy
     INNER JOIN dbo.p_av_moarefi_morakhasi AS m ON m.code_morakhasi = a.code_morakhasi AND m.code_a = a.code_a AND m.code_sh = a.code_sh AND m.code_b = a.code_b AND m.code_da = a.code_da AND m.code_dy = a.code_dy
WHERE a.salmali = @salmali
  AND p.code_p IN (SELECT t.code_p FROM dbo.personel_motabar_mahane(@tarikh, @tarikh) AS t
        WHERE t.code_estekhdam = @code_estekhdam AND t.code_a = p.code_a AND t.code_sh = p.code_sh AND t.code_b = p.code_b AND t.code_da = p.code_da AND t.code_dy = p.code_dy))
GO

-- Current-expense budget of the budget forms (Form_Budget_Pishnahadi_Hazine_Jari99): the rows of
-- budje_pishnahadi_hazinejari_show, which calriro reshapes by year at start.
CREATE FUNCTION [dbo].[budje_pishnahadi_hazinejari_f_show] (@code_sal_gabl int, @code_sal_magabl int, @TagsimArgam int, @testmohasebe int)
RETURNS table AS RETURN (
SELECT b.code_h, b.name_t2, b.tadad_g_salmagabl, b.mab_g_salmagabl, b.tadad_mosavab_salgab, b.mab_mosavab_salgabl,
       b.tadad_pishnadi, b.mab_pishnadi, b.tadad_mosavab, b.mab_mosavab, b.tadad_motamem, b.mab_motamem,
       b.code_g, b.code_k, b.code_m, b.code_t, b.code_t2, b.salmali, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy
FROM dbo.budje_pishnahadi_hazinejari_show AS b)
GO

-- The same for the council's (shora) budget form, with the year before @sal.
CREATE FUNCTION [dbo].[budje_pishnahadi_hazinejari_f_showShora] (@code_sal_gabl int, @code_sal_magabl int, @sal int, @TagsimArgam int, @testmohasebe int)
RETURNS table AS RETURN (
SELECT b.code_h, b.name_t2, b.tadad_g_salmagabl, b.mab_g_salmagabl, b.tadad_mosavab_salgab, b.mab_mosavab_salgabl,
       b.tadad_pishnadi, b.mab_pishnadi, b.tadad_mosavab, b.mab_mosavab, b.tadad_motamem, b.mab_motamem,
       b.code_g, b.code_k, b.code_m, b.code_t, b.code_t2, b.salmali, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy
FROM dbo.budje_pishnahadi_hazinejari_show AS b)
GO

-- Staff in service from @date_shoro to @dat_payan whose arrears (moavage) are computed
-- (G_Frm_M_Mohasebe_moavage reads code_p, name_k, olaviat, code_estekhdam): personel_motabar_mahane
-- over that period.
CREATE FUNCTION [dbo].[personel_motabar_moavage] (@date_shoro char(10), @dat_payan char(10)) RETURNS table AS RETURN (
SELECT t.code_p, t.name_k, t.olaviat, t.code_estekhdam, t.sh_hokm, t.name_p, t.family_p, t.date_ejra, t.date_sodor,
       t.code_a, t.code_sh, t.code_b, t.code_da, t.code_dy
FROM dbo.personel_motabar_mahane(@date_shoro, @dat_payan) AS t)
GO

CREATE  FUNCTION [dbo].[budje_pishnahadi_daramad_f_show](@code_sal_gabl int,@code_sal_magabl int,@sal int,@TagsimArgam int,@testmohasebe int ) RETURNS table as return (  SELECT     code_h_t2, name_t2, CASE WHEN mab_p_v_g_dore_gabl > ' 0'  or @testmohasebe ='0'  THEN mab_p_v_g_dore_gabl ELSE (select round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_magabl  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_v_g_dore_gabl , CASE WHEN mab_p_b_m_dore_gabl > ' 0' or @testmohasebe ='0'  THEN mab_p_b_m_dore_gabl ELSE (select mab_boje_m from budje_pishnahadi_daramad where  code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_gabl  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_b_m_dore_gabl , CASE WHEN mab_p_v_g_sa_mabna_baravord > ' 0' or @testmohasebe ='0'  THEN mab_p_v_g_sa_mabna_baravord ELSE (select round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_magabl    and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_v_g_sa_mabna_baravord , CASE WHEN mab_p_v_g_noh_mabna_baravord > ' 0' or @testmohasebe ='0'  THEN mab_p_v_g_noh_mabna_baravord ELSE (select round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_gabl    and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_v_g_noh_mabna_baravord , CASE WHEN mab_p_v_g_sa_mabna_baravord > ' 0'  or @testmohasebe ='0' THEN mab_p_v_g_sa_mabna_baravord ELSE (select case when round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) is not null then round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) else 0 end as a from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_magabl   and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END+ CASE WHEN mab_p_v_g_noh_mabna_baravord > ' 0' or @testmohasebe ='0'  THEN mab_p_v_g_noh_mabna_baravord ELSE (select case when round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) is not null then round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) else 0 end as a from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_gabl    and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END as sum_mab_p_v_g ,salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy , mab_boje_p, sahm_jari, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem FROM         dbo.budje_pishnahadi_daramad_show AS a)
GO

CREATE VIEW [dbo].[daryaft_show_kol] AS SELECT        daryaft2.salmali, daryaft2.code_d, isnull( daryaft1.date ,daryaft2.date_daryaft) as date, daryaft1.sharh, daryaft1.sanad, daryaft1.falag, daryaft2.r, daryaft1.nagde, daryaft1.code_g_daryaftkonande,                          daryaft1.code_k_daryaftkonande, daryaft1.code_m_daryaftkonande, daryaft1.code_t_daryaftkonande, daryaft1.code_t2_daryaftkonande, daryaft1.code_gv_daryaftkonande,                          daryaft1.code_zv_daryaftkonande, daryaft1.code_g_daramad, daryaft1.code_k_daramad, daryaft1.code_m_daramad, daryaft1.code_t_daramad, daryaft1.code_t2_daramad,                          daryaft1.code_gv_daramad, daryaft1.code_zv_daramad, daryaft1.mablag_nagd, daryaft1.sh_phish, daryaft2.mablag_chek, daryaft2.sh_chek, daryaft2.date_chek, daryaft2.sh_jari,                          daryaft2.code_bank_shobe, nagde_vagozari_bank_max.code_g_daramad AS code_g_daramad_r, nagde_vagozari_bank_max.code_k_daramad AS code_k_daramad_r,                          nagde_vagozari_bank_max.code_m_daramad AS code_m_daramad_r, nagde_vagozari_bank_max.code_t_daramad AS code_t_daramad_r, nagde_vagozari_bank_max.code_t2_daramad AS code_t2_daramad_r,                          daryaft2.code_g_h_a, daryaft2.code_k_h_a, daryaft2.code_m_h_a, daryaft2.code_t_h_a, daryaft2.code_t2_h_a, daryaft2.code_gv_h_a, daryaft2.code_zv_h_a, daryaft2.code_g_t_a,                          daryaft2.code_k_t_a, daryaft2.code_m_t_a, daryaft2.code_t_t_a, daryaft2.code_t2_t_a, daryaft2.code_gv_t_a, daryaft2.code_zv_t_a, daryaft2.shomare_parvand,                         CAST(zirgroh_vabaste_3.code_groh AS nvarchar(10)) + CAST(zirgroh_vabaste_3.code_m AS nvarchar(10)) AS code_h_zv_daramad, nagde_vagozari_bank_max.code_h_daramd AS code_h_daramad_r,                          nagde_vagozari_bank_max.name_h_daramad AS name_h_daramad_r, code_hasab_3.code_h AS code_h_h_a, code_hasab_3.name_m AS name_h_h_a, CAST(zirgroh_vabaste_2.code_groh AS nvarchar(10))                          + CAST(zirgroh_vabaste_2.code_m AS nvarchar(10)) AS code_h_zv_h_a, zirgroh_vabaste_2.name_m AS name_h_zv_h_a, code_hasab_4.code_h AS code_h_t_a, code_hasab_4.name_m AS name_h_t_a,                          CAST(zirgroh_vabaste_3.code_groh AS nvarchar(10)) + CAST(zirgroh_vabaste_3.code_m AS nvarchar(10)) AS code_h_zv_t_a, zirgroh_vabaste_3.name_m AS name_h_zv_t_a, daryaft2.noe_chek,                           shobe_show.name_b + N' - ' + shobe_show.name AS name_bank_shobe, daryaft1.shomare_parvand1, daryaft2.id, daryaft2.noe, daryaft2.saheb_chek,                          nagde_vagozari_bank_max.code_g_bankr AS code_g_bank, nagde_vagozari_bank_max.code_k_bankr AS code_k_bank, nagde_vagozari_bank_max.code_m_bankr AS code_m_bank,                           nagde_vagozari_bank_max.code_t_bankr AS code_t_bank, nagde_vagozari_bank_max.code_t2_bankr AS code_t2_bank, daryaft2.vaziat, daryaft2.vaziat_farsi, daryaft2tarikhtagir_show_max.datetavafogi,                           nagde_vagozari_bank_max.code_h_bank, nagde_vagozari_bank_max.name_h_bank, daryaft2.salmali_aval, daryaft2.IdNagde, daryaft2.sabt, daryaft2.flag, daryaft2.date_daryaft,                          CASE WHEN nagde_vagozari_bank_max.id_r IS NOT NULL THEN nagde_vagozari_bank_max.id_r ELSE 0 END AS id_r, nagde_vagozari_bank_max.code_gv_daramad AS code_gv_daramad_r,                          nagde_vagozari_bank_max.code_zv_daramad AS code_zv_daramad_r, daryaft2.code_a, daryaft2.code_sh, daryaft2.code_b, daryaft2.code_da, daryaft2.code_dy, daryaft2.SharhChek,                           daryaft2.noe_chekA, daryaft2.IdKh, daryaft2.IdDa, daryaft2.IdVo, daryaft2.IdNe   FROM            daryaft1 RIGHT OUTER JOIN                         daryaft2 ON daryaft1.code_dy = daryaft2.code_dy AND daryaft1.code_da = daryaft2.code_da AND daryaft1.code_b = daryaft2.code_b AND daryaft1.code_sh = daryaft2.code_sh AND                         daryaft1.code_a = daryaft2.code_a AND daryaft1.salmali = daryaft2.salmali AND daryaft1.code_d = daryaft2.code_d LEFT OUTER JOIN                         zirgroh_vabaste AS zirgroh_vabaste_2 ON daryaft2.code_dy = zirgroh_vabaste_2.code_dy AND daryaft2.code_da = zirgroh_vabaste_2.code_da AND daryaft2.code_b = zirgroh_vabaste_2.code_b AND                          daryaft2.code_sh = zirgroh_vabaste_2.code_sh AND daryaft2.code_a = zirgroh_vabaste_2.code_a AND daryaft2.salmali = zirgroh_vabaste_2.salmali AND                         daryaft2.code_gv_h_a = zirgroh_vabaste_2.code_groh AND daryaft2.code_zv_h_a = zirgroh_vabaste_2.code_m LEFT OUTER JOIN                        code_hasab AS code_hasab_3 ON daryaft2.code_dy = code_hasab_3.code_dy AND daryaft2.code_da = code_hasab_3.code_da AND daryaft2.code_b = code_hasab_3.code_b AND                         daryaft2.code_sh = code_hasab_3.code_sh AND daryaft2.code_a = code_hasab_3.code_a AND daryaft2.salmali = code_hasab_3.salmali AND daryaft2.code_g_h_a = code_hasab_3.code_g AND                        daryaft2.code_k_h_a = code_hasab_3.code_k AND daryaft2.code_m_h_a = code_hasab_3.code_m AND daryaft2.code_t_h_a = code_hasab_3.code_t AND                         daryaft2.code_t2_h_a = code_hasab_3.code_t2 LEFT OUTER JOIN                         daryaft2tarikhtagir_show_max ON daryaft2.code_dy = daryaft2tarikhtagir_show_max.code_dy AND daryaft2.code_da = daryaft2tarikhtagir_show_max.code_da AND                         daryaft2.code_b = daryaft2tarikhtagir_show_max.code_b AND daryaft2.code_sh = daryaft2tarikhtagir_show_max.code_sh AND daryaft2.code_a = daryaft2tarikhtagir_show_max.code_a AND                         daryaft2.id = daryaft2tarikhtagir_show_max.id AND daryaft2.salmali = daryaft2tarikhtagir_show_max.salmali AND daryaft2.code_d = daryaft2tarikhtagir_show_max.code_d LEFT OUTER JOIN                         nagde_vagozari_bank_max ON daryaft2.code_dy = nagde_vagozari_bank_max.code_dy AND daryaft2.code_da = nagde_vagozari_bank_max.code_da AND                          daryaft2.code_b = nagde_vagozari_bank_max.code_b AND daryaft2.code_sh = nagde_vagozari_bank_max.code_sh AND daryaft2.code_a = nagde_vagozari_bank_max.code_a AND                          daryaft2.IdNagde = nagde_vagozari_bank_max.id_r AND daryaft2.salmali = nagde_vagozari_bank_max.salmali AND daryaft2.id = nagde_vagozari_bank_max.id LEFT OUTER JOIN                        code_hasab AS code_hasab_4 ON daryaft2.code_dy = code_hasab_4.code_dy AND daryaft2.code_da = code_hasab_4.code_da AND daryaft2.code_b = code_hasab_4.code_b AND                         daryaft2.code_sh = code_hasab_4.code_sh AND daryaft2.code_a = code_hasab_4.code_a AND daryaft2.code_t2_t_a = code_hasab_4.code_t2 AND daryaft2.code_t_t_a = code_hasab_4.code_t AND                        daryaft2.code_m_t_a = code_hasab_4.code_m AND daryaft2.code_k_t_a = code_hasab_4.code_k AND daryaft2.code_g_t_a = code_hasab_4.code_g AND                        daryaft2.salmali = code_hasab_4.salmali LEFT OUTER JOIN                       code_hasab ON daryaft2.code_dy = code_hasab.code_dy AND daryaft2.code_da = code_hasab.code_da AND daryaft2.code_b = code_hasab.code_b AND                        daryaft2.code_sh = code_hasab.code_sh AND daryaft2.code_a = code_hasab.code_a AND daryaft2.salmali = code_hasab.salmali AND daryaft2.code_t2_bank = code_hasab.code_t2 AND                        daryaft2.code_t_bank = code_hasab.code_t AND daryaft2.code_m_bank = code_hasab.code_m AND daryaft2.code_k_bank = code_hasab.code_k AND                        daryaft2.code_g_bank = code_hasab.code_g LEFT OUTER JOIN                       zirgroh_vabaste AS zirgroh_vabaste_3 ON daryaft2.code_dy = zirgroh_vabaste_3.code_dy AND daryaft2.code_da = zirgroh_vabaste_3.code_da AND daryaft2.code_b = zirgroh_vabaste_3.code_b AND                         daryaft2.code_sh = zirgroh_vabaste_3.code_sh AND daryaft2.code_a = zirgroh_vabaste_3.code_a AND daryaft2.code_zv_t_a = zirgroh_vabaste_3.code_m AND                         daryaft2.code_gv_t_a = zirgroh_vabaste_3.code_groh AND daryaft2.salmali = zirgroh_vabaste_3.salmali FULL OUTER JOIN                        shobe_show ON daryaft2.code_dy = shobe_show.code_dy AND daryaft2.code_da = shobe_show.code_da AND daryaft2.code_b = shobe_show.code_ba AND                         daryaft2.code_sh = shobe_show.code_sha AND daryaft2.code_a = shobe_show.code_a AND daryaft2.code_bank_shobe = shobe_show.code  WHERE        (daryaft2.r > '0') AND (daryaft2.r IS NOT NULL)
GO


-- The views Frm_vorod.SetDatabase creates (see Soft_Version), over the tables and views above.
CREATE VIEW MoamelatTax AS SELECT        DaramadTax1.salmali, DaramadTax1.code_s, AddressAll.Name, AddressAll.Nam, DaramadTax2.mab_khales, DaramadTax2.mab_arzesh, DaramadTax2.takhfif,                   DaramadTax2.NameKala,  case when Noe_sh=0 then N'حقیقی' else case when Noe_sh=1 then N'حقوقی' else case when Noe_sh=2 then N'مشارکت مدنی' else N'اتباع غیرایرانی' end end end as Noe_sh , AddressAll.Noe_f, AddressAll.ShEgtesadi, AddressAll.Address, AddressAll.ShMeli, AddressAll.IdOs, AddressAll.IdSh,                         DaramadTax1.noe_kala, DaramadTax1.code_a, DaramadTax1.code_sh, DaramadTax1.code_b, DaramadTax1.code_da, DaramadTax1.code_dy, DaramadTax2.mab_bad,        DaramadTax1.noe_moamele, DaramadTax1.date_s, DaramadTax2.tadad,case when RavwshTasviya=0 then N'نقدی' else case when RavwshTasviya=1 then N'نسیه' else N'نقدی / نسیه' end end as RavwshTasviya, DaramadTax2.VahedKala  ,DaramadTax1.ShenaseM,DaramadTax1.VaziyatM,DaramadTax1.DateSabtM,DaramadTax1.ErsalDastiM,DaramadTax1.ErrorM,DaramadTax1.KarbarM,DaramadTax1.DateTSabtM, dbo.AddressAll.CodePOsti, tafsili_hasabKala.NameKala AS NameKalaA, tafsili_hasabKala.ShE, tafsili_hasabKala.ShO, tafsili_hasabKala.UnitCode, tafsili_hasabKala.UnitName, tafsili_hasabKala.ArzeshAfzode,DaramadTax1.TaxId,DaramadTax1.NumberEdit,DaramadTax1.ShGarardad FROM            DaramadTax1 LEFT OUTER JOIN                   DaramadTax2 LEFT OUTER JOIN                       tafsili_hasabKala ON DaramadTax2.code_da = tafsili_hasabKala.code_da AND DaramadTax2.code_dy = tafsili_hasabKala.code_dy AND DaramadTax2.code_t2 = tafsili_hasabKala.code_t2 AND                  DaramadTax2.code_t = tafsili_hasabKala.code_t AND DaramadTax2.code_m = tafsili_hasabKala.code_m AND DaramadTax2.code_k = tafsili_hasabKala.code_k AND               DaramadTax2.code_g = tafsili_hasabKala.code_g AND DaramadTax2.salmali = tafsili_hasabKala.salmali ON DaramadTax1.code_dy = DaramadTax2.code_dy AND               DaramadTax1.code_da = DaramadTax2.code_da AND DaramadTax1.code_b = DaramadTax2.code_b AND DaramadTax1.code_sh = DaramadTax2.code_sh AND               DaramadTax1.code_a = DaramadTax2.code_a AND DaramadTax1.salmali = DaramadTax2.salmali AND DaramadTax1.code_s = DaramadTax2.code_s LEFT OUTER JOIN              AddressAll ON DaramadTax1.id_moshtari = AddressAll.Id
GO
CREATE VIEW [dbo].[Amar_project] AS SELECT     TOP (100) PERCENT dbo.sanad2show.mab_bad, dbo.sanad2show.code_g, dbo.sanad2show.code_k, dbo.zirgroh_vabaste.name_m, dbo.zirgroh_vabaste.code_boje, dbo.sanad2show.mab_bas, dbo.zirgroh_vabaste.salmali, dbo.zirgroh_vabaste.code_a, dbo.zirgroh_vabaste.code_sh,                   dbo.zirgroh_vabaste.code_b, dbo.zirgroh_vabaste.code_da, dbo.zirgroh_vabaste.code_dy, dbo.sanad2show.code_goroh, dbo.sanad2show.code_zirgoroh, dbo.sanad2show.code_m1, dbo.sanad2show.code_m2, dbo.sanad2show.code_m3, dbo.sanad.noe FROM        dbo.sanad LEFT OUTER JOIN               dbo.sanad2show ON dbo.sanad.code_t2 = dbo.sanad2show.code_t2 AND dbo.sanad.code_t = dbo.sanad2show.code_t AND dbo.sanad.code_m = dbo.sanad2show.code_m AND dbo.sanad.code_k = dbo.sanad2show.code_k AND dbo.sanad.code_g = dbo.sanad2show.code_g AND                dbo.sanad.code_zirgoroh = dbo.sanad2show.code_zirgoroh AND dbo.sanad.code_goroh = dbo.sanad2show.code_goroh AND dbo.sanad.code_dy = dbo.sanad2show.code_dy AND dbo.sanad.code_da = dbo.sanad2show.code_da AND dbo.sanad.code_b = dbo.sanad2show.code_b AND              dbo.sanad.code_sh = dbo.sanad2show.code_sh AND dbo.sanad.code_a = dbo.sanad2show.code_a AND dbo.sanad.code_s = dbo.sanad2show.code_s AND dbo.sanad.salmali = dbo.sanad2show.salmali RIGHT OUTER JOIN              dbo.zirgroh_vabaste ON dbo.sanad2show.code_m3 = dbo.zirgroh_vabaste.code_m3 AND dbo.sanad2show.code_m2 = dbo.zirgroh_vabaste.code_m2 AND dbo.sanad2show.code_m1 = dbo.zirgroh_vabaste.code_m1 AND dbo.sanad2show.code_goroh = dbo.zirgroh_vabaste.code_groh AND              dbo.sanad2show.code_zirgoroh = dbo.zirgroh_vabaste.code_m AND dbo.sanad2show.salmali = dbo.zirgroh_vabaste.salmali AND dbo.sanad2show.code_a = dbo.zirgroh_vabaste.code_a AND dbo.sanad2show.code_sh = dbo.zirgroh_vabaste.code_sh AND              dbo.sanad2show.code_b = dbo.zirgroh_vabaste.code_b AND dbo.sanad2show.code_da = dbo.zirgroh_vabaste.code_da AND dbo.sanad2show.code_dy = dbo.zirgroh_vabaste.code_dy WHERE     (dbo.sanad2show.mab_bad > 0) AND (dbo.sanad2show.code_g = 8) AND (dbo.sanad2show.code_k <> 1) OR             (dbo.sanad2show.mab_bad > 0) AND (dbo.sanad2show.code_g = 8) AND (dbo.sanad2show.code_k <> 1)
GO
CREATE VIEW [dbo].[Hesabetebar] AS   SELECT     dbo.Etebarat_hesab.salmali, dbo.Etebarat_hesab.taraf, dbo.Etebarat_hesab.g, dbo.Etebarat_hesab.k, dbo.Etebarat_hesab.m, dbo.Etebarat_hesab.t, dbo.Etebarat_hesab.t2, dbo.Etebarat_hesab.v, dbo.Etebarat_hesab.zv, dbo.Etebarat_hesab.m1, dbo.Etebarat_hesab.m2,            dbo.Etebarat_hesab.m3, dbo.Etebarat_hesab.g_m, dbo.Etebarat_hesab.k_m, dbo.Etebarat_hesab.m_m, dbo.Etebarat_hesab.t_m, dbo.Etebarat_hesab.t2_m, dbo.Etebarat_hesab.v_m, dbo.Etebarat_hesab.vz_m, dbo.Etebarat_hesab.m1_m, dbo.Etebarat_hesab.m2_m,            dbo.Etebarat_hesab.m3_m, dbo.Etebarat_hesab.form, dbo.Etebarat_hesab.code_a, dbo.Etebarat_hesab.code_sh, dbo.Etebarat_hesab.code_b, dbo.Etebarat_hesab.code_da, dbo.Etebarat_hesab.code_dy, serch_hasab_1.code_h, serch_hasab_1.name_h,           dbo.serch_hasab.code_h AS code_h_m, dbo.serch_hasab.name_h AS name_h_m  FROM        dbo.Etebarat_hesab LEFT OUTER JOIN           dbo.serch_hasab AS serch_hasab_1 ON dbo.Etebarat_hesab.g = serch_hasab_1.code_g AND dbo.Etebarat_hesab.k = serch_hasab_1.code_k AND dbo.Etebarat_hesab.m = serch_hasab_1.code_m AND dbo.Etebarat_hesab.t = serch_hasab_1.code_t AND            dbo.Etebarat_hesab.t2 = serch_hasab_1.code_t2 AND dbo.Etebarat_hesab.salmali = serch_hasab_1.salmali AND dbo.Etebarat_hesab.code_a = serch_hasab_1.code_a AND dbo.Etebarat_hesab.code_sh = serch_hasab_1.code_sh AND            dbo.Etebarat_hesab.code_b = serch_hasab_1.code_b AND dbo.Etebarat_hesab.code_da = serch_hasab_1.code_da AND dbo.Etebarat_hesab.code_dy = serch_hasab_1.code_dy LEFT OUTER JOIN           dbo.serch_hasab ON dbo.Etebarat_hesab.g_m = dbo.serch_hasab.code_g AND dbo.Etebarat_hesab.k_m = dbo.serch_hasab.code_k AND dbo.Etebarat_hesab.m_m = dbo.serch_hasab.code_m AND dbo.Etebarat_hesab.t_m = dbo.serch_hasab.code_t AND            dbo.Etebarat_hesab.t2_m = dbo.serch_hasab.code_t2 AND dbo.Etebarat_hesab.code_a = dbo.serch_hasab.code_a AND dbo.Etebarat_hesab.code_sh = dbo.serch_hasab.code_sh AND dbo.Etebarat_hesab.code_b = dbo.serch_hasab.code_b AND     dbo.Etebarat_hesab.code_da = dbo.serch_hasab.code_da And dbo.Etebarat_hesab.code_dy = dbo.serch_hasab.code_dy
GO
CREATE VIEW [dbo].[Etebar_sabt]   AS   SELECT        CASE WHEN dbo.sanad2.mab_bad > 0 THEN 0 ELSE 1 END AS Noe, dbo.sanad2.salmali, dbo.sanad2.code_s, dbo.sanad2.r, dbo.sanad2.code_h, dbo.sanad2.sharh_articl, dbo.sanad2.mab_bad, dbo.sanad2.mab_bas,                          dbo.sanad2.sh_atf, dbo.sanad2.noe_atf, dbo.sanad2.code_g, dbo.sanad2.code_k, dbo.sanad2.code_m, dbo.sanad2.code_t, dbo.sanad2.code_t2, dbo.sanad2.code_a, dbo.sanad2.code_sh, dbo.sanad2.code_b,                          dbo.sanad2.code_da, dbo.sanad2.code_dy, dbo.sanad2.CodeSEtebar, dbo.Hesabetebar.g_m, dbo.Hesabetebar.k_m, dbo.Hesabetebar.m_m, dbo.Hesabetebar.t_m, dbo.Hesabetebar.t2_m, dbo.Hesabetebar.code_h_m,                         dbo.Hesabetebar.taraf, dbo.Hesabetebar.form  FROM            dbo.sanad2 INNER JOIN                        dbo.Hesabetebar ON dbo.sanad2.salmali = dbo.Hesabetebar.salmali AND dbo.sanad2.code_g = dbo.Hesabetebar.g AND dbo.sanad2.code_k = dbo.Hesabetebar.k AND dbo.sanad2.code_m = dbo.Hesabetebar.m AND                        dbo.sanad2.code_t = dbo.Hesabetebar.t AND dbo.sanad2.code_t2 = dbo.Hesabetebar.t2 AND dbo.sanad2.code_a = dbo.Hesabetebar.code_a AND dbo.sanad2.code_sh = dbo.Hesabetebar.code_sh AND                       dbo.sanad2.code_b = dbo.Hesabetebar.code_b AND dbo.sanad2.code_da = dbo.Hesabetebar.code_da AND dbo.sanad2.code_dy = dbo.Hesabetebar.code_dy  WHERE        (dbo.Hesabetebar.form = 1) AND (dbo.sanad2.CodeSEtebar <> 1) OR                      (dbo.Hesabetebar.form = 2) AND (dbo.sanad2.CodeSEtebar <> 1) OR                   (dbo.Hesabetebar.form = 3) AND (dbo.sanad2.CodeSEtebar <> 1)
GO
CREATE VIEW [dbo].[garardad] AS SELECT dbo.Gharadad.salmali, dbo.Gharadad.Id, dbo.Gharadad.shomareh_G, dbo.Gharadad.mozo_G, dbo.Gharadad.Name_P, dbo.Gharadad.code_hP, dbo.Gharadad.Data_A, dbo.Gharadad.Data_sh, dbo.Gharadad.Data_P,                  dbo.Gharadad.mab_aval, dbo.Gharadad.mab_too, dbo.Gharadad.mab_N, dbo.Gharadad.Data_tahvileM, dbo.Gharadad.Data_tahvileD, dbo.Gharadad.takhir_M, dbo.Gharadad.takhir_NM, dbo.Gharadad.Mtazmin_P,                dbo.Gharadad.Mtazmin_T, dbo.Gharadad.Ttazmin_P, dbo.Gharadad.Ttazmin_T, dbo.Gharadad.karshenas, dbo.Gharadad.jari_pemankar, dbo.Gharadad_sorat.r, dbo.Gharadad_sorat.sanad, dbo.Gharadad_sorat.date_sanad,               dbo.Gharadad_sorat.mab_sorat, dbo.Gharadad_sorat.tadil, dbo.Gharadad_sorat.zararzeyan, dbo.Gharadad_sorat.pishpardakht, dbo.Gharadad_sorat.alalhesab, dbo.Gharadad_sorat.maliat, dbo.Gharadad_sorat.mafasa,               dbo.Gharadad_sorat.bimeh, dbo.Gharadad_sorat.hosneanjam, dbo.Gharadad_sorat.arzeshafzodeh, dbo.Gharadad_sorat.kosorat, dbo.Gharadad_sorat.hesabpardakhti, dbo.Gharadad_sorat.mab_khales, dbo.Gharadad_sorat.sharh,                dbo.Gharadad_sorat.code_a, dbo.Gharadad_sorat.code_sh, dbo.Gharadad_sorat.code_b, dbo.Gharadad_sorat.code_da, dbo.Gharadad_sorat.code_dy FROM     dbo.Gharadad INNER JOIN               dbo.Gharadad_sorat ON dbo.Gharadad.salmali = dbo.Gharadad_sorat.salmali AND dbo.Gharadad.Id = dbo.Gharadad_sorat.id AND dbo.Gharadad.code_a = dbo.Gharadad_sorat.code_a AND           dbo.Gharadad.code_sh = dbo.Gharadad_sorat.code_sh AND dbo.Gharadad.code_b = dbo.Gharadad_sorat.code_b AND dbo.Gharadad.code_da = dbo.Gharadad_sorat.code_da AND dbo.Gharadad.code_dy = dbo.Gharadad_sorat.code_dy
GO
