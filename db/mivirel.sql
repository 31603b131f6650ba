-- mivirel: the warehouse and assets database (Fensaro.set_data.DatabaseNameAnbar, normally
-- "mivirel"; mivirel's Form_voroda.con and Fensaro's con_Anbar). mivirel's SetDatabase and
-- Form_main create and add their own tables and columns on top.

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

CREATE TABLE [dbo].[anbar] (
    [code] numeric(18, 0) NULL,
    [name] nvarchar(200) NULL,
    [salmali] int NULL
)
GO

-- Stock-count list of goods (Form_anbargardani with namedatabase = 'anbargardanik'), lines as in mojode_aval_dore.
CREATE TABLE [dbo].[anbargardanik] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [code_a] char(10) NULL,
    [r] int NULL,
    [name_k] nvarchar(200) NULL,
    [code_k] int NULL DEFAULT ((0)),
    [falag] char(1) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0)),
    [vahad] nvarchar(50) NULL,
    [name_a] nvarchar(200) NULL,
    [tadad] float NULL DEFAULT ((0)),
    [mablag_v] nvarchar(50) NULL,
    [mablag_k] numeric(18, 0) NULL DEFAULT ((0)),
    [Sabt] bit NULL DEFAULT ((0))
)
GO

-- Stock-count list of assets (Form_anbargardani with namedatabase = 'anbargardania'), lines as in mojode_aval_dore.
CREATE TABLE [dbo].[anbargardania] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [code_a] char(10) NULL,
    [r] int NULL,
    [name_k] nvarchar(200) NULL,
    [code_k] int NULL DEFAULT ((0)),
    [falag] char(1) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0)),
    [vahad] nvarchar(50) NULL,
    [name_a] nvarchar(200) NULL,
    [tadad] float NULL DEFAULT ((0)),
    [mablag_v] nvarchar(50) NULL,
    [mablag_k] numeric(18, 0) NULL DEFAULT ((0)),
    [Sabt] bit NULL DEFAULT ((0))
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

