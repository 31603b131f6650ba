' Sets up a WinForms budget form whose Load handler first rewrites two SQL views, then normalises
' the funding-source text in the budje_pishnahadi_hazineomrani_manabetamin table, and finally sets
' captions and state according to noe_form. The view definitions depend on set_narmafzar.NoeMali
' and, when NoeMali is not 3, also on set_data.salmali. That gives three variants: the
' 1399-and-later variant adds rows at coarser account levels, with fallback names and codes. The
' Load handler leaves the form-level values noe_filde and date_form set for the chosen mode.
' reset_k returns the entry controls to a blank state and the first tab. Option Compare Text makes
' the noe_form string tests below case-insensitive.
Option Compare Text
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every load, so both views are altered each time the form opens. ALTER VIEW only
    ''' succeeds if budje_pishnahadi_daramad_show and budje_pishnahadi_hazinejari_show already exist
    ''' in the database. The order is views, then label updates, then mode captions; the view and
    ''' label steps do not read noe_form, so they run the same way in every mode.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Hazine_Omrani_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Picks one of three view layouts. NoeMali not 3 with salmali below 1399 uses the first
        ' pair. NoeMali not 3 with salmali 1399 or later uses the second pair. NoeMali 3 uses the
        ' last pair whatever the year. For example, NoeMali = 1 and salmali = 1400 takes the
        ' second pair.
        If set_narmafzar.NoeMali <> 3 Then
            ' The year test only matters outside NoeMali 3; that branch ignores salmali entirely.
            If set_data.salmali < 1399 Then
                ' The RIGHT OUTER JOIN keeps every serch_hasab row with code_g '7' and code_t2
                ' above zero, even when no budje_pishnahadi_daramad row exists for it. In that
                ' case all budget columns come back NULL. The join matches on all eleven key
                ' columns, from salmali through code_dy, so a budget row missing any one key value
                ' never attaches. sum_mab_p_v_g adds two columns in SQL, so it is NULL when either
                ' side is NULL.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2, " & _
                   "       serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,   " & _
                    " budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,   " & _
                       "       budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,   " & _
                        "       budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,  " & _
                        "       budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p, " & _
                       "       budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " & _
                      "       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5    " & _
                  "       FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN     " & _
                   "       serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND     " & _
                   "       budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND      " & _
                  "       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND    " & _
                   "       budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND    " & _
                   "       budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND         " & _
                   "       budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                ' Same right-join pattern for budje_pishnahadi_hazinejari, limited to code_g '8'
                ' and code_k 1 or 2 with code_t2 above zero. code_h_t2 is exposed as code_h, and
                ' g_fahal is the constant string '0' on every row rather than a stored value.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   " & _
                       "       serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,    " & _
                     "        budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,     " & _
                    "        budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,    " & _
                   "       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,     " & _
                  "        budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " & _
                  "       serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN    " & _
                 "        serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND     " & _
                "        budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND       " & _
                 "       budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND    " & _
               "        budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND   " & _
                "        budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND     " & _
             "           budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR    " & _
                   "    serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
            Else
                ' From 1399 on, two kinds of serch_hasab rows qualify. One is code_k = 1 with
                ' code_t2 above zero; the other is code_k above 1 with code_t2 = 0 and code_t
                ' above zero. The CASE expressions fill name_t2 and code_h_t2 from name_t and
                ' code_ht when code_t2 is not positive, so both kinds expose the same column
                ' names. Example: code_k = 2, code_t = 3, code_t2 = 0 is included, with name_t2
                ' taken from name_t.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,  " & _
                   "    case when  serch_hasab.code_t2>0 then   " & _
                  "     serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,   " & _
                    " budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,   " & _
                       "       budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,   " & _
                        "       budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,  " & _
                        "       budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p, " & _
                       "       budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " & _
                      "       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5    " & _
                  "       FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN     " & _
                   "       serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND     " & _
                   "       budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND      " & _
                  "       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND    " & _
                   "       budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND    " & _
                   "       budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND         " & _
                   "       budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)

                ' Three levels qualify here. code_k = 1 needs code_t2 above zero, code_k = 2 needs
                ' code_t above zero, and code_k = 3 needs code_m above zero. The name and code
                ' fall back from t2 to t to m, and the CASE tests code_t2 first whatever code_k
                ' is. Example: code_k = 3, code_m = 5, code_t = 0, code_t2 = 0 gives name_t2 =
                ' name_m and code_h = code_hm.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,  " & _
                    "    case when  serch_hasab.code_t2>0 then   " & _
                   "     serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,    " & _
                      "        budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,     " & _
                     "        budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,    " & _
                    "       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,     " & _
                   "        budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " & _
                   "       serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN    " & _
                  "        serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND     " & _
                 "        budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND       " & _
                  "       budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND    " & _
                "        budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND   " & _
                 "        budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND     " & _
              "           budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
            End If
        Else
            ' For NoeMali 3 the revenue view filters on code_g '6' instead of '7'. Otherwise it
            ' matches the pre-1399 layout: only rows with code_t2 above zero, and no fallback
            ' columns.
            objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2, " & _
                   "       serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,   " & _
                    " budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,   " & _
                       "       budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,   " & _
                        "       budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,  " & _
                        "       budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p, " & _
                       "       budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " & _
                      "       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5    " & _
                  "       FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN     " & _
                   "       serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND     " & _
                   "       budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND      " & _
                  "       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND    " & _
                   "       budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND    " & _
                   "       budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND         " & _
                   "       budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)

            ' For NoeMali 3 the current-cost view reads code_g '7' instead of '8', with the same
            ' code_k 1 or 2 and code_t2 filter as the pre-1399 layout.
            objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   " & _
                       "       serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,    " & _
                     "        budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,     " & _
                    "        budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,    " & _
                   "       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,     " & _
                  "        budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " & _
                  "       serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN    " & _
                 "        serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND     " & _
                "        budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND       " & _
                 "       budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND    " & _
               "        budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND   " & _
                "        budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND     " & _
             "           budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_k = 1 OR    " & _
                   "    serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)

        End If
        ' For NoeMali 3, the first cm1 item and the stored source labels are set to the same fixed
        ' text, so saved rows agree with what the combo box offers. The NoeMali 1 block below does
        ' the same with its own text. Any other NoeMali value leaves both the combo item and the
        ' table untouched.
        If set_narmafzar.NoeMali = 3 Then

            cm1.Items.Item(0) = "درآمدهاي دهياري"
            ' Each of the four source columns, pi_, ms_, mt_ and p_mt_, is rewritten separately.
            ' These match the noe_filde prefixes set further down. The LIKE pattern has % on both
            ' sides, so any value containing the word is overwritten. The replacement text itself
            ' contains that word, so repeating the update on later loads changes nothing further.
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set pi_manbae_tamin='درآمدهاي دهياري' where pi_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set ms_manbae_tamin='درآمدهاي دهياري' where ms_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set mt_manbae_tamin='درآمدهاي دهياري' where mt_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set p_mt_manbae_tamin='درآمدهاي دهياري' where p_mt_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)

        End If

        ' Same normalisation as the NoeMali 3 block, with a different fixed label written to cm1
        ' item 0 and to all four source columns.
        If set_narmafzar.NoeMali = 1 Then

            cm1.Items.Item(0) = "درآمدهاي شهرداري"
            ' As above, the four updates touch every row matching the pattern, with no filter on
            ' salmali or any other key.
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set pi_manbae_tamin='درآمدهاي شهرداري' where pi_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set ms_manbae_tamin='درآمدهاي شهرداري' where ms_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set mt_manbae_tamin='درآمدهاي شهرداري' where mt_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set p_mt_manbae_tamin='درآمدهاي شهرداري' where p_mt_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)

        End If
        ' The four noe_form checks are independent If blocks, and at most one can match. A
        ' noe_form value matching none of them leaves the menu captions, the title, date_form and
        ' noe_filde as they were. Because of Option Compare Text, "budget_pishnahadi" in any
        ' letter case also matches.
        If noe_form = "Budget_Pishnahadi" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "پیش بینی درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "برآورد هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "ثبت بودجه پیشنهادی"
            ' date_form holds a name tied to the mode; each of the four modes stores a different
            ' one.
            date_form = "date_pishnahadi"
            If set_narmafzar.NoeMali = 3 Then
                ' Only NoeMali 3 puts name_dy into the title. The leading spaces push the text
                ' across the title bar. The year comes from set_data.salmali in every mode.
                Me.Text = "                                                                                                پیشنهادی فرم پروژها - دهیاری " + name_dy + "_سال " & set_data.salmali
            Else
                Me.Text = "                                                                                                پیشنهادی فرم پروژها سال " & set_data.salmali
            End If
            ' noe_filde gets the same prefix as the pi_manbae_tamin column normalised above, so it
            ' selects that mode's column family.
            noe_filde = "pi_"
            ' ToolStripButton3 is hidden only in this mode; PrintToolStripButton is hidden in all
            ' four modes.
            ToolStripButton3.Visible = False
            PrintToolStripButton.Visible = False
        End If
        If noe_form = "Budget_Mosavab" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "مصوب درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "مصوب هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "مصوب کردن بودجه"
            ' Approved-mode settings; date_form and noe_filde take the values for this mode.
            date_form = "date_mosavab"
            If set_narmafzar.NoeMali = 3 Then
                Me.Text = "                                                                                                   مصوب فرم پروژها - دهیاری " + name_dy + "_سال " & set_data.salmali
            Else
                Me.Text = "                                                                                                  مصوب فرم پروژها سال " & set_data.salmali
            End If
            ' The prefix "ms_" lines up with ms_manbae_tamin.
            noe_filde = "ms_"
            PrintToolStripButton.Visible = False
        End If
        If noe_form = "Budget_Motamem" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "اصلاح و متمم مصوب درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "اصلاح و متمم مصوب هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "ثبت اصلاح و متمم پیشنهادی بودجه"
            ' Settings for the Budget_Motamem mode.
            date_form = "date_motamem"
            If set_narmafzar.NoeMali = 3 Then
                Me.Text = "                                                                                                   صلاح و متمم پیشنهادی فرم پروژها - دهیاری " + name_dy + "_سال " & set_data.salmali
            Else
                Me.Text = "                                                                                                   صلاح و متمم پیشنهادی فرم پروژها سال " & set_data.salmali
            End If
            ' The prefix "mt_" lines up with mt_manbae_tamin.
            noe_filde = "mt_"
            PrintToolStripButton.Visible = False
        End If
        If noe_form = "Budget_Motamem_p" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "مصوب  کردن اصلاح و متمم بودجه"
            ' Settings for the Budget_Motamem_p mode.
            date_form = "date_motamem_p"
            If set_narmafzar.NoeMali = 3 Then
                Me.Text = "                                                                                              اصلاح و متمم مصوب فرم پروژها - دهیاری " + name_dy + "_سال " & set_data.salmali
            Else
                Me.Text = "                                                                                              اصلاح و متمم مصوب فرم پروژها سال " & set_data.salmali
            End If
            ' The prefix "p_mt_" lines up with p_mt_manbae_tamin.
            noe_filde = "p_mt_"
            PrintToolStripButton.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Returns the entry area to its empty state. It empties the text boxes t4–t19 and
    ''' TextBoxX1–TextBoxX10, unticks the seven check boxes, restores r1, clears the cm1 selection,
    ''' detaches the grid and shows the first tab. It touches only controls and leaves the database
    ''' and the noe_filde and date_form values alone.
    ''' </summary>
    Private Sub reset_k()
        t4.Clear()
        t5.Clear()
        t6.Clear()
        t7.Clear()
        t8.Clear()
        t9.Clear()
        c1.Checked = False
        c2.Checked = False
        c3.Checked = False
        c4.Checked = False
        c5.Checked = False
        c6.Checked = False
        c7.Checked = False
        ' r1 is set to True rather than cleared, making it the default choice after a reset.
        r1.Checked = True
        ' Setting SelectedItem to Nothing leaves cm1 with no item chosen. The items themselves,
        ' including item 0 set during Load, stay in place.
        cm1.SelectedItem = Nothing
        t10.Clear()
        t11.Clear()
        t12.Clear()
        t13.Clear()
        t14.Clear()
        t15.Clear()
        t16.Clear()
        t17.Clear()
        t18.Clear()
        t19.Clear()
        TextBoxX1.Clear()
        TextBoxX2.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        TextBoxX5.Clear()
        TextBoxX6.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX9.Clear()
        TextBoxX10.Clear()
        ' Setting DataSource to Nothing unbinds DataGridView2, so it shows no rows until a new
        ' source is assigned.
        DataGridView2.DataSource = Nothing
        ' Switches back to TabItem1 so the user starts from the first tab after a reset.
        TabControl1.SelectedTab = TabItem1

    End Sub


End Class
