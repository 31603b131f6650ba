' Prepares a budget report form when it loads. It reads a scale factor for figures from sal_mali
' and redefines several SQL Server views from literal SQL text passed to objDbfunctions.FunQry. It
' also rebuilds the item list of c2 according to set_narmafzar.NoeMali and the year in
' set_data.salmali. Because the views are altered in the database rather than held by the form,
' every opening of the form rewrites them for all users. The steps run in a fixed order: scale
' factor first, then the merged view, then the list, then the year-specific views.
Imports CrysRepClass
Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.GridEX
Imports Janus
Imports System.Data
Imports System.Data.SqlClient

Imports Microsoft.Office.Interop
Imports System
Partial Public Class Form_Budget_Rep


    ''' <summary>
    ''' Handles the form's Load event. Apart from the item count of c2, nothing on the form is read;
    ''' the outcome depends only on the shared set_data and set_narmafzar values and on the database
    ''' rows they select. So reopening the form with the same settings repeats the same view
    ''' definitions.
    ''' </summary>
    Private Sub Form_Budget_Rep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default of 1 survives when the lookup below finds no row, or when the stored setting
        ' is anything other than 0, 1 or 2.
        TagsimArgamBodje = 1
        Dim dt_melion As New DataTable
        ' Reads the scale setting of the sal_mali row matching the year id and the five code
        ' values held in set_data. Each value is concatenated into the SQL text between single
        ' quotes.
        dt_melion = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' If several rows match, only the first is consulted; with no row the factor stays 1.
        If dt_melion.Rows.Count > 0 Then
            ' Val turns the cell text into a number. Text that does not start with a number gives
            ' 0, and a null cell turns into empty text, which also gives 0. Both therefore map to
            ' factor 1, like an explicit 0.
            If Val(dt_melion.Rows(0).Item(0).ToString) = 0 Then TagsimArgamBodje = 1
            ' A stored 1 gives 0.001 and a stored 2 gives 1000. These are separate Ifs rather than
            ' ElseIf, but since the tested values exclude each other at most one assignment takes
            ' effect.
            If Val(dt_melion.Rows(0).Item(0).ToString) = 1 Then TagsimArgamBodje = 1 / 1000
            If Val(dt_melion.Rows(0).Item(0).ToString) = 2 Then TagsimArgamBodje = 1000
        End If

        ' Rewrites budje_baravard_eatabarat_jari_show as a FULL OUTER JOIN of its _edari and
        ' _rostaye views on code_t2, code_g, code_m, code_t, salmali, code_a, code_sh, code_b,
        ' code_da and code_dy, so a row found on only one side still appears. Each CASE takes the
        ' key or name from _edari when it is not null, otherwise from _rostaye. The amount columns
        ' stay null for the side that lacks the row. Example: a code_t2 present only in _rostaye
        ' yields one row with its keys and null mab_*_e values. ALTER VIEW requires the view to
        ' exist already.
        objDbfunctions.FunQry(" ALTER VIEW [dbo].[budje_baravard_eatabarat_jari_show] AS SELECT DISTINCT             CASE WHEN budje_baravard_eatabarat_jari_show_edari.salmali IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.salmali ELSE budje_baravard_eatabarat_jari_show_rostaye.salmali END AS salmali,          CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_a IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_a ELSE budje_baravard_eatabarat_jari_show_rostaye.code_a END AS code_a,     CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_sh IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_sh ELSE budje_baravard_eatabarat_jari_show_rostaye.code_sh END AS code_sh,    CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_b IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_b ELSE budje_baravard_eatabarat_jari_show_rostaye.code_b END AS code_b,        CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_da IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_da ELSE budje_baravard_eatabarat_jari_show_rostaye.code_da END AS code_da,         CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_dy IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_dy ELSE budje_baravard_eatabarat_jari_show_rostaye.code_dy END AS code_dy,           CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_g IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_g ELSE budje_baravard_eatabarat_jari_show_rostaye.code_g END AS code_g,            CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_m IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_m ELSE budje_baravard_eatabarat_jari_show_rostaye.code_m END AS code_m,           CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_t IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_t ELSE budje_baravard_eatabarat_jari_show_rostaye.code_t END AS code_t,      CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_hm IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_hm ELSE budje_baravard_eatabarat_jari_show_rostaye.code_hm END AS code_hm,       CASE WHEN budje_baravard_eatabarat_jari_show_edari.name_m IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.name_m ELSE budje_baravard_eatabarat_jari_show_rostaye.name_m END AS name_m,       CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_ht IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.code_ht ELSE budje_baravard_eatabarat_jari_show_rostaye.code_ht END AS code_ht,     CASE WHEN budje_baravard_eatabarat_jari_show_edari.name_t IS NOT NULL THEN budje_baravard_eatabarat_jari_show_edari.name_t ELSE budje_baravard_eatabarat_jari_show_rostaye.name_t END AS name_t,        dbo.budje_baravard_eatabarat_jari_show_edari.mab_pishnadi_e, dbo.budje_baravard_eatabarat_jari_show_edari.mab_mosavab_e, dbo.budje_baravard_eatabarat_jari_show_edari.mab_motamem_p_e,    dbo.budje_baravard_eatabarat_jari_show_edari.mab_motamem_e, dbo.budje_baravard_eatabarat_jari_show_rostaye.mab_pishnadi_r, dbo.budje_baravard_eatabarat_jari_show_rostaye.mab_mosavab_r,     dbo.budje_baravard_eatabarat_jari_show_rostaye.mab_motamem_p_r, dbo.budje_baravard_eatabarat_jari_show_rostaye.mab_motamem_r, CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_t2 IS NOT NULL     THEN budje_baravard_eatabarat_jari_show_edari.code_t2 ELSE budje_baravard_eatabarat_jari_show_rostaye.code_t2 END AS code_t2 FROM            dbo.budje_baravard_eatabarat_jari_show_edari FULL OUTER JOIN    dbo.budje_baravard_eatabarat_jari_show_rostaye ON dbo.budje_baravard_eatabarat_jari_show_edari.code_t2 = dbo.budje_baravard_eatabarat_jari_show_rostaye.code_t2 AND           dbo.budje_baravard_eatabarat_jari_show_edari.code_g = dbo.budje_baravard_eatabarat_jari_show_rostaye.code_g AND       dbo.budje_baravard_eatabarat_jari_show_edari.code_m = dbo.budje_baravard_eatabarat_jari_show_rostaye.code_m AND           dbo.budje_baravard_eatabarat_jari_show_edari.code_t = dbo.budje_baravard_eatabarat_jari_show_rostaye.code_t AND      dbo.budje_baravard_eatabarat_jari_show_edari.salmali = dbo.budje_baravard_eatabarat_jari_show_rostaye.salmali AND         dbo.budje_baravard_eatabarat_jari_show_edari.code_a = dbo.budje_baravard_eatabarat_jari_show_rostaye.code_a AND           dbo.budje_baravard_eatabarat_jari_show_edari.code_sh = dbo.budje_baravard_eatabarat_jari_show_rostaye.code_sh AND       dbo.budje_baravard_eatabarat_jari_show_edari.code_b = dbo.budje_baravard_eatabarat_jari_show_rostaye.code_b AND        dbo.budje_baravard_eatabarat_jari_show_edari.code_da = dbo.budje_baravard_eatabarat_jari_show_rostaye.code_da AND      dbo.budje_baravard_eatabarat_jari_show_edari.code_dy = dbo.budje_baravard_eatabarat_jari_show_rostaye.code_dy   ", ClsFunction.DataType.DataTable)
        ' With NoeMali 5 the list of c2 is replaced by exactly three entries numbered 1- to 3-.
        ' LabelX2, t1 and t2 are hidden and ToolStripButton3 is shown. Any other NoeMali hides
        ' ToolStripButton3.
        If set_narmafzar.NoeMali = 5 Then


            ' Clearing first drops whatever entries the list held, leaving only the three added
            ' below. The NoeMali 3 blocks further down index up to 6, but they cannot run in this
            ' branch, so this shorter list is never indexed past its end.
            Me.c2.Items.Clear()
            Me.c2.Items.Add("1- خلاصه کل بودجه و تعادل درآمدها و هزینه ها  ")

            Me.c2.Items.Add("2- درآمدها و منابع تامین اعتبار  ")
            Me.c2.Items.Add("3- برآورد هزینه ها  ")
            Me.LabelX2.Visible = False
            Me.ToolStripButton3.Visible = True
            Me.t1.Visible = False
            Me.t2.Visible = False
        Else
            Me.ToolStripButton3.Visible = False
        End If
        ' The count guard appends the 9- entry only while fewer than nine items are present, so it
        ' is not added again once the list has nine. The year tested is set_data.salmali, not the
        ' id_salmali used in the lookup above.
        If set_narmafzar.NoeMali = 3 And set_data.salmali >= 1402 And Me.c2.Items.Count < 9 Then
            Me.c2.Items.Add("9- طبقه بندی عملیاتی ")

        End If
        ' For 1402 or later, entries 1 and 3 to 6 are set to empty text instead of being removed,
        ' so every later entry keeps its index, including one just appended. The list must already
        ' hold at least seven items, or assigning Items(6) throws ArgumentOutOfRangeException.
        ' Only entry 2 gets new text.
        If set_narmafzar.NoeMali = 3 And set_data.salmali >= 1402 Then
            Me.c2.Items(2) = "3- طبقه بندی اقتصادی"
            Me.c2.Items(3) = ""
            Me.c2.Items(1) = ""

            Me.c2.Items(4) = ""
            Me.c2.Items(5) = ""
            Me.c2.Items(6) = ""
        End If
        ' This branch writes text back into entries 1, 2 and 4 to 6 and blanks only entry 3.
        ' Together with the 1402 test above, every year is covered, so under NoeMali 3 exactly one
        ' of the two rewrites runs, and the 9- entry is never added for these years.
        If set_narmafzar.NoeMali = 3 And set_data.salmali <= 1401 Then
            Me.c2.Items(2) = "3- وظیفه خدمات اداری "
            Me.c2.Items(3) = ""
            Me.c2.Items(1) = "2- جدول تعیین سهم اعتبارات جاری و عمرانی از درآمدها و منابع تامین اعتبار"

            Me.c2.Items(4) = "5- برآورد مجموع اعتبارات جاری"
            Me.c2.Items(5) = "6- برآورد اعتبار اجرای پروژه ها ، طرح ها و برنامه های وظیفه عمران "
            Me.c2.Items(6) = "7- فرم مشخصات پروژه ها"
        End If


        c1.SelectedIndex = 0


        ' The rest redefines budje_pishnahadi_daramad_show and budje_pishnahadi_hazinejari_show
        ' over serch_hasab, with four variants chosen by NoeMali and year. For NoeMali other than
        ' 3 the split year is 1399 and the filters use code_g '7' and '8'. For NoeMali 3 the split
        ' is 1402 and they use '6' and '7'. Every variant keeps the same output column names in
        ' the same order, so readers of the views see one shape whichever definition is active.
        If set_narmafzar.NoeMali <> 3 Then
            ' In the earlier years both views list only rows at the code_t2 level. In later years
            ' they also take rows whose code_t2 is 0 and label them from a higher level.
            If set_data.salmali < 1399 Then
                ' serch_hasab is the preserved side of a RIGHT OUTER JOIN on eleven key columns.
                ' Each serch_hasab row passing the WHERE appears once per matching budget row, or
                ' once with null amounts when none matches. sum_mab_p_v_g is added in SQL, so it
                ' is null if either part is null: 300 and null give null, not 300.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                ' Uses the same join pattern on the same eleven keys with
                ' budje_pishnahadi_hazinejari, limited to code_g '8', code_k 1 or 2, and code_t2
                ' above 0. code_h_t2 is exposed as code_h, and g_fahal is the constant text '0' on
                ' every row.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
            Else

                ' This variant keeps code_k 1 rows only when code_t2 is above 0, and code_k above
                ' 1 rows only when code_t2 is 0 and code_t is above 0. name_t2 and code_h_t2 fall
                ' back to name_t and code_ht when code_t2 is not positive. Example: code_k 2,
                ' code_t 5, code_t2 0 is kept and labelled with name_t. code_k 1 with code_t2 0 is
                ' dropped, and so is code_k 2 with code_t2 3.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)

                ' One level is picked per code_k: code_k 1 needs code_t2 above 0, code_k 2 needs
                ' code_t above 0, code_k 3 needs code_m above 0, and any other code_k is excluded.
                ' The nested CASE labels each row from the first positive level among t2, t and m.
                ' Example: code_k 3 with code_m 4 and code_t and code_t2 both 0 yields name_m and
                ' code_hm, while a code_k 2 row with code_t2 6 takes name_t2 and code_h_t2.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)

            End If
        Else
            ' For NoeMali 3 the split year is 1402, the same boundary used for the list rewrite
            ' above.
            If set_data.salmali < 1402 Then
                ' Same definition as the earlier-year daramad view of the other branch, except
                ' that code_g is '6'.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                ' Same as the earlier-year hazinejari view of the other branch, except that code_g
                ' is '7'. Both filters in this branch sit one code_g value below those used for
                ' other NoeMali settings.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
            Else

                ' Same fallback labels and row selection as the later-year daramad view of the
                ' other branch, with code_g '6'.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '6') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)

                ' Same three-level selection and labels as the later-year hazinejari view of the
                ' other branch, with code_g '7'. These statements only change view definitions,
                ' and the value FunQry returns is not used.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)

            End If
        End If


    End Sub


End Class