CREATE TABLE [dbo].[check_avaldore_moshtary_nazdebank] (
    [salmali] int NULL,
    [r] int NULL,
    [code_chek] nvarchar(50) NULL,
    [mablag] numeric(18, 0) NULL DEFAULT ((0)),
    [sh_chek] nvarchar(50) NULL,
    [Date] char(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [code_pay] nvarchar(50) NULL,
    [name_pay] nvarchar(200) NULL,
    [code_bang] nvarchar(50) NULL,
    [name_bang] nvarchar(200) NULL,
    [date_daryaft] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[check_avaldore_moshtary_nazdesandog] (
    [salmali] int NULL,
    [r] int NULL,
    [code_chek] nvarchar(50) NULL,
    [mablag] numeric(18, 0) NULL DEFAULT ((0)),
    [sh_chek] nvarchar(50) NULL,
    [Date] char(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [code_pay] nvarchar(50) NULL,
    [name_pay] nvarchar(200) NULL,
    [date_daryaft] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[check_avaldore_moshtary_vagozarshode] (
    [salmali] int NULL,
    [r] int NULL,
    [code_chek] nvarchar(50) NULL,
    [mablag] numeric(18, 0) NULL DEFAULT ((0)),
    [sh_chek] nvarchar(50) NULL,
    [Date] char(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [code_pay] nvarchar(50) NULL,
    [name_pay] nvarchar(200) NULL,
    [code_daryaft] nvarchar(50) NULL,
    [name_daryaft] nvarchar(200) NULL,
    [date_daryaft] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[chek_avaldore_sharkat] (
    [salmali] int NULL,
    [r] int NULL,
    [code_chek] nvarchar(50) NULL,
    [mablag] numeric(18, 0) NULL DEFAULT ((0)),
    [sh_chek] nvarchar(50) NULL,
    [Date] char(10) NULL,
    [code_bang] nvarchar(50) NULL,
    [name_bang] nvarchar(200) NULL,
    [code_daryaft] nvarchar(50) NULL,
    [name_daryaft] nvarchar(200) NULL,
    [date_pay] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[chek_bargashty] (
    [salmali] int NULL,
    [r] int NULL,
    [mablag] numeric(18, 0) NULL,
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [date_daryaft] nvarchar(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [name_bang] nvarchar(200) NULL,
    [code_pay] nvarchar(50) NULL,
    [name_pay] nvarchar(200) NULL,
    [code_daryaft] nvarchar(50) NULL,
    [name_daryaft] nvarchar(200) NULL,
    [code_bank] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [daryaft] nvarchar(50) NULL,
    [sanad_daryaft] nvarchar(50) NULL,
    [pardakht] nvarchar(50) NULL,
    [sanad_pardakht] nvarchar(50) NULL,
    [sanad_darjaryan] nvarchar(50) NULL,
    [sanad_bargasht] nvarchar(50) NULL,
    [code_chek] int NULL,
    [code_k_b] nvarchar(50) NULL,
    [code_m_b] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[chek_bargashty_shercat] (
    [salmali] int NULL,
    [r] int NULL,
    [mablag] numeric(18, 0) NULL,
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [date_pay] nvarchar(10) NULL,
    [code_bank] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [code_daryaft] nvarchar(50) NULL,
    [name_daryaft] nvarchar(200) NULL,
    [pay] nvarchar(50) NULL,
    [sanad_pay] nvarchar(50) NULL,
    [sanad_bargasht] nvarchar(50) NULL,
    [code_chek] int NULL,
    [code_k_b] nvarchar(50) NULL,
    [code_m_b] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[chek_nazde_bank] (
    [salmali] int NULL,
    [r] int NULL,
    [mablag] numeric(18, 0) NULL,
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [date_daryaft] nvarchar(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [name_bang] nvarchar(200) NULL,
    [code_pay] int NULL,
    [name_pay] nvarchar(200) NULL,
    [code_bank] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [daryaft] nvarchar(50) NULL,
    [sanad_daryaft] nvarchar(50) NULL,
    [sanad_darjaryan] nvarchar(50) NULL,
    [code_chek] int NULL,
    [code_k_b] nvarchar(50) NULL,
    [code_m_b] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[chek_nazde_sandog] (
    [salmali] int NULL,
    [r] int NULL,
    [mablag] numeric(18, 0) NULL,
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [date_daryaft] nvarchar(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [name_bang] nvarchar(200) NULL,
    [code_pay] int NULL,
    [name_pay] nvarchar(200) NULL,
    [daryaft] nvarchar(50) NULL,
    [sanad_daryaft] nvarchar(50) NULL,
    [code_chek] int NULL,
    [code_daryaft] nvarchar(50) NULL,
    [name_daryaft] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[chek_vagozarshode_moshtary] (
    [salmali] int NULL,
    [r] int NULL,
    [mablag] numeric(18, 0) NULL,
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [date_daryaft] nvarchar(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [name_bang] nvarchar(200) NULL,
    [code_pay] int NULL,
    [name_pay] nvarchar(200) NULL,
    [code_daryaft] nvarchar(50) NULL,
    [name_daryaft] nvarchar(200) NULL,
    [daryaft] nvarchar(50) NULL,
    [sanad_daryaft] nvarchar(50) NULL,
    [pay] nvarchar(50) NULL,
    [sanad_pay] nvarchar(50) NULL,
    [code_chek] int NULL
)
GO

CREATE TABLE [dbo].[chek_vosolnashode_shercat] (
    [salmali] int NULL,
    [r] int NULL,
    [mablag] numeric(18, 0) NULL,
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [date_pay] nvarchar(10) NULL,
    [code_bank] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [code_daryaft] nvarchar(50) NULL,
    [name_daryaft] nvarchar(200) NULL,
    [pay] nvarchar(50) NULL,
    [sanad_pay] nvarchar(50) NULL,
    [code_chek] int NULL
)
GO

CREATE TABLE [dbo].[chek_vosolshode_shercat] (
    [salmali] int NULL,
    [r] int NULL,
    [mablag] numeric(18, 0) NULL,
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [date_pay] nvarchar(10) NULL,
    [code_bank] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [code_daryaft] nvarchar(50) NULL,
    [name_daryaft] nvarchar(200) NULL,
    [pay] nvarchar(50) NULL,
    [sanad_pay] nvarchar(50) NULL,
    [sanad_vosol] nvarchar(50) NULL,
    [code_chek] int NULL,
    [code_k_b] nvarchar(50) NULL,
    [code_m_b] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[chek_vosoly_moshtary] (
    [salmali] int NULL,
    [r] int NULL,
    [mablag] numeric(18, 0) NULL,
    [sh_chek] nvarchar(50) NULL,
    [date_chek] nvarchar(10) NULL,
    [date_daryaft] nvarchar(10) NULL,
    [sh_jari] nvarchar(50) NULL,
    [name_bang] nvarchar(200) NULL,
    [code_pay] nvarchar(50) NULL,
    [name_pay] nvarchar(200) NULL,
    [code_sandog] nvarchar(50) NULL,
    [name_sandog] nvarchar(200) NULL,
    [dryaft] nvarchar(50) NULL,
    [sanad_daryaft] nvarchar(50) NULL,
    [sanad_darjaryan] nvarchar(50) NULL,
    [sanad_nagde] nvarchar(50) NULL,
    [sanad_vosol] nvarchar(50) NULL,
    [code_chek] int NULL,
    [code_bank] nvarchar(50) NULL,
    [name_bank] nvarchar(200) NULL,
    [code_k_b] nvarchar(50) NULL,
    [code_m_b] nvarchar(50) NULL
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
    [vaziat] nvarchar(50) NULL,
    [vaziat_farsi] nvarchar(50) NULL,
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

CREATE TABLE [dbo].[date] (
    [Date] char(10) NULL
)
GO

CREATE TABLE [dbo].[entagal_amval1] (
    [salmali] int NOT NULL,
    [id] int NOT NULL,
    [Date] char(10) NULL,
    [CodeKMabda] nvarchar(50) NULL,
    [CodeMMabda] nvarchar(50) NULL,
    [CodeKMagsad] nvarchar(50) NULL,
    [CodeMMagsad] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [falag] char(1) NULL DEFAULT ('0'),
    [Sabt] bit NULL DEFAULT ((0)),
    CONSTRAINT [PK_entagal_amval1] PRIMARY KEY ([salmali], [id])
)
GO

CREATE TABLE [dbo].[entagal_amval2] (
    [salmali] int NOT NULL,
    [id] int NOT NULL,
    [r] int NOT NULL,
    [CodeKTahvilgirande] int NULL DEFAULT ((0)),
    [CodeMTahvilgirande] int NULL DEFAULT ((0)),
    [IdAmval] int NULL DEFAULT ((0)),
    CONSTRAINT [PK_entagal_amval2] PRIMARY KEY ([salmali], [id], [r])
)
GO

CREATE TABLE [dbo].[entegal_anbar] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [code_a1] nvarchar(50) NULL,
    [code_a2] nvarchar(50) NULL,
    [r] int NULL,
    [code_k] int NULL DEFAULT ((0)),
    [name_k] nvarchar(100) NULL,
    [vahad] nvarchar(50) NULL,
    [tadad] float NULL DEFAULT ((0)),
    [name_a1] nvarchar(200) NULL,
    [name_a2] nvarchar(200) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0)),
    [Sabt] bit NULL DEFAULT ((0)),
    [falag] char(1) NULL,
    [mablag_v] nvarchar(50) NULL,
    [mablag_k] numeric(18, 0) NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[entegal_anbar_m] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [code_a1] nvarchar(50) NULL,
    [code_a2] nvarchar(50) NULL,
    [r] int NULL,
    [falag] char(1) NULL,
    [tadad] float NULL DEFAULT ((0)),
    [name_a1] nvarchar(200) NULL,
    [code_k] int NULL DEFAULT ((0)),
    [name_k] nvarchar(100) NULL,
    [vahad] nvarchar(50) NULL,
    [name_a2] nvarchar(200) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0)),
    [Sabt] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[factor_b_forosh1] (
    [salmali] int NULL,
    [code_f_b_f] nvarchar(50) NULL,
    [Date] char(10) NULL,
    [nagde] nvarchar(50) NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [sharh] nvarchar(500) NULL,
    [Darsad] decimal(18, 2) NULL,
    [tachphiph] nvarchar(50) NULL,
    [sh_sanad] int NULL,
    [falag] char(1) NULL,
    [name_m] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[factor_b_forosh2] (
    [salmali] int NULL,
    [code_f_b_f] int NULL,
    [r] int NULL,
    [code_f] int NULL,
    [code_k] int NULL,
    [name_k] nvarchar(100) NULL,
    [code_a] char(10) NULL,
    [name_a] nvarchar(200) NULL,
    [vahad] nvarchar(50) NULL,
    [tadad] float NULL,
    [mablag_v] nvarchar(50) NULL,
    [mablag_k] numeric(18, 0) NULL DEFAULT ((0)),
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0)),
    [bahay_tamam_shode] nvarchar(50) NULL,
    [salmali_f_f] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[factor_b_kharid1] (
    [salmali] int NULL,
    [code_f_b] int NULL,
    [Date] char(10) NULL,
    [nagde] nvarchar(50) NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [sum_t] nvarchar(50) NULL,
    [sum_kol] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [Darsad] decimal(18, 2) NULL,
    [tachphiph] nvarchar(50) NULL,
    [name_m] nvarchar(50) NULL,
    [dore_mali] nvarchar(50) NULL,
    [falag] char(1) NULL,
    [sh_sanad] int NULL DEFAULT ((0)),
    [mande] float NULL DEFAULT ((0)),
    [code_h] char(20) NULL
)
GO

CREATE TABLE [dbo].[factor_b_kharid2] (
    [salmali] int NULL,
    [code_f_b] int NULL,
    [r] int NULL,
    [code_f] int NULL,
    [code_k] int NULL,
    [name_k] nvarchar(100) NULL,
    [code_a] char(10) NULL,
    [name_a] nvarchar(200) NULL,
    [vahad] nvarchar(50) NULL,
    [tadad] float NULL DEFAULT ((0)),
    [mablag_v] nvarchar(50) NULL,
    [mablag_k] numeric(18, 0) NULL DEFAULT ((0)),
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0)),
    [salmali_f_kh] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[factor_forosh1] (
    [salmali] int NULL,
    [code_f_f] int NULL,
    [Date] char(10) NULL,
    [nagde] bit NULL,
    [code1] int NULL,
    [code2] int NULL,
    [sum_t] nvarchar(50) NULL,
    [sum_k] numeric(18, 0) NULL,
    [sharh] nvarchar(500) NULL,
    [Darsad] decimal(18, 2) NULL,
    [tachphiph] nvarchar(50) NULL,
    [mablag_k] nvarchar(50) NULL,
    [name_m] nvarchar(50) NULL,
    [code_b] char(10) NULL,
    [darsad_b] nvarchar(50) NULL,
    [tachphiph_b] nvarchar(50) NULL,
    [falag] char(1) NULL,
    [Sanad] nchar(10) NULL,
    [mande] float NULL DEFAULT ((0)),
    [name_b] nvarchar(200) NULL,
    [code_h] char(20) NULL
)
GO

CREATE TABLE [dbo].[factor_forosh2] (
    [salmali] int NULL,
    [code_f_f] int NULL,
    [r] int NULL,
    [code_k] int NULL,
    [code_a] char(10) NULL,
    [name_a] nvarchar(200) NULL,
    [tadad] float NULL,
    [mablag_v] nvarchar(50) NULL,
    [mablag_k] numeric(18, 0) NULL DEFAULT ((0)),
    [name_k] nvarchar(100) NULL,
    [vahad] nvarchar(50) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0)),
    [bahay_tamshode] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[factor_kharid1] (
    [salmali] int NULL,
    [code_f] int NULL,
    [Date] char(10) NULL,
    [nagde] bit NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [sharh] nvarchar(500) NULL,
    [Darsad] decimal(18, 2) NULL,
    [tachphiph] numeric(18, 0) NULL,
    [sh_sanad] int NULL,
    [sum_kol] numeric(18, 0) NULL,
    [name_m] nvarchar(50) NULL,
    [mande] float NULL,
    [code_h] char(20) NULL,
    [falag] char(1) NULL
)
GO

CREATE TABLE [dbo].[factor_kharid2] (
    [salmali] int NULL,
    [code_f] int NULL,
    [r] int NULL,
    [code_k] int NULL,
    [code_a] char(10) NULL,
    [name_a] nvarchar(200) NULL,
    [tadad] float NULL,
    [mablag_vahad] numeric(18, 0) NULL,
    [mablag_kol] numeric(18, 0) NULL DEFAULT ((0)),
    [name_k] nvarchar(100) NULL,
    [vahad_k] nvarchar(200) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[falag_form] (
    [salmali] int NULL,
    [sabt_chek_aval_m_n_s] int NULL,
    [sabt_chek_aval_m_n_b] int NULL,
    [sabt_chek_aval_m_v] int NULL,
    [chek_aval_shercat] int NULL,
    [chek_aval_moshtary] int NULL,
    [chek_shercat] int NULL,
    [chek_moshtary] int NULL,
    [sabt_chek_aval_sh] int NULL
)
GO

CREATE TABLE [dbo].[forosh_amval] (
    [code_f] int NOT NULL,
    [salmali] int NOT NULL,
    [date_f] nvarchar(10) NULL,
    [sh_amval] numeric(12, 0) NULL,
    [Mab] numeric(18, 0) NULL,
    [sh_soratjalase] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    CONSTRAINT [PK_forosh_amval] PRIMARY KEY ([code_f], [salmali])
)
GO

CREATE TABLE [dbo].[g_anbar1] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_a] char(10) NULL,
    [Date] char(10) NULL,
    [takhiph] nvarchar(50) NULL,
    [falag] char(1) NULL,
    [sum_k] numeric(18, 0) NULL,
    [code_kf] int NULL,
    [code_mf] int NULL,
    [sharh] nvarchar(500) NULL,
    [Sabt] bit NULL DEFAULT ((0)),
    [noe] char(1) NULL
)
GO

CREATE TABLE [dbo].[g_anbar2] (
    [salmali] int NULL,
    [code_g] int NULL,
    [code_a] char(10) NULL,
    [r] int NULL,
    [tadad] float NULL,
    [mab_v] float NULL,
    [sh_darkhast] numeric(6, 0) NULL DEFAULT ((0)),
    [noe] char(1) NULL,
    [sh_amval] numeric(18, 0) NULL DEFAULT ((0)),
    [takhphiph] nvarchar(50) NULL,
    [code_k] int NULL DEFAULT ((0)),
    [code_g_k] int NULL DEFAULT ((0)),
    [code_m_k] int NULL DEFAULT ((0)),
    [havale_moshatgim] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[g_anbar_m1] (
    [salmali] int NULL,
    [code_a] char(10) NULL,
    [code_g] int NULL,
    [Date] char(10) NULL,
    [Sabt] bit NULL,
    [falag] char(1) NULL,
    [code_kf] int NULL,
    [code_mf] int NULL,
    [sharh] nvarchar(500) NULL
)
GO

CREATE TABLE [dbo].[g_anbar_m2] (
    [salmali] int NULL,
    [code_g] int NULL,
    [r] int NULL,
    [tadad] float NULL,
    [code_a] char(10) NULL,
    [code_k] int NULL DEFAULT ((0)),
    [code_g_k] int NULL DEFAULT ((0)),
    [code_m_k] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[groh_kala] (
    [code] numeric(18, 0) NULL,
    [name] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [salmali] int NULL,
    [amval] bit NULL
)
GO

CREATE TABLE [dbo].[hasab_kol] (
    [code] numeric(18, 0) NULL,
    [name] nvarchar(200) NULL,
    [sharh] nvarchar(500) NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_h] char(20) NULL,
    [name_h] nvarchar(200) NULL,
    [salmali] int NULL,
    [code_t2] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [id] int NULL,
    [noe_vabaste] int NULL,
    [code_hm] nvarchar(50) NULL,
    [name_m] nvarchar(50) NULL,
    [code_hk] nvarchar(50) NULL,
    [name_k] nvarchar(100) NULL,
    [name_g] nvarchar(200) NULL
)
GO

CREATE TABLE [dbo].[hasab_moein] (
    [code1] int NULL,
    [code2] nvarchar(50) NULL,
    [name2] nvarchar(200) NULL,
    [tel] nvarchar(50) NULL,
    [fax] nvarchar(50) NULL,
    [mob] nvarchar(50) NULL,
    [gofl] nvarchar(50) NULL,
    [Address] nvarchar(500) NULL,
    [mablage_at] nvarchar(50) NULL,
    [mablage_as] nvarchar(50) NULL,
    [Darsad] decimal(18, 2) NULL,
    [gimat] nvarchar(50) NULL,
    [salmali] int NULL,
    [code_bazaryab] nvarchar(50) NULL,
    [name1] nvarchar(200) NULL,
    [name_bazaryab] nvarchar(200) NULL,
    [code_h] char(20) NULL
)
GO

CREATE TABLE [dbo].[havala_masraf_dakhali1] (
    [salmali] int NULL,
    [code_h] char(20) NULL,
    [Date] char(10) NULL,
    [code1] nvarchar(50) NULL,
    [sharh] nvarchar(500) NULL,
    [falag] char(1) NULL,
    [code_k] int NULL DEFAULT ((0)),
    [code_m] int NULL DEFAULT ((0)),
    [Sanad] nchar(10) NULL,
    [name1] nvarchar(200) NULL,
    [sum_mab] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[havala_masraf_dakhali2] (
    [salmali] int NULL,
    [code_h] char(20) NULL,
    [r] int NULL,
    [tadad] float NULL,
    [mablag_v] nvarchar(50) NULL,
    [code_k] int NULL DEFAULT ((0)),
    [code_a] char(10) NULL,
    [name_a] nvarchar(200) NULL,
    [mablag_k] numeric(18, 0) NULL DEFAULT ((0)),
    [name_k] nvarchar(100) NULL,
    [vahad] nvarchar(50) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[havale_a1] (
    [salmali] int NULL,
    [code_h] char(20) NULL,
    [code_a] char(10) NULL,
    [Date] char(10) NULL,
    [falag] char(1) NULL,
    [sum_k] numeric(18, 0) NULL DEFAULT ((0)),
    [code_k_m] int NULL DEFAULT ((0)),
    [code_m_m] int NULL DEFAULT ((0)),
    [sharh] nvarchar(500) NULL,
    [code_h_m] char(20) NULL,
    [falag1] nvarchar(50) NULL,
    [noe] char(1) NULL,
    [sh_gabz] nvarchar(50) NULL,
    [Sabt] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[havale_a2] (
    [salmali] int NULL,
    [code_h] char(20) NULL,
    [code_a] char(10) NULL,
    [r] int NULL,
    [code_k_k] int NULL DEFAULT ((0)),
    [code_m_k] int NULL DEFAULT ((0)),
    [code_h_k] nvarchar(50) NULL,
    [tadad] float NULL DEFAULT ((0)),
    [mab_v] float NULL DEFAULT ((0)),
    [noe] char(1) NULL,
    [sh_gabz] int NULL DEFAULT ((0)),
    [sh_amval] numeric(18, 0) NULL DEFAULT ((0)),
    [code_k_m] int NULL DEFAULT ((0)),
    [code_m_m] int NULL DEFAULT ((0)),
    [code_k_t] int NULL DEFAULT ((0)),
    [code_m_t] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[havale_a_m1] (
    [salmali] int NULL,
    [code_h] char(20) NULL,
    [Date] char(10) NULL,
    [code_h_m] char(20) NULL,
    [sharh] nvarchar(500) NULL,
    [code_a] char(10) NULL,
    [falag] char(1) NULL,
    [code_m_m] int NULL DEFAULT ((0)),
    [code_k_m] int NULL DEFAULT ((0)),
    [Sabt] bit NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[havale_a_m2] (
    [salmali] int NULL,
    [code_h] char(20) NULL,
    [r] int NULL,
    [tadad] float NULL,
    [code_a] char(10) NULL,
    [code_k_k] int NULL DEFAULT ((0)),
    [code_m_k] int NULL DEFAULT ((0)),
    [code_h_k] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[kala] (
    [code1] nvarchar(50) NULL,
    [code2] nvarchar(50) NULL,
    [name2] nvarchar(200) NULL,
    [vahad] nvarchar(50) NULL,
    [nogta_s] nvarchar(50) NULL,
    [gimat1] nvarchar(50) NULL,
    [gimat2] nvarchar(50) NULL,
    [gimat3] nvarchar(50) NULL,
    [gimat4] nvarchar(50) NULL,
    [m_f] nvarchar(50) NULL,
    [salmali] int NULL,
    [code_k] int NULL
)
GO

CREATE TABLE [dbo].[mab] (
    [Mab] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[mablag_kala] (
    [name_k] nvarchar(200) NULL,
    [vahad_k] nvarchar(200) NULL
)
GO

-- Columns in the order the load from last year (Form_mojode_aval_dorea_r1.ToolStripButton10)
-- fills a copy of this table's rows by position before it bulk-copies them back.
CREATE TABLE [dbo].[mojode_aval_dore] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [code_a] char(10) NULL,
    [r] int NULL,
    [code_k] int NULL DEFAULT ((0)),
    [name_k] nvarchar(200) NULL,
    [vahad] nvarchar(50) NULL,
    [tadad] float NULL DEFAULT ((0)),
    [mablag_v] nvarchar(50) NULL,
    [mablag_k] numeric(18, 0) NULL DEFAULT ((0)),
    [name_a] nvarchar(200) NULL,
    [Sabt] bit NULL DEFAULT ((0)),
    [falag] char(1) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[mojode_aval_dore_amval] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [code_a] char(10) NULL,
    [r] int NULL,
    [tadad] float NULL,
    [code_k] int NULL DEFAULT ((0)),
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0)),
    [name_k] nvarchar(200) NULL,
    [vahad] nvarchar(50) NULL,
    [name_a] nvarchar(200) NULL,
    [sh_amval] numeric(18, 0) NULL DEFAULT ((0)),
    [mablag_v] nvarchar(50) NULL,
    [falag] char(1) NULL,
    [Sabt] bit NULL DEFAULT ((0)),
    [mablag_k] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[mojode_aval_dore_amval_vahedha] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [code_a] char(10) NULL,
    [r] int NULL,
    [tadad] float NULL,
    [code_k] int NULL DEFAULT ((0)),
    [name_k] nvarchar(200) NULL,
    [vahad] nvarchar(50) NULL,
    [mablag_v] nvarchar(50) NULL,
    [mablag_k] numeric(18, 0) NULL DEFAULT ((0)),
    [name_a] nvarchar(200) NULL,
    [Sabt] bit NULL DEFAULT ((0)),
    [falag] char(1) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0)),
    [sh_amval] numeric(18, 0) NULL DEFAULT ((0)),
    [code_k_m] int NULL DEFAULT ((0)),
    [code_m_m] int NULL DEFAULT ((0)),
    [code_k_t] int NULL DEFAULT ((0)),
    [code_m_t] int NULL DEFAULT ((0))
)
GO

CREATE TABLE [dbo].[mojode_aval_dore_m] (
    [salmali] int NULL,
    [code] numeric(18, 0) NULL,
    [Date] char(10) NULL,
    [code_a] char(10) NULL,
    [r] int NULL,
    [falag] char(1) NULL,
    [code_k] int NULL DEFAULT ((0)),
    [tadad] float NULL DEFAULT ((0)),
    [Sabt] bit NULL DEFAULT ((0)),
    [name_a] nvarchar(200) NULL,
    [name_k] nvarchar(200) NULL,
    [vahad] nvarchar(50) NULL,
    [code_k_g] int NULL DEFAULT ((0)),
    [code_k_k] int NULL DEFAULT ((0))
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
    [Sanad] nchar(10) NULL,
    [code_f_kh] nvarchar(50) NULL,
    [code_f_b_fo] nvarchar(50) NULL,
    [sum] nvarchar(50) NULL,
    [sum_ch_sh] nvarchar(50) NULL,
    [sum_ch_mo] nvarchar(50) NULL,
    [falag] char(1) NULL,
    [vagh] nvarchar(50) NULL,
    [sh_fish] nvarchar(50) NULL,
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
    [code_pay] nvarchar(50) NULL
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

-- Purchase request headers as the start's upgrade (Form_main.2.vb) makes them. The upgrade adds
-- the supplier columns (foroshandeh, foroshandehadress) before it makes the table, so on a new
-- database they were never added and the request window could not load a request.
CREATE TABLE [dbo].[Darkhastkharid1] (
    [salmali] int NOT NULL,
    [code_g] int NOT NULL,
    [date] char(10) NULL,
    [sabt] int NULL,
    [falag] char(1) NULL,
    [Code1D] int NULL,
    [Code2D] int NULL,
    [Code1M] int NULL,
    [Code2M] int NULL DEFAULT ((0)),
    [Sharh] nvarchar(300) NULL,
    CONSTRAINT [PK_Darkhastkharid1_1] PRIMARY KEY ([salmali], [code_g])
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
    [code2] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[sabt_asnad] (
    [forosh_ba_mojode_manfi] nvarchar(50) NULL,
    [sarrasid_chek_m] nvarchar(50) NULL,
    [sarrasid_chek_sh] nvarchar(50) NULL,
    [mande_khals] int NULL
)
GO

-- The program's options, one row, as the database is made: the forms read Rows(0) of it (the
-- asset receipt, the main window's start) and the start adds its further option columns.
INSERT INTO dbo.sabt_asnad (forosh_ba_mojode_manfi, sarrasid_chek_m, sarrasid_chek_sh, mande_khals) VALUES (N'0', N'0', N'0', 0)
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

-- Each fiscal year has one falag_form row (the screens' locks and the opening-cheque flags):
-- the cheque screens read Rows(0) of it and UPDATE it, the year's deletion (Form_main.del_salmali)
-- deletes it, and nothing in the code inserts it; a year gets it, with every flag 0, when its
-- sal_mali row is inserted.
CREATE TRIGGER [dbo].[sal_mali_falag_form] ON [dbo].[sal_mali] AFTER INSERT AS
INSERT INTO dbo.falag_form (salmali, sabt_chek_aval_m_n_s, sabt_chek_aval_m_n_b, sabt_chek_aval_m_v, chek_aval_shercat, chek_aval_moshtary, chek_shercat, chek_moshtary, sabt_chek_aval_sh)
SELECT DISTINCT i.code, 0, 0, 0, 0, 0, 0, 0, 0 FROM inserted AS i
WHERE i.code IS NOT NULL AND NOT EXISTS (SELECT 1 FROM dbo.falag_form AS f WHERE f.salmali = i.code)
GO

-- Each fiscal year has the default-account rows (pish_farz) its readers expect, which the defaults
-- window (Form_pish_farzea) edits and nothing in the code inserts; a year gets them, the sub-account
-- (code2) not yet chosen, when its sal_mali row is inserted, as the accounting program's year
-- creation writes its own: r 1 ledger 101 and by ledger 301, 601-603, 701-703, 803 (read by code1),
-- r 2 and 3 ledger 104, r 4 and 5 ledger 110, r 6 ledger 301 (read by r, as 104/110/301 + code2).
CREATE TRIGGER [dbo].[sal_mali_pish_farz] ON [dbo].[sal_mali] AFTER INSERT AS
INSERT INTO dbo.pish_farz (salmali, r, name_h, code1, code2)
SELECT DISTINCT i.code, p.r, N'', p.code1, N'' FROM inserted AS i CROSS JOIN
(SELECT 1 AS r, 101 AS code1 UNION ALL SELECT 2, 104 UNION ALL SELECT 3, 104 UNION ALL SELECT 4, 110 UNION ALL SELECT 5, 110
 UNION ALL SELECT 6, 301 UNION ALL SELECT 7, 601 UNION ALL SELECT 8, 602 UNION ALL SELECT 9, 603 UNION ALL SELECT 10, 701
 UNION ALL SELECT 11, 702 UNION ALL SELECT 12, 703 UNION ALL SELECT 13, 803) AS p
WHERE i.code IS NOT NULL AND NOT EXISTS (SELECT 1 FROM dbo.pish_farz AS f WHERE f.salmali = i.code)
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

-- The company's one row, as the database is made: the company-details window
-- (Form_moshakhasat_shercat) updates it with no WHERE, and the main window reads its name.
INSERT INTO dbo.sharcat (name, astan, Address, tel, fax) VALUES (N'', N'', N'', N'', N'')
GO

CREATE TABLE [dbo].[taraz_a] (
    [code_g] int NULL,
    [code_m] int NULL,
    [code_h] char(20) NULL,
    [name_h] nvarchar(200) NULL,
    [mab_bad_a] int NULL,
    [mab_bas_a] int NULL,
    [mab_bad_g] int NULL,
    [mab_bas_g] int NULL,
    [mab_bad_j] int NULL,
    [mab_bas_j] int NULL,
    [mab_bad_m] int NULL,
    [mab_bas_m] int NULL
)
GO

CREATE TABLE [dbo].[vahed_kala] (
    [salmali] int NULL,
    [name] nvarchar(200) NULL
)
GO

-- A user's menu rights (read at sign-in): the user screen writes code, name and password, and
-- a new user gets every right.
CREATE TABLE [dbo].[vorod] (
    [name] nvarchar(200) NULL,
    [ramze] nvarchar(50) NULL,
    [code] numeric(18, 0) NULL,
    [arm] image NULL,
    [shercat] nvarchar(50) NULL DEFAULT ('True'),
    [sal_mali] nvarchar(50) NULL DEFAULT ('True'),
    [anbar] nvarchar(50) NULL DEFAULT ('True'),
    [vahed] nvarchar(50) NULL DEFAULT ('True'),
    [kala] bit NULL DEFAULT ((1)),
    [hasab] nvarchar(50) NULL DEFAULT ('True'),
    [tarif_karbar] nvarchar(50) NULL DEFAULT ('True'),
    [takhir_ramz] nvarchar(50) NULL DEFAULT ('True'),
    [tahia_poshtiban] nvarchar(50) NULL DEFAULT ('True'),
    [bazyabi_poshtiban] nvarchar(50) NULL DEFAULT ('True'),
    [bazkardan_gofl] nvarchar(50) NULL DEFAULT ('True'),
    [gabz_riali] nvarchar(50) NULL DEFAULT ('True'),
    [havale_riali] nvarchar(50) NULL DEFAULT ('True'),
    [entagal_anbar] nvarchar(50) NULL DEFAULT ('True'),
    [gabz_amval] nvarchar(50) NULL DEFAULT ('True'),
    [havale_amval] nvarchar(50) NULL DEFAULT ('True'),
    [forosh_amval] nvarchar(50) NULL DEFAULT ('True'),
    [mojode_aval] nvarchar(50) NULL DEFAULT ('True'),
    [kardaks] nvarchar(50) NULL DEFAULT ('True'),
    [gozaresh_anbardari] nvarchar(50) NULL DEFAULT ('True'),
    [daftar_anbar] nvarchar(50) NULL DEFAULT ('True'),
    [daftar_amval] nvarchar(50) NULL DEFAULT ('True'),
    [mojode_a_d_a] nvarchar(50) NULL DEFAULT ('True'),
    [mojode_a_d_a_v] nvarchar(50) NULL DEFAULT ('True'),
    [entagalamval] nvarchar(50) NULL DEFAULT ('True'),
    [DarkhastKar] nvarchar(50) NULL DEFAULT ('True'),
    [DarKastKharid] nvarchar(50) NULL DEFAULT ('True'),
    [DarkhastKala] nvarchar(50) NULL DEFAULT ('True'),
    [d_s_kh] nvarchar(50) NULL,
    [sal] int NULL DEFAULT ((0))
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

CREATE TABLE [dbo].[ertabat_zirgroh_vabaste_show] (
    [code_zirgroh] int NULL,
    [name_m] nvarchar(50) NULL,
    [salmali] int NULL,
    [code_g] int NULL,
    [code_k] int NULL,
    [code_m] int NULL,
    [code_t] int NULL,
    [code_t2] int NULL,
    [code_groh] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [code_v] nvarchar(50) NULL,
    [ertabat] int NULL,
    [code_m1] int NULL,
    [code_m3] int NULL,
    [name_groh] nvarchar(200) NULL,
    [gofl] int NULL
)
GO

CREATE TABLE [dbo].[Kala_entagal_amval_show] (
    [code_h_k] nvarchar(50) NULL,
    [name_k] nvarchar(100) NULL,
    [code_k_k] int NULL,
    [code_m_k] int NULL,
    [mab_v] float NULL,
    [vahad] nvarchar(50) NULL,
    [sh_amval] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[mab_kardaks1] (
    [Expr1] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[moshakhasat_b] (
    [name_b] nvarchar(200) NULL,
    [name_sh] nvarchar(200) NULL,
    [noe_hasab] nvarchar(50) NULL,
    [sh_hasab] nvarchar(50) NULL,
    [code1] nvarchar(50) NULL,
    [code2] nvarchar(50) NULL,
    [salmali] int NULL
)
GO

-- Views the code reads but never creates or writes, written from their callers where the
-- code does not: a view over the table it shows (b) with the further columns the callers read.

CREATE VIEW [dbo].[g_anbar_m] AS SELECT     g_anbar_m1.salmali, g_anbar_m1.code_a, anbar.name, g_anbar_m1.code_g, g_anbar_m1.date, g_anbar_m2.r,   g_anbar_m2.code_k, g_anbar_m2.code_g_k, g_anbar_m2.code_m_k, kala.name2, g_anbar_m2.tadad, g_anbar_m1.sabt,   kala.vahad, g_anbar_m1.falag, 0 AS takhphiph_r, 0 AS takhphiph_k, g_anbar_m1.code_kf, g_anbar_m1.code_mf,   hasab_moein.name2 AS name_f, hasab_moein.code_h, g_anbar_m1.sharh FROM         hasab_moein RIGHT OUTER JOIN  g_anbar_m1 ON hasab_moein.salmali = g_anbar_m1.salmali AND hasab_moein.code1 = g_anbar_m1.code_kf AND   hasab_moein.code2 = g_anbar_m1.code_mf LEFT OUTER JOIN   kala RIGHT OUTER JOIN    g_anbar_m2 ON kala.code1 = g_anbar_m2.code_g_k AND kala.code2 = g_anbar_m2.code_m_k AND   kala.salmali = g_anbar_m2.salmali LEFT OUTER JOIN   anbar ON g_anbar_m2.code_a = anbar.code AND g_anbar_m2.salmali = anbar.salmali ON  g_anbar_m1.salmali = g_anbar_m2.salmali AND g_anbar_m1.code_a = g_anbar_m2.code_a AND    g_anbar_m1.code_g = g_anbar_m2.code_g GROUP BY g_anbar_m1.salmali, g_anbar_m1.code_a, anbar.name, g_anbar_m1.code_g, g_anbar_m1.date, g_anbar_m2.r,      g_anbar_m2.code_k, g_anbar_m2.code_g_k, g_anbar_m2.code_m_k, kala.name2, g_anbar_m2.tadad, g_anbar_m1.sabt,    kala.vahad, g_anbar_m1.falag, g_anbar_m1.code_kf, g_anbar_m1.code_mf, hasab_moein.name2, hasab_moein.code_h,     g_anbar_m1.sharh
GO

CREATE VIEW [dbo].[havale_a_m] AS SELECT     havale_a_m1.salmali, havale_a_m1.code_h, havale_a_m1.code_a, havale_a_m1.code_k_m, havale_a_m1.code_m_m,     havale_a_m1.code_h_m, havale_a_m1.date, havale_a_m1.sharh, havale_a_m1.falag, havale_a_m2.code_k_k,      havale_a_m2.code_m_k, havale_a_m2.code_h_k, havale_a_m2.tadad, kala.name2 AS name_k,    hasab_moein.name2 AS name_m, kala.vahad, havale_a_m1.sabt, havale_a_m2.r FROM         kala RIGHT OUTER JOIN     havale_a_m2 ON kala.salmali = havale_a_m2.salmali AND kala.code1 = havale_a_m2.code_k_k AND     kala.code2 = havale_a_m2.code_m_k RIGHT OUTER JOIN    havale_a_m1 LEFT OUTER JOIN     hasab_moein ON havale_a_m1.salmali = hasab_moein.salmali AND havale_a_m1.code_k_m = hasab_moein.code1 AND    havale_a_m1.code_m_m = hasab_moein.code2 ON havale_a_m2.salmali = havale_a_m1.salmali AND   havale_a_m2.code_h = havale_a_m1.code_h AND havale_a_m2.code_a = havale_a_m1.code_a
GO

-- The code ALTERs this view at start once it has added khadamat; until then
-- those columns read NULL here.
CREATE VIEW [dbo].[kala1] AS SELECT        kala_1.code1, kala_1.code2, kala_1.name2, kala_1.vahad, kala_1.nogta_s, kala_1.gimat1, kala_1.gimat2, kala_1.gimat3, kala_1.gimat4, kala_1.m_f, kala_1.salmali,groh_kala.name, kala_1.code_k,groh_kala.amval,   NULL AS [khadamat] FROM           kala AS kala_1 INNER JOIN       groh_kala ON kala_1.code1 =groh_kala.code AND kala_1.salmali =groh_kala.salmali
GO

-- ---------------------------------------------------------------------------------------------
-- Views mivirel reads but never creates, written from its callers (accounting leftovers kept in
-- this database: vouchers, receipts, payments, cheques; and the asset register).
-- ---------------------------------------------------------------------------------------------

-- Voucher lines with their header (Form_moro_asnad_a and the voucher search): code/name are the
-- line's account, code2/name2 its subsidiary account.
CREATE VIEW [dbo].[yaft_sanad_kol] AS
SELECT s1.salmali, s1.code_s, s1.date_s AS [date], s1.sharh, s1.noe, s1.Sabt AS sabt, s1.sabt_gati, s2.r,
       s2.code_h AS code_hasab, s2.code_h AS code, s2.name_h_m AS name, s2.code_h_m AS code2, s2.name_h_m AS name2,
       s2.sharh_articl AS sharh_artical, s2.mab_bad AS mablag_bad, s2.mab_bas AS mablag_bas, s2.sh_atf, s2.noe_atf
FROM dbo.sanad1 AS s1 INNER JOIN dbo.sanad2 AS s2 ON s2.salmali = s1.salmali AND s2.code_s = s1.code_s
GO

-- Journal: one row per voucher with its debit and credit totals (Expr1, Expr2) and balance (Expr3).
CREATE VIEW [dbo].[daftarrozname] AS
SELECT s1.salmali, s1.code_s, s1.code_s AS code, s1.date_s AS [date], s1.sharh, s1.Sabt AS sabt, s1.sabt_gati,
       (SELECT SUM(s2.mab_bad) FROM dbo.sanad2 AS s2 WHERE s2.salmali = s1.salmali AND s2.code_s = s1.code_s) AS Expr1,
       (SELECT SUM(s2.mab_bas) FROM dbo.sanad2 AS s2 WHERE s2.salmali = s1.salmali AND s2.code_s = s1.code_s) AS Expr2,
       (SELECT SUM(s2.mab_bad - s2.mab_bas) FROM dbo.sanad2 AS s2 WHERE s2.salmali = s1.salmali AND s2.code_s = s1.code_s) AS Expr3
FROM dbo.sanad1 AS s1
GO

-- Journal per account (debit Expr1, credit Expr2).
CREATE VIEW [dbo].[rozname_moin] AS
SELECT s1.salmali, s1.code_s, s1.date_s AS [date], s1.sharh, s2.code_h AS code_hasab, SUM(s2.mab_bad) AS Expr1, SUM(s2.mab_bas) AS Expr2
FROM dbo.sanad1 AS s1 INNER JOIN dbo.sanad2 AS s2 ON s2.salmali = s1.salmali AND s2.code_s = s1.code_s
GROUP BY s1.salmali, s1.code_s, s1.date_s, s1.sharh, s2.code_h
GO

-- Debit total per voucher.
CREATE VIEW [dbo].[sanad_1] AS
SELECT salmali, code_s, SUM(mab_bad) AS mablag_bad FROM dbo.sanad2 GROUP BY salmali, code_s
GO

-- Every received cheque with its state (chek_kol_m: 1 at the cash box, 2 at a bank, 3 handed
-- over, 4 cashed, 5 returned) and every issued cheque with its state (chek_kol_sh: 1 not cashed,
-- 2 cashed, 3 returned), over the registers that hold them. Form_chek_moshtary_a.datag6_show and
-- Form_chek_sherkat_a read them by position: the columns stand in the order those readers take.
CREATE VIEW [dbo].[chek_kol_m] AS
SELECT mablag, code_chek, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, CAST(code_pay AS nvarchar(50)) AS code_pay, name_pay, code_daryaft, name_daryaft, CAST(NULL AS nvarchar(50)) AS code_sandog, daryaft AS dryaft, sanad_daryaft, CAST(NULL AS nvarchar(50)) AS pay, CAST(NULL AS nvarchar(50)) AS sanad_pardakht, CAST(NULL AS nvarchar(50)) AS sanad_nagde, CAST(NULL AS nvarchar(50)) AS sanad_darjaryan, CAST(NULL AS nvarchar(50)) AS sanad_vosol, CAST(NULL AS nvarchar(50)) AS sanad_bargasht, CAST(NULL AS nvarchar(50)) AS code_bank, CAST(NULL AS nvarchar(200)) AS name_bank, CAST(NULL AS nvarchar(200)) AS name_sandog, 1 AS vazeyat, salmali FROM dbo.chek_nazde_sandog
UNION ALL SELECT mablag, code_chek, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, CAST(code_pay AS nvarchar(50)) AS code_pay, name_pay, NULL AS code_daryaft, NULL AS name_daryaft, NULL AS code_sandog, daryaft AS dryaft, sanad_daryaft, NULL AS pay, NULL AS sanad_pardakht, NULL AS sanad_nagde, sanad_darjaryan, NULL AS sanad_vosol, NULL AS sanad_bargasht, code_bank, name_bank, NULL AS name_sandog, 2 AS vazeyat, salmali FROM dbo.chek_nazde_bank
UNION ALL SELECT mablag, code_chek, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, CAST(code_pay AS nvarchar(50)) AS code_pay, name_pay, code_daryaft, name_daryaft, NULL AS code_sandog, daryaft AS dryaft, sanad_daryaft, pay, sanad_pay AS sanad_pardakht, NULL AS sanad_nagde, NULL AS sanad_darjaryan, NULL AS sanad_vosol, NULL AS sanad_bargasht, NULL AS code_bank, NULL AS name_bank, NULL AS name_sandog, 3 AS vazeyat, salmali FROM dbo.chek_vagozarshode_moshtary
UNION ALL SELECT mablag, code_chek, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, CAST(code_pay AS nvarchar(50)) AS code_pay, name_pay, NULL AS code_daryaft, NULL AS name_daryaft, code_sandog, dryaft, sanad_daryaft, NULL AS pay, NULL AS sanad_pardakht, sanad_nagde, sanad_darjaryan, sanad_vosol, NULL AS sanad_bargasht, code_bank, name_bank, name_sandog, 4 AS vazeyat, salmali FROM dbo.chek_vosoly_moshtary
UNION ALL SELECT mablag, code_chek, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, CAST(code_pay AS nvarchar(50)) AS code_pay, name_pay, code_daryaft, name_daryaft, NULL AS code_sandog, daryaft AS dryaft, sanad_daryaft, pardakht AS pay, sanad_pardakht, NULL AS sanad_nagde, sanad_darjaryan, NULL AS sanad_vosol, sanad_bargasht, code_bank, name_bank, NULL AS name_sandog, 5 AS vazeyat, salmali FROM dbo.chek_bargashty
GO

CREATE VIEW [dbo].[chek_kol_sh] AS
SELECT mablag, sh_chek, date_chek, date_pay, code_bank, name_bank, code_daryaft, name_daryaft, pay, sanad_pay, CAST(NULL AS nvarchar(50)) AS sanad_vosol, CAST(NULL AS nvarchar(50)) AS sanad_bargasht, 1 AS vazeyat, code_chek, salmali FROM dbo.chek_vosolnashode_shercat
UNION ALL SELECT mablag, sh_chek, date_chek, date_pay, code_bank, name_bank, code_daryaft, name_daryaft, pay, sanad_pay, sanad_vosol, NULL AS sanad_bargasht, 2 AS vazeyat, code_chek, salmali FROM dbo.chek_vosolshode_shercat
UNION ALL SELECT mablag, sh_chek, date_chek, date_pay, code_bank, name_bank, code_daryaft, name_daryaft, pay, sanad_pay, NULL AS sanad_vosol, sanad_bargasht, 3 AS vazeyat, code_chek, salmali FROM dbo.chek_bargashty_shercat
GO

-- Numbers of receipts, payments and vouchers of each fiscal year (used to find the last dates).
CREATE VIEW [dbo].[moror_daryaft] AS SELECT salmali, code_d FROM dbo.daryaft1
GO

CREATE VIEW [dbo].[moro_pardakht] AS SELECT salmali, code_p FROM dbo.pardakht1
GO

CREATE VIEW [dbo].[chek_date_daryaft] AS SELECT salmali, MAX(code_d) AS code_d FROM dbo.daryaft1 GROUP BY salmali
GO

CREATE VIEW [dbo].[chek_date_pardakht] AS SELECT salmali, MAX(code_p) AS code_p FROM dbo.pardakht1 GROUP BY salmali
GO

CREATE VIEW [dbo].[chek_date_sanad] AS SELECT salmali, MAX(code_s) AS code_s FROM dbo.sanad1 GROUP BY salmali
GO

CREATE VIEW [dbo].[entagal_amval_show] AS SELECT        entagal_amval1.salmali, entagal_amval1.Id, entagal_amval1.Date, entagal_amval1.CodeKMabda, entagal_amval1.CodeMMabda,      hasab_moein_2.code_h AS code_h_Mabda, hasab_moein_2.name2 AS name_h_Mabda, entagal_amval1.CodeKMagsad,      entagal_amval1.CodeMMagsad, hasab_moein_1.code_h AS code_h_Magsad, hasab_moein_1.name2 AS name_h_Magdad, entagal_amval1.falag,     entagal_amval1.sabt, entagal_amval2.r, entagal_amval2.CodeKTahvilgirande, entagal_amval2.CodeMTahvilgirande,      hasab_moein.code_h AS code_h_Tahvilgirande, hasab_moein.name2 AS name_h_Tahvilgirande, entagal_amval2.IdAmval,     Kala_entagal_amval_show.code_h_k, Kala_entagal_amval_show.name_k, Kala_entagal_amval_show.code_k_k,      Kala_entagal_amval_show.code_m_k, Kala_entagal_amval_show.mab_v, Kala_entagal_amval_show.vahad,   CASE WHEN Kala_entagal_amval_show.mab_v > 0 THEN 1 ELSE 0 END AS tadad, Kala_entagal_amval_show.mab_v AS mablag_k,   entagal_amval1.sharh FROM            Kala_entagal_amval_show RIGHT OUTER JOIN     entagal_amval2 ON Kala_entagal_amval_show.sh_amval = entagal_amval2.IdAmval LEFT OUTER JOIN     hasab_moein ON entagal_amval2.salmali = hasab_moein.salmali AND entagal_amval2.CodeKTahvilgirande = hasab_moein.code1 AND     entagal_amval2.CodeMTahvilgirande = hasab_moein.code2 RIGHT OUTER JOIN     entagal_amval1 LEFT OUTER JOIN    hasab_moein AS hasab_moein_2 ON entagal_amval1.salmali = hasab_moein_2.salmali AND      entagal_amval1.CodeKMabda = hasab_moein_2.code1 AND entagal_amval1.CodeMMabda = hasab_moein_2.code2 LEFT OUTER JOIN    hasab_moein AS hasab_moein_1 ON entagal_amval1.salmali = hasab_moein_1.salmali AND    entagal_amval1.CodeKMagsad = hasab_moein_1.code1 AND entagal_amval1.CodeMMagsad = hasab_moein_1.code2 ON    entagal_amval2.Id = entagal_amval1.Id AND entagal_amval2.salmali = entagal_amval1.salmali
GO

CREATE VIEW [dbo].[g_anbar] AS SELECT        dbo.g_anbar1.salmali, dbo.g_anbar1.code_a, dbo.anbar.name, dbo.g_anbar1.code_g, dbo.g_anbar1.date, dbo.g_anbar2.r, dbo.g_anbar2.code_k, dbo.g_anbar2.code_g_k, dbo.g_anbar2.code_m_k,  dbo.kala.name2, dbo.g_anbar2.tadad, dbo.g_anbar2.mab_v, dbo.g_anbar1.sabt, dbo.kala.vahad, dbo.g_anbar1.falag, dbo.g_anbar2.mab_v * dbo.g_anbar2.tadad AS mab_k, dbo.g_anbar1.sum_k,   dbo.g_anbar1.sharh, dbo.g_anbar2.sh_darkhast, dbo.g_anbar2.sh_amval, dbo.g_anbar2.havale_moshatgim, dbo.g_anbar1.noe,  (SELECT        TOP (1) code_h     FROM            dbo.havale_a2   WHERE        (salmali = dbo.g_anbar2.salmali) AND (code_a = dbo.g_anbar2.code_a) AND (sh_gabz = dbo.g_anbar2.code_g) AND (code_k_k = dbo.g_anbar2.code_g_k) AND      (code_m_k = dbo.g_anbar2.code_m_k)) AS code_h FROM            dbo.anbar RIGHT OUTER JOIN  dbo.g_anbar1 LEFT OUTER JOIN  dbo.g_anbar2 ON dbo.g_anbar1.noe = dbo.g_anbar2.noe AND dbo.g_anbar1.salmali = dbo.g_anbar2.salmali AND dbo.g_anbar1.code_a = dbo.g_anbar2.code_a AND   dbo.g_anbar1.code_g = dbo.g_anbar2.code_g LEFT OUTER JOIN   dbo.kala ON dbo.g_anbar2.code_g_k = dbo.kala.code1 AND dbo.g_anbar2.code_m_k = dbo.kala.code2 AND dbo.g_anbar2.salmali = dbo.kala.salmali ON dbo.anbar.code = dbo.g_anbar2.code_a AND     dbo.anbar.salmali = dbo.g_anbar2.salmali WHERE        (dbo.anbar.name IS NOT NULL)
GO

CREATE VIEW [dbo].[sh_amval] AS SELECT        code_a, code_g, code_k, code_g_k, code_m_k, name2, sh_amval, 'g' AS noe, vahad, mab_v, date,salmali FROM            dbo.g_anbar WHERE        (noe = 'b') UNION SELECT        code_a, code, code_k, code_k_g, code_k_k, name_k, sh_amval, 'm' AS Expr1, vahad, mablag_v, date,salmali FROM            dbo.mojode_aval_dore_amval
GO

CREATE VIEW [dbo].[sh_amval_vahedha] AS SELECT        code_a, code_g, code_k, code_g_k, code_m_k, name2, sh_amval, 'g' AS noe, vahad, mab_v, date,salmali FROM            dbo.g_anbar WHERE        (noe = 'b') UNION SELECT        code_a, code, code_k, code_k_g, code_k_k, name_k, sh_amval, 'm' AS Expr1, vahad, mablag_v, date,salmali FROM            dbo.mojode_aval_dore_amval UNION SELECT        code_a, code, code_k, code_k_g, code_k_k, name_k, sh_amval, 'm' AS Expr1, vahad, mablag_v, date,salmali FROM            dbo.mojode_aval_dore_amval_vahedha
GO

-- The code ALTERs this view at start once it has added code_dy, code_gKh, rKh, salmaliKh; until then
-- those columns read NULL here.
CREATE VIEW [dbo].[havale_a] AS SELECT DISTINCT  dbo.havale_a1.salmali, dbo.havale_a1.code_h, dbo.havale_a1.code_a, dbo.havale_a1.date, dbo.havale_a1.sharh, dbo.havale_a1.falag, dbo.havale_a2.tadad, dbo.havale_a2.mab_v,  dbo.kala.name2 AS name_k, dbo.kala.vahad, dbo.havale_a2.tadad * dbo.havale_a2.mab_v AS mab_k, dbo.havale_a1.sabt, dbo.havale_a2.r, dbo.havale_a1.sum_k, dbo.havale_a1.sh_gabz,    dbo.havale_a2.sh_amval, dbo.havale_a2.code_k_m, dbo.havale_a2.code_m_m, dbo.havale_a2.code_k_t, dbo.hasab_moein.code_h AS code_h_m, dbo.hasab_moein.name2 AS name_m,   dbo.havale_a2.code_m_t, hasab_moein_1.code_h AS code_h_t, hasab_moein_1.name2 AS name_t, dbo.havale_a2.code_k_k, dbo.havale_a2.code_m_k, dbo.havale_a2.code_h_k, dbo.havale_a1.noe,     dbo.havale_a2.sh_gabz AS sh_gabz_r,     NULL AS [code_gKh],     NULL AS [rKh],     NULL AS [salmaliKh] , dbo.anbar.name AS name_a, NULL AS [code_dy]  FROM            dbo.hasab_moein RIGHT OUTER JOIN dbo.havale_a2 ON dbo.hasab_moein.salmali = dbo.havale_a2.salmali AND dbo.hasab_moein.code1 = dbo.havale_a2.code_k_m AND dbo.hasab_moein.code2 = dbo.havale_a2.code_m_m LEFT OUTER JOIN  dbo.hasab_moein AS hasab_moein_1 ON dbo.havale_a2.salmali = hasab_moein_1.salmali AND dbo.havale_a2.code_k_t = hasab_moein_1.code1 AND    dbo.havale_a2.code_m_t = hasab_moein_1.code2 RIGHT OUTER JOIN   dbo.havale_a1 LEFT OUTER JOIN  dbo.anbar ON dbo.havale_a1.salmali = dbo.anbar.salmali AND dbo.havale_a1.code_a = dbo.anbar.code ON dbo.havale_a2.noe = dbo.havale_a1.noe AND dbo.havale_a2.salmali = dbo.havale_a1.salmali AND     dbo.havale_a2.code_h = dbo.havale_a1.code_h AND dbo.havale_a2.code_a = dbo.havale_a1.code_a LEFT OUTER JOIN  dbo.kala ON dbo.havale_a2.salmali = dbo.kala.salmali AND dbo.havale_a2.code_k_k = dbo.kala.code1 AND dbo.havale_a2.code_m_k = dbo.kala.code2  WHERE        (dbo.havale_a2.r IS NOT NULL)
GO

CREATE VIEW [dbo].[kardaks_kala] AS SELECT        factor_kharid1.salmali, factor_kharid1.code_f, factor_kharid1.date, factor_kharid1.nagde, factor_kharid1.code_k, factor_kharid1.code_m, factor_kharid1.sharh,     factor_kharid1.darsad, factor_kharid1.tachphiph, factor_kharid1.sh_sanad, factor_kharid2.r, factor_kharid2.code_k AS Expr1, factor_kharid2.code_a, factor_kharid2.name_a,  factor_kharid2.tadad, factor_kharid2.mablag_vahad - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_vahad AS mablag_vahad,   factor_kharid2.mablag_kol - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_kol AS mablag_kol, factor_kharid2.name_k, factor_kharid2.vahad_k,      factor_kharid2.code_k_g, factor_kharid2.code_k_k, 3 AS Expr2, '' AS Expr3, '0' AS Expr4 FROM            factor_kharid1 INNER JOIN     factor_kharid2 ON factor_kharid1.salmali = factor_kharid2.salmali AND factor_kharid1.code_f = factor_kharid2.code_f UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, r, code_k, code_a, name_a, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 1 AS Expr2, '' AS Expr3,     '0' AS Expr4 FROM            mojode_aval_dore UNION SELECT        factor_b_forosh1.salmali, factor_b_forosh1.code_f_b_f, factor_b_forosh1.date, factor_b_forosh1.nagde, factor_b_forosh1.code_k, factor_b_forosh1.code_m, factor_b_forosh1.sharh,    factor_b_forosh1.darsad, factor_b_forosh1.tachphiph, factor_b_forosh1.sh_sanad, factor_b_forosh2.r, factor_b_forosh2.code_K AS Expr1, factor_b_forosh2.code_a,   factor_b_forosh2.name_a, factor_b_forosh2.tadad, factor_b_forosh2.bahay_tamam_shode, factor_b_forosh2.mablag_k, factor_b_forosh2.name_k, factor_b_forosh2.vahad,    factor_b_forosh2.code_k_g, factor_b_forosh2.code_k_k, 5 AS Expr2, factor_b_forosh2.code_f, '0' AS Expr3 FROM            factor_b_forosh1 INNER JOIN      factor_b_forosh2 ON factor_b_forosh1.code_f_b_f = factor_b_forosh2.code_f_b_f AND factor_b_forosh1.salmali = factor_b_forosh2.salmali UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS j, ' ' AS c, 0 AS d, 0 AS e, r, code_k, code_a2, name_a2, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 4 AS Expr4, '' AS Expr2,     '0' AS Expr3 FROM            entegal_anbar UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS j, ' ' AS c, 0 AS d, 0 AS e, r, code_k, code_a1, name_a1, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 8 AS Expr4, '' AS Expr2, '0' AS Expr3 FROM            entegal_anbar AS entegal_anbar_1 UNION SELECT        factor_forosh1.salmali, factor_forosh1.code_f_f, factor_forosh1.date, factor_forosh1.nagde, factor_forosh1.code1, factor_forosh1.code2, factor_forosh1.sharh,   factor_forosh1.darsad, factor_forosh1.tachphiph, factor_forosh1.sanad, factor_forosh2.r, factor_forosh2.code_k, factor_forosh2.code_a, factor_forosh2.name_a,    factor_forosh2.tadad, factor_forosh2.mablag_v, factor_forosh2.mablag_k, factor_forosh2.name_k, factor_forosh2.vahad, factor_forosh2.code_k_g, factor_forosh2.code_k_k,  6 AS Expr1, '' AS Expr2, factor_forosh2.bahay_tamshode FROM            factor_forosh1 INNER JOIN  factor_forosh2 ON factor_forosh1.salmali = factor_forosh2.salmali AND factor_forosh1.code_f_f = factor_forosh2.code_f_f UNION SELECT        factor_b_kharid1.salmali, factor_b_kharid1.code_f_b, factor_b_kharid1.date, factor_b_kharid1.nagde, factor_b_kharid1.code_k, factor_b_kharid1.code_m, factor_b_kharid1.sharh,     factor_b_kharid1.darsad, factor_b_kharid1.tachphiph, factor_b_kharid1.sh_sanad, factor_b_kharid2.r, factor_b_kharid2.code_k AS Expr1, factor_b_kharid2.code_a,    factor_b_kharid2.name_a, factor_b_kharid2.tadad, factor_b_kharid2.mablag_v, factor_b_kharid2.mablag_k, factor_b_kharid2.name_k, factor_b_kharid2.vahad,   factor_b_kharid2.code_k_g, factor_b_kharid2.code_k_k, 7 AS Expr2, '' AS Expr3, '0' AS Expr4 FROM            factor_b_kharid1 INNER JOIN factor_b_kharid2 ON factor_b_kharid1.salmali = factor_b_kharid2.salmali AND factor_b_kharid1.code_f_b = factor_b_kharid2.code_f_b UNION SELECT        TOP (100) PERCENT havala_masraf_dakhali1.salmali, havala_masraf_dakhali1.code_h, havala_masraf_dakhali1.date, 'false' AS Expr1, havala_masraf_dakhali1.code_k,   havala_masraf_dakhali1.code_m, havala_masraf_dakhali1.sharh, 0 AS a, 0 AS b, havala_masraf_dakhali1.sanad, havala_masraf_dakhali2.r, havala_masraf_dakhali2.code_k AS Expr2,    havala_masraf_dakhali2.code_a, havala_masraf_dakhali2.name_a, havala_masraf_dakhali2.tadad, havala_masraf_dakhali2.mablag_v, havala_masraf_dakhali2.mablag_k,   havala_masraf_dakhali2.name_k, havala_masraf_dakhali2.vahad, havala_masraf_dakhali2.code_k_g, havala_masraf_dakhali2.code_k_k, 9 AS Expr3, '' AS Expr4, '0' AS Expr5 FROM            havala_masraf_dakhali1 INNER JOIN    havala_masraf_dakhali2 ON havala_masraf_dakhali1.salmali = havala_masraf_dakhali2.salmali AND havala_masraf_dakhali1.code_h = havala_masraf_dakhali2.code_h UNION SELECT        salmali, code_g, date, 'false' AS Expr1, 0 AS Expr2, 0 AS Expr3, '' AS Expr4, 0 AS Expr6, 0 AS Expr11, 0 AS Expr9, r, code_k, code_a, name, tadad, mab_v AS Expr10, mab_k AS Expr12, name2, vahad,   code_g_k, code_m_k, 2 AS Expr5, '' AS Expr7, '0' AS Expr8 FROM            g_anbar WHERE        (noe = 'a') UNION SELECT        salmali, code_h, date, 'false' AS Expr1, code_k_m, code_m_m, sharh, 0 AS Expr2, 0 AS Expr3, 0 AS Expr4, r, code_h_k, code_a, name_a AS Expr5, tadad, mab_v, mab_k, name_k, vahad, code_k_k, code_m_k,  10 AS Expr6, '' AS Expr7, '0' AS Expr8 FROM            havale_a WHERE        (noe = 'a') UNION SELECT        salmali, code_g, date, 'false' AS Expr1, 0 AS Expr2, 0 AS Expr3, '' AS Expr4, 0 AS Expr6, 0 AS Expr11, 0 AS Expr12, r, code_k, code_a, name, tadad, 0 AS Expr10, 0 AS Expr9, name2, vahad, code_g_k,   code_m_k, 15 AS Expr5, '' AS Expr7, '0' AS Expr8 FROM            g_anbar_m UNION SELECT        salmali, code_h, date, 'false' AS Expr1, code_k_m, code_m_m, sharh, 0 AS Expr2, 0 AS Expr3, 0 AS Expr4, r, code_h_k, code_a, '' AS Expr5, tadad, 0 AS Expr9, 0 AS Expr10, name_k, vahad, code_k_k,   code_m_k, 16 AS Expr6, '' AS Expr7, '0' AS Expr8 FROM            havale_a_m UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, r, code_k, code_a, name_a, tadad, 0 AS Expr10, 0 AS Expr5, name_k, vahad, code_k_g, code_k_k, 17 AS Expr2, '' AS Expr3,    '0' AS Expr4 FROM            mojode_aval_dore_m
GO

-- The code ALTERs this view at start once it has added code_dy; until then
-- those columns read NULL here.
CREATE VIEW [dbo].[mojode_aval_dore_amval_vahedha_show] AS SELECT        mojode_aval_dore_amval_vahedha.salmali, mojode_aval_dore_amval_vahedha.code, mojode_aval_dore_amval_vahedha.date,        mojode_aval_dore_amval_vahedha.code_a, mojode_aval_dore_amval_vahedha.r, mojode_aval_dore_amval_vahedha.code_k,      mojode_aval_dore_amval_vahedha.name_k, mojode_aval_dore_amval_vahedha.vahad, mojode_aval_dore_amval_vahedha.tadad,      mojode_aval_dore_amval_vahedha.mablag_v, mojode_aval_dore_amval_vahedha.mablag_k, mojode_aval_dore_amval_vahedha.name_a,     mojode_aval_dore_amval_vahedha.sabt, mojode_aval_dore_amval_vahedha.falag, mojode_aval_dore_amval_vahedha.code_k_g,       mojode_aval_dore_amval_vahedha.code_k_k, mojode_aval_dore_amval_vahedha.sh_amval, mojode_aval_dore_amval_vahedha.code_k_m,      mojode_aval_dore_amval_vahedha.code_m_m, hasab_moein.name2 AS name_m, hasab_moein.code_h AS code_h_m,    mojode_aval_dore_amval_vahedha.code_k_t, mojode_aval_dore_amval_vahedha.code_m_t, hasab_moein_1.name2 AS name_t,    hasab_moein_1.code_h AS code_h_t, NULL AS [code_dy]  FROM            mojode_aval_dore_amval_vahedha LEFT OUTER JOIN   hasab_moein AS hasab_moein_1 ON mojode_aval_dore_amval_vahedha.salmali = hasab_moein_1.salmali AND    mojode_aval_dore_amval_vahedha.code_k_t = hasab_moein_1.code1 AND   mojode_aval_dore_amval_vahedha.code_m_t = hasab_moein_1.code2 LEFT OUTER JOIN  hasab_moein ON mojode_aval_dore_amval_vahedha.salmali = hasab_moein.salmali AND       mojode_aval_dore_amval_vahedha.code_k_m = hasab_moein.code1 AND     mojode_aval_dore_amval_vahedha.code_m_m = hasab_moein.code2
GO

-- The asset register (Form_gozarsh_amval's reports and the code's view daftar_amvalAsli read it):
-- each asset of an asset receipt, of the opening assets and of the opening assets of the units, with
-- its issue and its sale or scrapping, and each transfer between units (mojode 3, 1, 2, 4, 5), as
-- Form_main's function daftar_amvalfu gives it, over the one village this database holds.
CREATE VIEW [dbo].[daftar_amval] AS
SELECT g_anbar.salmali, g_anbar.code_a, g_anbar.name AS name_a, g_anbar.code_g, g_anbar.date AS date_g, g_anbar.code_k, g_anbar.code_g_k, g_anbar.code_m_k,
       g_anbar.name2 AS name_k, g_anbar.tadad AS tadad_g, g_anbar.mab_v AS mab_v_g, g_anbar.sh_darkhast, havale_a.code_h, havale_a.date AS date_h, havale_a.tadad AS tadad_h,
       havale_a.mab_v AS mab_v_h, 2 AS sath, havale_a.code_m_m, havale_a.name_m, havale_a.code_m_t, havale_a.name_t, g_anbar.sh_amval, g_anbar.noe, forosh_amval.code_f,
       forosh_amval.date_f, forosh_amval.sh_soratjalase, forosh_amval.mab, '3' AS mojode
FROM g_anbar LEFT OUTER JOIN havale_a ON g_anbar.sh_amval = havale_a.sh_amval LEFT OUTER JOIN forosh_amval ON g_anbar.sh_amval = forosh_amval.sh_amval
WHERE g_anbar.noe = 'b'
UNION
SELECT mojode_aval_dore_amval.salmali, mojode_aval_dore_amval.code_a, mojode_aval_dore_amval.name_a, mojode_aval_dore_amval.code, mojode_aval_dore_amval.date,
       mojode_aval_dore_amval.code_k, mojode_aval_dore_amval.code_k_g, mojode_aval_dore_amval.code_k_k, mojode_aval_dore_amval.name_k, mojode_aval_dore_amval.tadad,
       mojode_aval_dore_amval.mablag_v, 0, havale_a_1.code_h, havale_a_1.date, havale_a_1.tadad, havale_a_1.mab_v, 2, havale_a_1.code_m_m,
       havale_a_1.name_m, havale_a_1.code_m_t, havale_a_1.name_t, mojode_aval_dore_amval.sh_amval, 'b', forosh_amval_1.code_f, forosh_amval_1.date_f, forosh_amval_1.sh_soratjalase,
       forosh_amval_1.mab, '1'
FROM mojode_aval_dore_amval LEFT OUTER JOIN forosh_amval AS forosh_amval_1 ON forosh_amval_1.sh_amval = mojode_aval_dore_amval.sh_amval
     LEFT OUTER JOIN havale_a AS havale_a_1 ON mojode_aval_dore_amval.sh_amval = havale_a_1.sh_amval
UNION
SELECT v.salmali, v.code_a, v.name_a, 0, '', v.code_k, v.code_k_g, v.code_k_k, v.name_k, 0, 0, 0, v.code, v.date, v.tadad, v.mablag_v, 2, v.code_m_m, v.name_m,
       v.code_m_t, v.name_t, v.sh_amval, 'b', forosh_amval.code_f, forosh_amval.date_f, forosh_amval.sh_soratjalase, forosh_amval.mab, '2'
FROM mojode_aval_dore_amval_vahedha_show AS v LEFT OUTER JOIN forosh_amval ON v.sh_amval = forosh_amval.sh_amval
UNION
SELECT e.salmali, havale_a.code_a, havale_a.name_a, '0', '', e.code_h_k, e.code_k_k, e.code_m_k, e.name_k, '0', '0', 0, e.Id, e.Date, e.tadad, e.mab_v, '0',
       e.CodeMMagsad, e.name_h_Magdad, e.CodeMTahvilgirande, e.name_h_Tahvilgirande, e.IdAmval, 'b', '0', '', '', '0', '4'
FROM entagal_amval_show AS e INNER JOIN havale_a ON e.IdAmval = havale_a.sh_amval
UNION
SELECT e.salmali, u.code_a, u.name_a, '0', '', e.code_h_k, e.code_k_k, e.code_m_k, e.name_k, '0', '0', 0, e.Id, e.Date, e.tadad, e.mab_v, '0',
       e.CodeMMagsad, e.name_h_Magdad, e.CodeMTahvilgirande, e.name_h_Tahvilgirande, e.IdAmval, 'b', '0', '', '', '0', '5'
FROM entagal_amval_show AS e INNER JOIN mojode_aval_dore_amval_vahedha AS u ON e.IdAmval = u.sh_amval
GO

CREATE VIEW [dbo].[daftar_anbar]  AS  SELECT     g_anbar.salmali, g_anbar.code_a, g_anbar.name, g_anbar.code_g, isnull(g_anbar.date,'') AS date_g, g_anbar.code_k,       g_anbar.code_g_k, g_anbar.code_m_k, g_anbar.name2, g_anbar.tadad AS tadad_g, g_anbar.mab_v AS mab_v_g,      g_anbar.sh_darkhast, havale_a.code_h, isnull(havale_a.date,'') AS date_h, havale_a.tadad AS tadad_h, havale_a.mab_v AS mab_v_h,      2 AS sath, havale_a.code_m_m, havale_a.name_m, havale_a.code_m_t, havale_a.name_t, g_anbar.r, g_anbar.date  FROM         g_anbar INNER JOIN      havale_a ON g_anbar.salmali = havale_a.salmali AND g_anbar.code_a = havale_a.code_a AND       g_anbar.code_g = havale_a.sh_gabz_r AND g_anbar.noe = 'a' AND havale_a.noe = 'a' AND       g_anbar.tadad = havale_a.tadad AND g_anbar.code_g_k = havale_a.code_k_k AND       g_anbar.code_m_k = havale_a.code_m_k  UNION  SELECT     g_anbar_1.salmali, g_anbar_1.code_a, g_anbar_1.name AS name_a, g_anbar_1.code_g,isnull( g_anbar_1.date,'') AS date_g, g_anbar_1.code_k,       g_anbar_1.code_g_k, g_anbar_1.code_m_k, g_anbar_1.name2 AS name_k, g_anbar_1.tadad AS tadad_g, g_anbar_1.mab_v AS mab_v_g,      g_anbar_1.sh_darkhast, havale_a_1.code_h, isnull(havale_a_1.date,'') AS date_h, havale_a_1.tadad AS tadad_h, havale_a_1.mab_v AS mab_v_h, 1 AS sath,        havale_a_1.code_m_m, havale_a_1.name_m, havale_a_1.code_m_t, havale_a_1.name_t, g_anbar_1.r, g_anbar_1.date  FROM         g_anbar AS g_anbar_1 LEFT OUTER JOIN    havale_a AS havale_a_1 ON g_anbar_1.noe = havale_a_1.noe AND g_anbar_1.salmali = havale_a_1.salmali AND       g_anbar_1.code_a = havale_a_1.code_a AND g_anbar_1.code_g = havale_a_1.sh_gabz_r  WHERE     (havale_a_1.code_h IS NULL) AND (g_anbar_1.noe = 'a')  UNION  SELECT     havale_a_2.salmali, havale_a_2.code_a, havale_a_2.name_a, g_anbar_2.code_g, isnull(g_anbar_2.date,'') AS date_g, havale_a_2.code_h_k,             havale_a_2.code_k_k, havale_a_2.code_m_k, havale_a_2.name_k, g_anbar_2.tadad AS tadad_g, g_anbar_2.mab_v AS mab_v_g,             g_anbar_2.sh_darkhast, havale_a_2.code_h, isnull(havale_a_2.date,'') AS date_h, havale_a_2.tadad AS tadad_h, havale_a_2.mab_v AS mab_v_h, 3 AS sath,             havale_a_2.code_m_m, havale_a_2.name_m, havale_a_2.code_m_t, havale_a_2.name_t, havale_a_2.r, havale_a_2.date  FROM         g_anbar AS g_anbar_2 RIGHT OUTER JOIN      havale_a AS havale_a_2 ON g_anbar_2.noe = havale_a_2.noe AND g_anbar_2.salmali = havale_a_2.salmali AND       g_anbar_2.code_a = havale_a_2.code_a AND g_anbar_2.code_g = havale_a_2.sh_gabz_r   WHERE     (g_anbar_2.code_g IS NULL) AND (havale_a_2.noe = 'a')
GO

-- The code ALTERs this view at start once it has added code_g_k, code_m_k, noe; until then
-- those columns read NULL here.
CREATE VIEW [dbo].[forosh_amval_show] AS SELECT        forosh_amval.date_f, forosh_amval.sh_amval, forosh_amval.mab, forosh_amval.sh_soratjalase, forosh_amval.sharh, g_anbar.code_k, NULL AS [code_g_k], NULL AS [code_m_k],      g_anbar.name2, forosh_amval.code_f, g_anbar.vahad, g_anbar.code_a, g_anbar.name AS name_a, g_anbar.salmali, '0' AS code_k_m,'0' AS  code_m_m,'0' AS  code_k_t,'0' AS  code_m_t,NULL AS [noe]  FROM            forosh_amval INNER JOIN     g_anbar ON forosh_amval.sh_amval = g_anbar.sh_amval AND g_anbar.noe = 'b' UNION SELECT        forosh_amval_1.date_f, forosh_amval_1.sh_amval, forosh_amval_1.mab, forosh_amval_1.sh_soratjalase, forosh_amval_1.sharh, mojode_aval_dore_amval.code_k,    mojode_aval_dore_amval.code_k_g, mojode_aval_dore_amval.code_k_k, mojode_aval_dore_amval.name_k, forosh_amval_1.code_f, mojode_aval_dore_amval.vahad,    mojode_aval_dore_amval.code_a, mojode_aval_dore_amval.name_a, mojode_aval_dore_amval.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t,NULL AS [noe] FROM            forosh_amval AS forosh_amval_1 INNER JOIN      mojode_aval_dore_amval ON forosh_amval_1.sh_amval = mojode_aval_dore_amval.sh_amval UNION SELECT        forosh_amval_2.date_f, forosh_amval_2.sh_amval, forosh_amval_2.mab, forosh_amval_2.sh_soratjalase, forosh_amval_2.sharh, mojode_aval_dore_amval_vahedha_show.code_k,   mojode_aval_dore_amval_vahedha_show.code_k_g, mojode_aval_dore_amval_vahedha_show.code_k_k, mojode_aval_dore_amval_vahedha_show.name_k, forosh_amval_2.code_f,     mojode_aval_dore_amval_vahedha_show.vahad, mojode_aval_dore_amval_vahedha_show.code_a, mojode_aval_dore_amval_vahedha_show.name_a,      mojode_aval_dore_amval_vahedha_show.salmali, mojode_aval_dore_amval_vahedha_show.code_k_m, mojode_aval_dore_amval_vahedha_show.code_m_m,   mojode_aval_dore_amval_vahedha_show.code_k_t, mojode_aval_dore_amval_vahedha_show.code_m_t,NULL AS [noe] FROM            forosh_amval AS forosh_amval_2 INNER JOIN    mojode_aval_dore_amval_vahedha_show ON forosh_amval_2.sh_amval = mojode_aval_dore_amval_vahedha_show.sh_amval
GO

-- Receipts and payments whose accounting voucher holds their lines (sanad2 lines carry the document's
-- kind in noe_atf and its number in sh_atf, as the warehouse writes them): Form_gozaresh_dar_paya lists
-- the documents that name a voucher but are missing here.
CREATE VIEW [dbo].[chek_sabt_daryaft] AS
SELECT DISTINCT s.salmali, s.sh_atf AS code_d, s.code_s AS sanad FROM dbo.sanad2 AS s WHERE s.noe_atf = N'دريافت'
GO

CREATE VIEW [dbo].[chek_sabt_pardakht] AS
SELECT DISTINCT s.salmali, s.sh_atf AS code_p, s.code_s AS sanad FROM dbo.sanad2 AS s WHERE s.noe_atf = N'پرداخت'
GO
