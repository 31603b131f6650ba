-- CalriRoRAD: SelbeTo's data database (003 frm_vorod: set_data.con, network mode) and the upload target of
-- calriro's Form__Ersal.
-- Tables and columns as the uploading code writes them (SqlBulkCopy by position) and SelbeTo reads them.

CREATE TABLE [dbo].[AllDeh] (
    [IdKashvar] int NULL,
    [IdOstan] int NULL,
    [IdShahrstan] int NULL,
    [IdBakhsh] int NULL,
    [IdDehstan] int NULL,
    [Ostan] nvarchar(50) NULL,
    [Shahrstan] nvarchar(50) NULL,
    [Bakhsh] nvarchar(50) NULL,
    [Dehestan] nvarchar(50) NULL,
    [Abadi] nvarchar(50) NULL,
    -- The council's five codes joined (frm_main.4.vb), far beyond int for real codes.
    [id] nvarchar(50) NULL,
    [CodeDy] nvarchar(50) NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [name_dy] nvarchar(200) NULL,
    [code_posty] nvarchar(50) NULL,
    [tel] nvarchar(50) NULL,
    [fax] nvarchar(50) NULL,
    [adress] nvarchar(500) NULL,
    [arm] image NULL,
    [codeing_p] bit NULL,
    [Sabt] bit NULL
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
    [amza] nvarchar(50) NULL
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
    [mab1] numeric(21, 0) NULL DEFAULT ((0)),
    [mab2] numeric(21, 0) NULL DEFAULT ((0))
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
    [amalkardSalhagabl] nvarchar(50) NULL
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

CREATE TABLE [dbo].[DehAllE] (
    [IdKashvar] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [name_a] nvarchar(200) NULL,
    [name_sh] nvarchar(200) NULL,
    [name_b] nvarchar(200) NULL,
    [name_da] nvarchar(200) NULL,
    [name_dy] nvarchar(200) NULL,
    [code_dy] nvarchar(50) NULL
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
    [NameLatin] nvarchar(max) NULL,
    [ShenaseMaliyati] nvarchar(max) NULL,
    [KilidKhososi] nvarchar(max) NULL,
    [sh_egtasadi] nvarchar(20) NULL,
    [KilidOmomi] nvarchar(max) NULL,
    [SabtOs] nvarchar(50) NULL,
    [SabtSh] int NULL DEFAULT ((0)),
    [SabtBa] nvarchar(50) NULL,
    [SabtDa] nvarchar(50) NULL,
    [SabtDy] nvarchar(50) NULL,
    [E1] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[Ersal] (
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [DateErsal] nvarchar(10) NULL,
    [SalErsal] nvarchar(50) NULL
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
    [AdamJarime] bit NULL DEFAULT ((0))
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
    [mablagd] numeric(18, 0) NULL DEFAULT ((0)),
    [date_chd] nvarchar(10) NULL,
    [babatd] nvarchar(300) NULL,
    [daryaftkonandehh] nvarchar(300) NULL,
    [vazeatd] nvarchar(1) NULL,
    [Date] char(10) NULL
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
    [monbaile] nvarchar(11) NULL,
    [UserName] nvarchar(200) NULL,
    [Pas] nvarchar(50) NULL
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
    [sanavatsal] nvarchar(2) NULL,
    [sanavatmah] nvarchar(2) NULL,
    [sanavatroz] nvarchar(2) NULL,
    [Tabage] nvarchar(100) NULL,
    [ChEstekhdamDaem] bit NULL,
    [code_shogl] nvarchar(50) NULL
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
    [mafiatBaz] int NULL DEFAULT ((0)),
    [code_kargah] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[p_M_Mohasebe_Hogog] (
    [sal_moaser] nvarchar(50) NULL,
    [mah_moaser] nvarchar(50) NULL,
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
    [moavage] nvarchar(50) NULL,
    [olaviat] nvarchar(50) NULL,
    [code_estakhdam] int NULL,
    [noe] smallint NULL,
    [Sabt] bit NULL,
    [magdar] numeric(18, 0) NULL,
    [id] int NULL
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
    [sabtdaramadriz] int NULL DEFAULT ((0)),
    [NoeChapFish] int NULL DEFAULT ((0)),
    [SortListBank] int NULL DEFAULT ((0)),
    [BabatDastorpardakht] int NULL DEFAULT ((0)),
    [formatjadisabtbodjeOmrani] bit NULL DEFAULT ((0)),
    [formatgabzanbar] int NULL DEFAULT ((0)),
    [formatsoratmajles] int NULL DEFAULT ((0)),
    [formatDarkhastKharid] int NULL DEFAULT ((0)),
    [copysharhkoliSoratrize] bit NULL DEFAULT ((0)),
    [NoeTayedChek] int NULL DEFAULT ((0)),
    [NMVariz] nvarchar(50) NULL,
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
    [formatDarkhastSanad] nvarchar(50) NULL
)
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
    [ErsalOmraniSaman] int NULL DEFAULT ((0)),
    [ErsalFensaro] int NULL DEFAULT ((0)),
    [EditeSanad] int NULL DEFAULT ((0)),
    [Code_sAsli] nvarchar(50) NULL,
    [Ersal] bit NULL DEFAULT ((0)),
    [SabtKonandeh] nvarchar(50) NULL,
    [Creator] nvarchar(50) NULL,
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
    [ekhtlaf] nvarchar(50) NULL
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
    [CodeSEtebar] int NULL DEFAULT ((0)),
    [code_hasab] int NULL DEFAULT ((0)),
    [code] numeric(18, 0) NULL DEFAULT ((0)),
    [code2] int NULL DEFAULT ((0)),
    [sharh_artical] nvarchar(500) NULL,
    [mablag_bad] numeric(18, 0) NULL DEFAULT ((0)),
    [mablag_bas] numeric(18, 0) NULL DEFAULT ((0)),
    [code_chek] nvarchar(50) NULL,
    [ShMelli] nvarchar(50) NULL,
    [Ersal] nvarchar(50) NULL,
    [DateSabt] nvarchar(10) NULL,
    [NoePay] nvarchar(50) NULL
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

CREATE TABLE [dbo].[transmission] (
    [Date] varbinary(max) NULL,
    [code_dy] nvarchar(50) NULL,
    [SalErsal] varbinary(max) NULL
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
    [PrintOragM] int NULL DEFAULT ((0)),
    [sarfnazar] nvarchar(50) NULL,
    [Darsadkhak] nvarchar(50) NULL
)
GO

-- Views the code reads but never creates or writes, written from their callers where the
-- code does not: a view over the table it shows (b) with the further columns the callers read.

-- ---------------------------------------------------------------------------------------------
-- Views and routines SelbeTo reads in this database but never creates, written from its callers.
-- The chart of accounts here is the uploaded Coding table (one row per account of every level).
-- ---------------------------------------------------------------------------------------------

-- The villages of each report scope chosen in SelbeTo (session Id), once each, with the names of
-- their province, county, district and rural district. The scope is the session's deepest chosen
-- level (CalriRoRADSys.dbo.dehyarientekabMaxSath): a row there names a province, county, district,
-- rural district or village, its Sabt* flags telling which codes it fixes (they stand for dehyari's own).
CREATE VIEW [dbo].[dehyariShow] AS
SELECT d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy, d.name_dy, d.code_posty, d.tel, d.fax, d.adress, d.arm, d.codeing_p, d.Sabt, d.ShowArm,
       d.Daraje, d.Groh, d.Jamiyat, d.Kanevar, d.Bostan, d.AtashNeshani, d.GameZobale, d.HamleZpbale, d.GolzarShohada, d.Aramestan, d.Gasalkhane,
       d.email, d.NameLatin, d.ShenaseMaliyati, d.KilidKhososi, d.sh_egtasadi, d.KilidOmomi, d.E1, e.Id, e.Sath, e.SabtOs, e.SabtSh, e.SabtBa, e.SabtDa, e.SabtDy,
       (SELECT TOP (1) o.name_a FROM CalriRoRADSys.dbo.Ostan AS o WHERE o.code_a = d.code_a) AS name_a,
       (SELECT TOP (1) s.name_sh FROM CalriRoRADSys.dbo.shahrastan AS s WHERE s.code_a = d.code_a AND s.code_sh = d.code_sh) AS name_sh,
       (SELECT TOP (1) b.name_b FROM CalriRoRADSys.dbo.bakhsh AS b WHERE b.code_a = d.code_a AND b.code_sh = d.code_sh AND b.code_b = d.code_b) AS name_b,
       (SELECT TOP (1) a.name_da FROM CalriRoRADSys.dbo.dahastan AS a WHERE a.code_a = d.code_a AND a.code_sh = d.code_sh AND a.code_b = d.code_b
            AND a.code_da = d.code_da) AS name_da
FROM dbo.dehyari AS d
     CROSS JOIN (SELECT DISTINCT Id, Sath, SabtOs, SabtSh, SabtBa, SabtDa, SabtDy FROM CalriRoRADSys.dbo.dehyarientekabMaxSath) AS e
WHERE EXISTS (SELECT 1 FROM CalriRoRADSys.dbo.dehyarientekabMaxSath AS m WHERE m.Id = e.Id AND m.code_a = d.code_a
     AND (m.SabtSh = 0 OR m.code_sh = d.code_sh) AND (m.SabtBa = 0 OR m.code_b = d.code_b)
     AND (m.SabtDa = 0 OR m.code_da = d.code_da) AND (m.SabtDy = 0 OR m.code_dy = d.code_dy))
GO

-- Every account of Coding with the codes and names of the levels above it (SelbeTo's account
-- picker and reports; Sabt = 0, the upper rows have 0 in the lower codes).
CREATE VIEW [dbo].[serch_hasab] AS
SELECT c.Salmali AS salmali, c.CodeG AS code_g, c.CodeK AS code_k, c.CodeM AS code_m, c.CodeT1 AS code_t, c.CodeT2 AS code_t2,
       CASE WHEN c.CodeT2 > 0 THEN c.Name ELSE N'' END AS name_t2, CASE WHEN c.CodeT2 > 0 THEN c.CodeH ELSE '' END AS code_h_t2,
       c.CodeA AS code_a, c.CodeSh AS code_sh, c.CodeB AS code_b, c.CodeDa AS code_da, c.CodeDy AS code_dy,
       (SELECT TOP (1) k.CodeH FROM dbo.Coding AS k WHERE k.Salmali = c.Salmali AND k.CodeA = c.CodeA AND k.CodeSh = c.CodeSh AND k.CodeB = c.CodeB AND k.CodeDa = c.CodeDa AND k.CodeDy = c.CodeDy AND k.CodeG = c.CodeG AND k.CodeK = c.CodeK AND k.CodeM = 0) AS code_hk,
       (SELECT TOP (1) k.Name FROM dbo.Coding AS k WHERE k.Salmali = c.Salmali AND k.CodeA = c.CodeA AND k.CodeSh = c.CodeSh AND k.CodeB = c.CodeB AND k.CodeDa = c.CodeDa AND k.CodeDy = c.CodeDy AND k.CodeG = c.CodeG AND k.CodeK = c.CodeK AND k.CodeM = 0) AS name_k,
       (SELECT TOP (1) m.CodeH FROM dbo.Coding AS m WHERE m.Salmali = c.Salmali AND m.CodeA = c.CodeA AND m.CodeSh = c.CodeSh AND m.CodeB = c.CodeB AND m.CodeDa = c.CodeDa AND m.CodeDy = c.CodeDy AND m.CodeG = c.CodeG AND m.CodeK = c.CodeK AND m.CodeM = c.CodeM AND m.CodeM > 0 AND m.CodeT1 = 0) AS code_hm,
       (SELECT TOP (1) m.Name FROM dbo.Coding AS m WHERE m.Salmali = c.Salmali AND m.CodeA = c.CodeA AND m.CodeSh = c.CodeSh AND m.CodeB = c.CodeB AND m.CodeDa = c.CodeDa AND m.CodeDy = c.CodeDy AND m.CodeG = c.CodeG AND m.CodeK = c.CodeK AND m.CodeM = c.CodeM AND m.CodeM > 0 AND m.CodeT1 = 0) AS name_m,
       (SELECT TOP (1) t.CodeH FROM dbo.Coding AS t WHERE t.Salmali = c.Salmali AND t.CodeA = c.CodeA AND t.CodeSh = c.CodeSh AND t.CodeB = c.CodeB AND t.CodeDa = c.CodeDa AND t.CodeDy = c.CodeDy AND t.CodeG = c.CodeG AND t.CodeK = c.CodeK AND t.CodeM = c.CodeM AND t.CodeT1 = c.CodeT1 AND t.CodeT1 > 0 AND t.CodeT2 = 0) AS code_ht,
       (SELECT TOP (1) t.Name FROM dbo.Coding AS t WHERE t.Salmali = c.Salmali AND t.CodeA = c.CodeA AND t.CodeSh = c.CodeSh AND t.CodeB = c.CodeB AND t.CodeDa = c.CodeDa AND t.CodeDy = c.CodeDy AND t.CodeG = c.CodeG AND t.CodeK = c.CodeK AND t.CodeM = c.CodeM AND t.CodeT1 = c.CodeT1 AND t.CodeT1 > 0 AND t.CodeT2 = 0) AS name_t,
       c.CodeH AS code_h, c.Name AS name_h, ISNULL(c.Sabt, 0) AS Sabt,
       (SELECT TOP (1) g.Name FROM dbo.Coding AS g WHERE g.Salmali = c.Salmali AND g.CodeA = c.CodeA AND g.CodeSh = c.CodeSh AND g.CodeB = c.CodeB AND g.CodeDa = c.CodeDa AND g.CodeDy = c.CodeDy AND g.CodeG = c.CodeG AND g.CodeK = 0) AS name_g
FROM dbo.Coding AS c WHERE c.CodeK > 0
GO

-- Coding by level: kol, moein, tafsili and tafsili2 rows with the name and code under the level's names.
CREATE VIEW [dbo].[Coding_kol] AS SELECT c.*, c.Name AS name_k, c.CodeH AS code_hk FROM dbo.Coding AS c WHERE c.CodeK > 0 AND c.CodeM = 0
GO

CREATE VIEW [dbo].[Coding_moein] AS SELECT c.*, c.Name AS name_m, c.CodeH AS code_hm FROM dbo.Coding AS c WHERE c.CodeM > 0 AND c.CodeT1 = 0
GO

CREATE VIEW [dbo].[Codein_t1] AS SELECT c.*, c.Name AS name_t, c.CodeH AS code_ht FROM dbo.Coding AS c WHERE c.CodeT1 > 0 AND c.CodeT2 = 0
GO

CREATE VIEW [dbo].[Codeing_t2] AS SELECT c.*, c.Name AS name_t2, c.CodeH AS code_h_t2 FROM dbo.Coding AS c WHERE c.CodeT2 > 0
GO

-- Voucher lines with their header (SelbeTo's consolidated reports), once for each report scope
-- (dehyariShow.Id) that holds their council: the voucher list and the statistics take their own
-- session's (sanad.Id = IdDeh).
CREATE VIEW [dbo].[sanad] AS
SELECT s1.salmali, s1.code_s, s1.date_s, s1.sharh, d.Id, s1.noe, s1.taraz, s1.sabt_m, s1.sabt_g, s1.sum_bad, s1.sum_bas,
       s1.ekhtalaf, s1.code_sal, s2.code_mh, s2.code_h_m, s2.name_h_m, s2.sh_atf, s2.noe_atf, s2.shomare, s2.chek, s2.sh_fish, s2.r, s2.code_h, s2.code_g, s2.code_k, s2.code_m, s2.code_t,
       s2.code_t2, s2.code_goroh, s2.code_zirgoroh, s2.sharh_articl, s2.mab_bad, s2.mab_bas, s1.code_a, s1.code_sh, s1.code_b, s1.code_da, s1.code_dy
FROM dbo.sanad1 AS s1 INNER JOIN dbo.sanad2 AS s2 ON s2.salmali = s1.salmali AND s2.code_s = s1.code_s AND s2.code_a = s1.code_a AND s2.code_sh = s1.code_sh AND s2.code_b = s1.code_b AND s2.code_da = s1.code_da AND s2.code_dy = s1.code_dy
     LEFT OUTER JOIN dbo.dehyariShow AS d ON d.code_a = s1.code_a AND d.code_sh = s1.code_sh AND d.code_b = s1.code_b AND d.code_da = s1.code_da AND d.code_dy = s1.code_dy
GO

-- Revenue budget lines of the villages in scope with the account names (tafrig_bodje_9, reports;
-- the budget forms' formulas also select on the earlier years' amounts).
CREATE VIEW [dbo].[budje_pishnahadi_daramad_show] AS
SELECT b.salmali, b.code_g, b.code_k, b.code_m, b.code_t, b.code_t2, s.code_hk, s.name_k, s.code_hm, s.name_m, s.code_ht, s.name_t,
       s.code_h_t2, s.name_t2, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy, b.mab_boje_p, b.sahm_jari, b.mab_boje_m, b.sahm_jari_m, b.mab_boje_motamem,
       b.sahm_jarie_motamem, b.mab_boje_motamem_p, b.sahm_jarie_motamem_p, d.Id, d.Sath, d.sabtos, d.sabtsh, d.sabtba, d.sabtda, d.sabtdy,
       b.mab_p_v_g_dore_gabl, b.mab_p_b_m_dore_gabl, b.mab_p_v_g_sa_mabna_baravord, b.mab_p_v_g_noh_mabna_baravord
FROM dbo.budje_pishnahadi_daramad AS b
     INNER JOIN dbo.dehyariShow AS d ON d.code_a = b.code_a AND d.code_sh = b.code_sh AND d.code_b = b.code_b AND d.code_da = b.code_da AND d.code_dy = b.code_dy
     LEFT OUTER JOIN dbo.serch_hasab AS s ON s.salmali = b.salmali AND s.code_g = b.code_g AND s.code_k = b.code_k AND s.code_m = b.code_m
        AND s.code_t = b.code_t AND s.code_t2 = b.code_t2 AND s.code_a = b.code_a AND s.code_sh = b.code_sh AND s.code_b = b.code_b AND s.code_da = b.code_da AND s.code_dy = b.code_dy
GO

-- Current-expense budget lines of the villages in scope with the account names (and the earlier
-- years' amounts the budget forms' formulas select on).
CREATE VIEW [dbo].[budje_pishnahadi_hazinejari_show] AS
SELECT b.salmali, b.code_g, b.code_k, b.code_m, b.code_t, b.code_t2, s.code_hk, s.name_k, s.code_hm, s.name_m, s.code_ht, s.name_t,
       s.code_h_t2, s.name_t2, s.code_h_t2 AS code_h, b.code_a, b.code_sh, b.code_b, b.code_da, b.code_dy, b.tadad_pishnadi, b.mab_pishnadi, b.tadad_mosavab, b.mab_mosavab,
       b.tadad_motamem, b.mab_motamem, b.tadad_motamem_p, b.mab_motamem_p, d.Id, d.Sath, d.sabtos, d.sabtsh, d.sabtba, d.sabtda, d.sabtdy,
       b.tadad_g_salmagabl, b.mab_g_salmagabl, b.tadad_mosavab_salgab, b.mab_mosavab_salgabl
FROM dbo.budje_pishnahadi_hazinejari AS b
     INNER JOIN dbo.dehyariShow AS d ON d.code_a = b.code_a AND d.code_sh = b.code_sh AND d.code_b = b.code_b AND d.code_da = b.code_da AND d.code_dy = b.code_dy
     LEFT OUTER JOIN dbo.serch_hasab AS s ON s.salmali = b.salmali AND s.code_g = b.code_g AND s.code_k = b.code_k AND s.code_m = b.code_m
        AND s.code_t = b.code_t AND s.code_t2 = b.code_t2 AND s.code_a = b.code_a AND s.code_sh = b.code_sh AND s.code_b = b.code_b AND s.code_da = b.code_da AND s.code_dy = b.code_dy
GO

-- Revenue and expense budget amounts per account of the villages in scope, one shape for both
-- (tafrig_bodje_10: approved mab_boje_m, proposed mab_boje_p, amended mab_boje_motamem(_p)).
CREATE VIEW [dbo].[boje_jam] AS
SELECT salmali, code_g, code_k, code_m, code_t, code_t2, code_hk, name_k, code_hm, name_m, code_ht, name_t, code_h_t2, name_t2,
       code_a, code_sh, code_b, code_da, code_dy, mab_boje_p, mab_boje_m, mab_boje_motamem, mab_boje_motamem_p,
       Id, Sath, sabtos, sabtsh, sabtba, sabtda, sabtdy
FROM dbo.budje_pishnahadi_daramad_show
UNION ALL
SELECT salmali, code_g, code_k, code_m, code_t, code_t2, code_hk, name_k, code_hm, name_m, code_ht, name_t, code_h_t2, name_t2,
       code_a, code_sh, code_b, code_da, code_dy, mab_pishnadi, mab_mosavab, mab_motamem, mab_motamem_p,
       Id, Sath, sabtos, sabtsh, sabtba, sabtda, sabtdy
FROM dbo.budje_pishnahadi_hazinejari_show
GO

-- Voucher totals per account up to @date (Shamsi yyyy/mm/dd), read by tafrig_bodje_9/10/11 joined on
-- salmali, the account codes and the organisation codes, of the villages in report scope @Id.
CREATE FUNCTION [dbo].[sanad_jam] (@date char(10), @Id int) RETURNS table AS RETURN (
SELECT sanad2.salmali, sanad2.code_g, sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_t2,
       SUM(sanad2.mab_bad) AS mab_bad, SUM(sanad2.mab_bas) AS mab_bas,
       sanad2.code_a, sanad2.code_sh, sanad2.code_b, sanad2.code_da, sanad2.code_dy
FROM dbo.sanad2 INNER JOIN dbo.sanad1 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s
     AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND sanad1.code_b = sanad2.code_b
     AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy
WHERE sanad1.date_s <= @date
  AND EXISTS (SELECT 1 FROM dbo.dehyariShow AS d WHERE d.Id = @Id AND d.code_a = sanad2.code_a AND d.code_sh = sanad2.code_sh
        AND d.code_b = sanad2.code_b AND d.code_da = sanad2.code_da AND d.code_dy = sanad2.code_dy)
GROUP BY sanad2.salmali, sanad2.code_g, sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_t2,
         sanad2.code_a, sanad2.code_sh, sanad2.code_b, sanad2.code_da, sanad2.code_dy)
GO

-- Revenue realised to @date per revenue head of the villages in report scope @Id, in thousand rials,
-- with its current and development shares under the approved and the amended budget (SelbeTo's
-- Frm_GozareshTajmi.12 reads by position: 0 name, 1 realised, 2/3 approved current/development
-- share, 4 head code, 5/6 amended current/development share).
CREATE PROCEDURE [dbo].[tafrig_bodje_11] (@sal int, @date char(10), @Id int) AS
SELECT b.name_m,
       ROUND(SUM(ISNULL(s.mab_bas, 0) - ISNULL(s.mab_bad, 0)) / 1000, 0) AS jam_vosoli,
       ROUND(SUM((ISNULL(s.mab_bas, 0) - ISNULL(s.mab_bad, 0)) * b.sahm_jari_m) / 100000, 0) AS sahm_jar_m,
       ROUND(SUM((ISNULL(s.mab_bas, 0) - ISNULL(s.mab_bad, 0)) * (100 - b.sahm_jari_m)) / 100000, 0) AS sahm_omrani_m,
       b.code_hm,
       ROUND(SUM((ISNULL(s.mab_bas, 0) - ISNULL(s.mab_bad, 0)) * b.sahm_jarie_motamem) / 100000, 0) AS sahm_jar_motamem,
       ROUND(SUM((ISNULL(s.mab_bas, 0) - ISNULL(s.mab_bad, 0)) * (100 - b.sahm_jarie_motamem)) / 100000, 0) AS sahm_omrani_motamem
FROM dbo.budje_pishnahadi_daramad_show AS b
     LEFT OUTER JOIN dbo.sanad_jam(@date, @Id) AS s ON s.salmali = b.salmali AND s.code_g = b.code_g AND s.code_k = b.code_k
        AND s.code_m = b.code_m AND s.code_t = b.code_t AND s.code_t2 = b.code_t2 AND s.code_a = b.code_a AND s.code_sh = b.code_sh
        AND s.code_b = b.code_b AND s.code_da = b.code_da AND s.code_dy = b.code_dy
WHERE b.salmali = @sal AND b.code_g = 6 AND b.Id = @Id
GROUP BY b.code_g, b.code_k, b.code_m, b.name_m, b.code_hm
GO

-- Development budget lines (funding sources) of the villages in scope with the account names.
CREATE VIEW [dbo].[budje_pishnahadi_hazineomrani_manabetamin_show] AS
SELECT b.*, s.code_hk, s.name_k, s.code_hm, s.name_m, s.code_ht, s.name_t, s.code_h_t2, s.name_t2,
       d.Id, d.Sath, d.sabtos, d.sabtsh, d.sabtba, d.sabtda, d.sabtdy
FROM dbo.[budje_pishnahadi_hazineomrani_manabetamin] AS b
     INNER JOIN dbo.dehyariShow AS d ON d.code_a = b.code_a AND d.code_sh = b.code_sh AND d.code_b = b.code_b AND d.code_da = b.code_da AND d.code_dy = b.code_dy
     LEFT OUTER JOIN dbo.serch_hasab AS s ON s.salmali = b.salmali AND s.code_g = b.code_g AND s.code_k = b.code_k AND s.code_m = b.code_m
        AND s.code_t = b.code_t AND s.code_t2 = b.code_t2 AND s.code_a = b.code_a AND s.code_sh = b.code_sh AND s.code_b = b.code_b AND s.code_da = b.code_da AND s.code_dy = b.code_dy
GO

CREATE VIEW [dbo].[ertabat_groh_vabaste_show] AS
SELECT b.*,
       CAST(NULL AS nvarchar(50)) AS [gofl],
       (SELECT TOP (1) x.[name_m] FROM dbo.[boje_jam] AS x WHERE x.[code_m] = b.[code_m] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_m]
FROM dbo.[ertabat_groh_vabaste] AS b
GO

CREATE VIEW [dbo].[ertabat_zirgroh_vabaste_show] AS
SELECT b.*,
       CAST(NULL AS nvarchar(50)) AS [gofl],
       CAST(NULL AS nvarchar(200)) AS [name_groh],
       (SELECT TOP (1) x.[name_m] FROM dbo.[boje_jam] AS x WHERE x.[code_m] = b.[code_m] AND x.[code_a] = b.[code_a] AND x.[code_sh] = b.[code_sh] AND x.[code_b] = b.[code_b] AND x.[code_da] = b.[code_da] AND x.[code_dy] = b.[code_dy]) AS [name_m]
FROM dbo.[ertabat_zirgroh_vabaste] AS b
GO

CREATE VIEW [dbo].[sanad1a] AS
SELECT b.*
FROM dbo.[sanad1] AS b
GO

CREATE VIEW [dbo].[sanad2a] AS
SELECT b.*
FROM dbo.[sanad2] AS b
GO

CREATE VIEW [dbo].[sanadhazineomrani] AS
SELECT b.*
FROM dbo.[sanad] AS b
GO

-- The development-expense heads (group 7, code_k 3, from the moein level down) of the common chart
-- (code_dy '00'), as serch_hasabHazine holds the current-expense ones: settlement form 11 lists
-- those that no voucher reached.
CREATE VIEW [dbo].[serch_hasabhazineomrani] AS
SELECT b.*
FROM dbo.[serch_hasab] AS b
WHERE b.code_g = 7 AND b.code_k = 3 AND b.code_m > 0 AND b.code_dy = '00'
GO

CREATE VIEW [dbo].[serch_hasabHazine] AS  SELECT        Salmali, code_a, code_sh, code_b, code_da, code_dy, code_g, code_k, code_m, code_t, code_t2, code_h, name_h, code_hk, name_k, code_hm, name_m, code_ht, name_t, code_h_t2, name_t2 FROM            dbo.serch_hasab WHERE        (code_g = '7') AND (code_k = 1 OR       code_k = 2) AND (code_t2 > 0) AND (code_dy = '00')
GO

CREATE PROCEDURE [dbo].[tafrig_bodje_10]   ( @sal int,@date char(10),@Id int) AS SELECT     dbo.boje_jam.code_g, dbo.boje_jam.code_k, dbo.boje_jam.code_m,        dbo.boje_jam.code_t, dbo.boje_jam.code_t2, dbo.boje_jam.code_hk,     dbo.boje_jam.name_k, dbo.boje_jam.code_hm, dbo.boje_jam.name_m,     dbo.boje_jam.code_ht, dbo.boje_jam.name_t, dbo.boje_jam.code_h_t2,     dbo.boje_jam.name_t2, CASE WHEN (dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas) IS NOT NULL  and  dbo.sanad_jam.code_k<'3'    THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/1000,0) ELSE 0 END AS sahme_etabarat_jari, CASE WHEN dbo.sanad_jam.code_k='3'     THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/1000,0) ELSE 0 END AS sahme_etabarat_omrani,  CASE WHEN (dbo.boje_jam.mab_boje_p) IS NOT NULL    THEN round(dbo.boje_jam.mab_boje_p/1000,0) ELSE 0 END as mab_boje_p,  CASE WHEN (dbo.boje_jam.mab_boje_m) IS NOT NULL     THEN round(dbo.boje_jam.mab_boje_m/1000,0) ELSE 0 END as mab_boje_m,  CASE WHEN (dbo.boje_jam.mab_boje_motamem_p) IS NOT NULL    THEN round( dbo.boje_jam.mab_boje_motamem_p/1000,0) ELSE 0 END as mab_boje_motamem_p,  CASE WHEN (dbo.boje_jam.mab_boje_motamem) IS NOT NULL     THEN round(dbo.boje_jam.mab_boje_motamem/1000,0) ELSE 0 END as mab_boje_motamem  ,  dbo.boje_jam.SabtOs, dbo.boje_jam.SabtSh, dbo.boje_jam.SabtBa, dbo.boje_jam.SabtDa, dbo.boje_jam.SabtDy FROM         dbo.boje_jam LEFT OUTER JOIN      dbo.sanad_jam ( @date,@Id ) ON dbo.boje_jam.salmali = dbo.sanad_jam.salmali       and   dbo.boje_jam.code_g = dbo.sanad_jam.code_g AND       dbo.boje_jam.code_k = dbo.sanad_jam.code_k AND       dbo.boje_jam.code_m = dbo.sanad_jam.code_m AND       dbo.boje_jam.code_t = dbo.sanad_jam.code_t AND       dbo.boje_jam.code_t2 = dbo.sanad_jam.code_t2 AND       dbo.boje_jam.code_a = dbo.sanad_jam.code_a AND        dbo.boje_jam.code_sh = dbo.sanad_jam.code_sh AND       dbo.boje_jam.code_b = dbo.sanad_jam.code_b AND       dbo.boje_jam.code_da = dbo.sanad_jam.code_da AND      dbo.boje_jam.code_dy = dbo.sanad_jam.code_dy and  (dbo.boje_jam.code_g = '7')and  (dbo.boje_jam.Id =@Id  )   WHERE     dbo.boje_jam.salmali=@sal and  (dbo.boje_jam.code_g = '7')  and  (dbo.boje_jam.Id =@Id  )
GO

CREATE PROCEDURE [dbo].[tafrig_bodje_9]   ( @sal int,@date char(10),@Id int) AS SELECT        dbo.budje_pishnahadi_daramad_show.code_g, dbo.budje_pishnahadi_daramad_show.code_k, dbo.budje_pishnahadi_daramad_show.code_m, dbo.budje_pishnahadi_daramad_show.code_t,  dbo.budje_pishnahadi_daramad_show.code_t2, dbo.budje_pishnahadi_daramad_show.code_hk, dbo.budje_pishnahadi_daramad_show.name_k, dbo.budje_pishnahadi_daramad_show.code_hm,    dbo.budje_pishnahadi_daramad_show.name_m, dbo.budje_pishnahadi_daramad_show.code_ht, dbo.budje_pishnahadi_daramad_show.name_t, dbo.budje_pishnahadi_daramad_show.code_h_t2,    dbo.budje_pishnahadi_daramad_show.name_t2, CASE WHEN (sanad_jam_1.mab_bas - sanad_jam_1.mab_bad) IS NOT NULL THEN round((sanad_jam_1.mab_bas - sanad_jam_1.mab_bad) / 1000, 0)    ELSE 0 END AS jam_vosoli, CASE WHEN dbo.budje_pishnahadi_daramad_show.mab_boje_p IS NOT NULL THEN round(dbo.budje_pishnahadi_daramad_show.mab_boje_p / 1000, 0)  ELSE 0 END AS mab_boje_p,    dbo.budje_pishnahadi_daramad_show.sahm_jari, CASE WHEN dbo.budje_pishnahadi_daramad_show.mab_boje_m IS NOT NULL    THEN round(dbo.budje_pishnahadi_daramad_show.mab_boje_m / 1000, 0)  ELSE 0 END AS mab_boje_m, dbo.budje_pishnahadi_daramad_show.sahm_jari_m,    CASE WHEN dbo.budje_pishnahadi_daramad_show.mab_boje_motamem IS NOT NULL THEN round(dbo.budje_pishnahadi_daramad_show.mab_boje_motamem / 1000, 0)  ELSE 0 END AS mab_boje_motamem,    dbo.budje_pishnahadi_daramad_show.sahm_jarie_motamem, CASE WHEN dbo.budje_pishnahadi_daramad_show.mab_boje_motamem_p IS NOT NULL     THEN round(dbo.budje_pishnahadi_daramad_show.mab_boje_motamem_p / 1000, 0)  ELSE 0 END AS mab_boje_motamem_p, dbo.budje_pishnahadi_daramad_show.sahm_jarie_motamem_p,     dbo.budje_pishnahadi_daramad_show.SabtOs, dbo.budje_pishnahadi_daramad_show.SabtSh, dbo.budje_pishnahadi_daramad_show.SabtBa, dbo.budje_pishnahadi_daramad_show.SabtDa,     dbo.budje_pishnahadi_daramad_show.SabtDy, dbo.budje_pishnahadi_daramad_show.Sath, dbo.budje_pishnahadi_daramad_show.Id FROM            dbo.budje_pishnahadi_daramad_show LEFT OUTER JOIN    dbo.sanad_jam(@date, @Id) AS sanad_jam_1 ON dbo.budje_pishnahadi_daramad_show.Salmali = sanad_jam_1.salmali AND dbo.budje_pishnahadi_daramad_show.code_g = sanad_jam_1.code_g AND     dbo.budje_pishnahadi_daramad_show.code_k = sanad_jam_1.code_k AND dbo.budje_pishnahadi_daramad_show.code_m = sanad_jam_1.code_m AND     dbo.budje_pishnahadi_daramad_show.code_t = sanad_jam_1.code_t AND dbo.budje_pishnahadi_daramad_show.code_t2 = sanad_jam_1.code_t2 AND     dbo.budje_pishnahadi_daramad_show.code_a = sanad_jam_1.code_a AND dbo.budje_pishnahadi_daramad_show.code_sh = sanad_jam_1.code_sh AND    dbo.budje_pishnahadi_daramad_show.code_b = sanad_jam_1.code_b AND dbo.budje_pishnahadi_daramad_show.code_da = sanad_jam_1.code_da AND    dbo.budje_pishnahadi_daramad_show.code_dy = sanad_jam_1.code_dy AND  dbo.budje_pishnahadi_daramad_show.Id =@Id   WHERE        (dbo.budje_pishnahadi_daramad_show.Salmali = @sal) AND (dbo.budje_pishnahadi_daramad_show.code_g = '6') AND ( dbo.budje_pishnahadi_daramad_show.Id =@Id)
GO

