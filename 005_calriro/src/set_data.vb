' Holds the program's session-wide state as shared fields and provides two kinds of helper.
' SetCodeBodje redefines two SQL Server views, budje_pishnahadi_daramad_show and
' budje_pishnahadi_hazinejari_show. It picks their filters and columns from set_narmafzar.NoeMali
' and the year in salmali, so salmali must be set before it runs. TestShow, TestSabt and
' TestDelete look up one menu and submenu in VorodAll for the user in code; when no row matches,
' they show an error box and return False. The id_salmali property stores nothing itself and
' forwards to Fensaro's set_data, so both modules read and write one fiscal year.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Windows.Forms
Imports Fensaro
Partial Public Class set_data
    Public Shared id_shercat As Integer
    Public Shared name_shercat As String
    Public Shared name_karbar As String
    Public Shared DatabaseName As String
    ''' <summary>
    ''' conmalistring starts as an empty string. conmali is one SqlConnection created when the
    ''' type's shared fields are initialized, and every caller shares it; this class only creates it
    ''' and never opens it or sets its connection string.
    ''' </summary>
    Public Shared conmalistring As String = ""
    Public Shared conmali As New SqlClient.SqlConnection
    Public Shared NameSalmali As String = ""
    ''' <summary>
    ''' The chosen fiscal year. The module's files that import Fensaro read it as Fensaro's
    ''' set_data.id_salmali, so both names hold the one value.
    ''' </summary>
    Public Shared Property id_salmali As Integer
        Get
            ' The getter and setter go straight to Fensaro.set_data.id_salmali with no backing
            ' field here, so a value written through either name is visible through the other at
            ' once.
            Return Fensaro.set_data.id_salmali
        End Get
        Set(ByVal value As Integer)
            Fensaro.set_data.id_salmali = value
        End Set
    End Property
    Public Shared date_roze As String
    Public Shared buffer As String
    ''' <summary>
    ''' code holds the user id that TestShow, TestSabt and TestDelete put into their VorodAll
    ''' lookup. It is also compared numerically with 110, so it must hold text that converts to a
    ''' number whenever those functions run.
    ''' </summary>
    Public Shared code As String
    Public Shared ramz As String
    Public Shared user_name As String
    Public Shared user_name_sys As String
    Public Shared user_pas As String
    Public Shared sting1 As String
    Public Shared code_a As String
    Public Shared code_sh As String
    Public Shared code_da As String
    Public Shared code_b As String
    Public Shared code_dy As String

    Public Shared moshakhasat As String
    Public Shared demo As Boolean
    Public Shared takkarbar As Boolean
    Public Shared NoeBarname As String
    Public Shared FrmName As String
    Public Shared dastachek As Boolean
    Public Shared Chdastachek As Boolean
    Public Shared code_g As String
    Public Shared code_k As String
    Public Shared code_m As String
    Public Shared code_t1 As String
    Public Shared code_t2 As String
    Public Shared code_v1 As String
    Public Shared code_v2 As String
    Public Shared code_h As String
    ''' <summary>
    ''' frm_show and salmali start at 0. salmali is separate from the id_salmali property, and
    ''' SetCodeBodje reads only salmali. Left at 0 with NoeMali not 3, it falls into the below-1399
    ''' branch.
    ''' </summary>
    Public Shared frm_show As Integer = 0
    Public Shared salmali As Integer = 0
    Public Shared name_h As String
    Public Shared name_v As String
    Public Shared code_v As String
    Public Shared code_m1 As String
    Public Shared code_m2 As String
    Public Shared code_m3 As String

    ''' <summary>
    ''' One DataTable is created at type initialization and shared by every caller, so filling or
    ''' clearing it in one place changes what all other readers see.
    ''' </summary>
    Public Shared dt_hasab_kol As New DataTable
    ''' <summary>
    ''' This form instance is built once, when set_data's shared fields are first initialized, and
    ''' the same object is handed to every caller that uses this field.
    ''' </summary>
    Public Shared SFrm_Tarif_Deh_a As New Form_Tarif_Deh
    Public Shared FlagKarbar As Integer = 0
    Public Shared AllowUpgradesDate As String = ""
    Public Shared DatePoshtibani As String = ""
    ''' <summary>
    ''' These location fields start as empty strings rather than Nothing, so string operations on
    ''' them before assignment work on "".
    ''' </summary>
    Public Shared name_shahr As String = ""
    Public Shared pish_shomare_shahr As String = ""
    Public Shared name_ostan As String = ""
    Public Shared code_keshvar As String = ""
    Public Shared code_ostan As String = ""
    Public Shared code_shahr As String = ""
    Public Shared code_s As String
    Public Shared date_s As String
    Public Shared date_p As String
    Public Shared DateSanad As String = ""
    Public Shared SabtagmieyeAmval As Boolean = False
    ''' <summary>
    ''' Qury, Qurybas and Shart have no initializer and stay Nothing until assigned; VB's &amp;
    ''' operator treats Nothing as an empty string when concatenating them.
    ''' </summary>
    Public Shared Qury As String
    Public Shared Qurybas As String
    Public Shared Shart As String
    ''' <summary>
    ''' All seven names on this line are String, because in VB a single As clause covers every name
    ''' in the list; each starts as Nothing.
    ''' </summary>
    Public Shared g, k, m, tf1, tf2, ch, nh As String
    Public Shared sa As String = ""
    ''' <summary>
    ''' Like dt_hasab_kol, this DataTable is a single shared instance created at type
    ''' initialization.
    ''' </summary>
    Public Shared dtab As New DataTable
    Public Shared NoeDeh As Integer = 0
    ''' <summary>
    ''' This form is also constructed once during type initialization and reused through this field.
    ''' </summary>
    Public Shared SFrm_salmali As New Form_salmali
    Public Shared code_bank As String = ""
    Public Shared name_bank As String = ""
    ''' <summary>
    ''' Issues ALTER VIEW statements through objDbfunctions.FunQry, so both views must already exist
    ''' in the database. Each branch keeps the same output column names, including the constant
    ''' g_fahal column '0', so code that reads the views does not depend on which branch ran. Every
    ''' view right-joins its budget table to serch_hasab on the same eleven key columns. Every
    ''' matching serch_hasab row appears even with no budget row, and its budget columns are then
    ''' NULL.
    ''' </summary>
    Public Shared Function SetCodeBodje() As Boolean
        ' The outer choice is NoeMali: for any value other than 3, revenue rows come from code_g
        ' '7' and expense rows from '8'; for 3, they come from '6' and '7'. Example: NoeMali 1
        ' with salmali 1398 takes the first branch, and NoeMali 1 with salmali 1400 takes the
        ' second.
        If set_narmafzar.NoeMali <> 3 Then
            ' Years below 1399 keep only rows with code_t2 > 0. From 1399 on, rows at higher
            ' levels are let in as well, with names and codes taken from the deepest level that is
            ' filled.
            If salmali < 1399 Then
                ' Revenue view for years before 1399: only code_g '7' rows with code_t2 > 0, and
                ' name_t2 and code_h_t2 come straight from serch_hasab. sum_mab_p_v_g adds the two
                ' mabna_baravord columns; under SQL rules it is NULL when either side is NULL, for
                ' example on an account that has no budget row.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS " +
                                     "SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, " +
                                     "serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, " +
                                     "serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, " +
                                     "budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          " +
                                     "budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, " +
                                     "budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + " +
                                     "budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         " +
                                     "budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem," +
                                     " budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k," +
                                     " serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     " +
                                     "FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN " +
                                     "     serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND " +
                                     "     budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND " +
                                     "      budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND" +
                                     "     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND" +
                                     "     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND " +
                                     "          budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                ' Expense view for years before 1399: code_g '8', code_k 1 or 2, code_t2 > 0. The
                ' view renames code_h_t2 to code_h, and later branches keep that same name.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS " +
                                        "SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, " +
                                        "serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, " +
                                        "serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, " +
                                        "budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         " +
                                        "budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, " +
                                        "budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       " +
                                        "budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, " +
                                        "budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, " +
                                        "serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t " +
                                        "FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     " +
                                        "serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = " +
                                        "serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = " +
                                        "serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = " +
                                        "serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = " +
                                        "serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = " +
                                        "serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') " +
                                        "AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
            Else
                ' Revenue view from 1399 on: code_k 1 rows still need code_t2 > 0, while code_k >
                ' 1 rows are taken at code_t level (code_t2 = 0, code_t > 0). For those rows the
                ' CASE fills name_t2 and code_h_t2 from name_t and code_ht. Example: code_k 2,
                ' code_t 4, code_t2 0 is listed under name_t; code_k 1, code_t2 0 is left out.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS " +
                                       "SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, " +
                                       "case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then  " +
                                       "     serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, " +
                                       "serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, " +
                                       "budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          " +
                                       "budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, " +
                                       "budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + " +
                                       "budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         " +
                                       "budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem," +
                                       " budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k," +
                                       " serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     " +
                                       "FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN " +
                                       "     serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND " +
                                       "     budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND " +
                                       "      budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND" +
                                       "     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND" +
                                       "     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND " +
                                       "          budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)
                ' Expense view from 1399 on: each code_k sets the depth at which rows are taken.
                ' Level 1 needs code_t2 > 0, level 2 needs code_t > 0 and level 3 needs code_m >
                ' 0. The nested CASE takes name and code from t2, else t, else m. Example: code_k
                ' 3, code_m 4, code_t 0, code_t2 0 gives name_t2 = name_m and code_h = code_hm.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS " +
                                        "SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, " +
                                        "serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    " +
                                        "case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    " +
                                        " case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, " +
                                        "serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, " +
                                        "budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         " +
                                        "budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, " +
                                        "budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       " +
                                        "budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, " +
                                        "budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, " +
                                        "serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t " +
                                        "FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     " +
                                        "serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = " +
                                        "serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = " +
                                        "serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = " +
                                        "serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = " +
                                        "serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = " +
                                        "serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') " +
                                        "AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
            End If
        Else
            ' For NoeMali 3, this revenue view has the pre-1399 shape but filters code_g '6'; it
            ' applies to every year of this NoeMali before the block below runs.
            objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS " +
                                       "SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, " +
                                       "serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, " +
                                       "serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, " +
                                       "budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          " +
                                       "budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, " +
                                       "budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + " +
                                       "budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         " +
                                       "budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem," +
                                       " budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k," +
                                       " serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     " +
                                       "FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN " +
                                       "     serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND " +
                                       "     budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND " +
                                       "      budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND" +
                                       "     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND" +
                                       "     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND " +
                                       "          budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
            ' For NoeMali 3, this expense view matches the pre-1399 expense shape but filters
            ' code_g '7' instead of '8'.
            objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS " +
                                        "SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, " +
                                        "serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, " +
                                        "serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, " +
                                        "budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         " +
                                        "budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, " +
                                        "budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       " +
                                        "budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, " +
                                        "budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, " +
                                        "serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t " +
                                        "FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     " +
                                        "serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = " +
                                        "serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = " +
                                        "serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = " +
                                        "serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = " +
                                        "serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = " +
                                        "serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') " +
                                        "AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
        End If
        ' This block runs after the Else branch above has already altered both views for NoeMali
        ' 3, so from 1402 on each view is altered twice and this second definition is the one that
        ' remains. Moving this block before the If would let the older definitions overwrite it.
        ' Example: salmali 1401 keeps the code_g '6' and '7' views; salmali 1402 ends with the
        ' views filtered by CodeGDaramad and CodeGHazine.
        If set_narmafzar.NoeMali = 3 And salmali >= 1402 Then
            ' Same shape as the 1399+ revenue view, but code_g comes from CodeGDaramad, converted
            ' with CStr and with each single quote doubled so the value stays inside the SQL
            ' literal.
            objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS " +
                                       "SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, " +
                                       "case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then  " +
                                       "     serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, " +
                                       "serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, " +
                                       "budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          " +
                                       "budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, " +
                                       "budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + " +
                                       "budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         " +
                                       "budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem," +
                                       " budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k," +
                                       " serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     " +
                                       "FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN " +
                                       "     serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND " +
                                       "     budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND " +
                                       "      budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND" +
                                       "     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND" +
                                       "     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND " +
                                       "          budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '" & Replace(CStr(CodeGDaramad), "'", "''") & "') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)
            ' Same shape as the 1399+ expense view, with code_g taken from CodeGHazine in the same
            ' quoted way.
            objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS " +
                                        "SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, " +
                                        "serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    " +
                                        "case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    " +
                                        " case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, " +
                                        "serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, " +
                                        "budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         " +
                                        "budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, " +
                                        "budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       " +
                                        "budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, " +
                                        "budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, " +
                                        "serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t " +
                                        "FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     " +
                                        "serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = " +
                                        "serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = " +
                                        "serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = " +
                                        "serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = " +
                                        "serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = " +
                                        "serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '" & Replace(CStr(CodeGHazine), "'", "''") & "') " +
                                        "AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
        End If
        ' The results of the FunQry calls are discarded, so True here says nothing about whether
        ' any ALTER VIEW succeeded.
        Return True
    End Function

    ''' <summary>
    ''' Returns True unless the view-permission check runs and finds no matching row. The result is
    ''' preset by assigning to the function name, so falling off the end returns True.
    ''' </summary>
    Public Shared Function TestShow(ByVal Menu As String, ByVal ZirMenu As String) As Boolean
        TestShow = True
        ' The check is skipped, and access granted, when DastrasiKarbaranJadid is False or the
        ' user code is 110. Because VB's And does not short-circuit, code is still compared with
        ' 110 when the flag is False.
        If DastrasiKarbaranJadid = True And code <> 110 Then
            Dim dt1 As New DataTable
            ' Every value is put into the SQL with single quotes doubled. The N prefix makes the
            ' Persian literals and menu names Unicode, so they compare correctly with nvarchar
            ' columns in the system database read by FunQry_sys.
            dt1 = objDbfunctions.FunQry_sys(" select IdKarbar  from VorodAll  where  Sys=N'حسابداری'  and  IdKarbar='" & Replace(code, "'", "''") & "' and Menu=N'" + Replace(Menu, "'", "''") + "'  and " +
                                            "ZirMenu=N'" + Replace(ZirMenu, "'", "''") + "'  and Noe=N'مشاهده'  ", ClsFunction.DataType.DataTable)
            ' Any one matching row is enough to grant access; only zero rows produce the
            ' right-aligned error box and a False result.
            If dt1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "برای کاربر فوق امکان مشاهده  تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Same lookup and result rules as TestShow, differing only in the Noe value checked and the
    ''' message shown when no row matches.
    ''' </summary>
    Public Shared Function TestSabt(ByVal Menu As String, ByVal ZirMenu As String) As Boolean
        TestSabt = True
        ' The same bypass applies: a False DastrasiKarbaranJadid or user code 110 returns True
        ' with no query.
        If DastrasiKarbaranJadid = True And code <> 110 Then
            Dim dt1 As New DataTable
            dt1 = objDbfunctions.FunQry_sys(" select IdKarbar  from VorodAll  where  Sys=N'حسابداری'  and  IdKarbar='" & Replace(code, "'", "''") & "' and Menu=N'" + Replace(Menu, "'", "''") + "'  and " +
                                            "ZirMenu=N'" + Replace(ZirMenu, "'", "''") + "'  and Noe=N'ثبت'  ", ClsFunction.DataType.DataTable)
            ' An empty result shows the error box and returns False; any returned row lets the
            ' preset True stand.
            If dt1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "برای کاربر فوق امکان ثبت  تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Same lookup and result rules as TestShow and TestSabt, using this function's own Noe literal
    ''' and message.
    ''' </summary>
    Public Shared Function TestDelete(ByVal Menu As String, ByVal ZirMenu As String) As Boolean
        TestDelete = True
        If DastrasiKarbaranJadid = True And code <> 110 Then
            Dim dt1 As New DataTable
            dt1 = objDbfunctions.FunQry_sys(" select IdKarbar  from VorodAll  where  Sys=N'حسابداری'  and  IdKarbar='" & Replace(code, "'", "''") & "' and Menu=N'" + Replace(Menu, "'", "''") + "'  and " +
                                            "ZirMenu=N'" + Replace(ZirMenu, "'", "''") + "'  and Noe=N'خذف'  ", ClsFunction.DataType.DataTable)
            ' No matching VorodAll row means the caller gets False after the message box is
            ' closed.
            If dt1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "برای کاربر فوق امکان حذف  تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return False
            End If
        End If
    End Function

End Class
