' Prepares the budget form when it loads. It first rewrites two SQL views,
' budje_pishnahadi_daramad_show and budje_pishnahadi_hazinejari_show, choosing the group codes and
' row filters from NoeMali and salmali. It then sets up the form for the budget stage named in
' noe_form, which decides the menu captions, the window title, date_form, noe_filde and which flag
' of budje_date is checked. The row count of that check, kept in dtsabt, decides whether
' DataGridView1 accepts edits. Option Compare Text makes the noe_form string tests ignore letter
' case.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing


Partial Public Class Form_Budget_Omrani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the form's Load event, so both views are redefined before the stage setup below.
    ''' ALTER VIEW changes database objects, so the new definitions stay in place for every later
    ''' reader of these views, not only this form. Each FunQry call asks for a DataTable, but the
    ''' result is not kept; only the change to the view matters.
    ''' </summary>
    Private Sub Form_Budget_mosavab_Daramad_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' NoeMali = 3 uses different group codes and ignores the year: group 6 for the daramad
        ' view and group 7 for the hazinejari view. Any other NoeMali uses groups 7 and 8, with
        ' filters that depend on salmali.
        If NoeMali <> 3 Then
            ' Years before 1399 keep only rows with code_t2 > 0 and take names and codes straight
            ' from the t2 level. From 1399 on, the views also accept rows that stop at a higher
            ' level and fall back to that level's name and code.
            If salmali < 1399 Then

                ' The RIGHT OUTER JOIN keeps every serch_hasab row that passes the WHERE clause,
                ' matched on salmali and ten code columns. Accounts with no budget row still
                ' appear, with NULL in every budje_pishnahadi_daramad_1 column. Because the WHERE
                ' clause tests only serch_hasab columns, it does not drop these unmatched rows.
                ' sum_mab_p_v_g adds the two estimate columns, so under standard SQL it is NULL
                ' whenever either is NULL, for example for an account with no budget row.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,  " _
                    & "  budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,  " _
                    & "        budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,   " _
                    & "      budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,  " _
                    & "      budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " _
                    & "     serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      " _
                    & " serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND " _
                    & "     budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND  " _
                    & "     budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND  " _
                    & "   budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND  " _
                    & "   budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND  " _
                    & "       budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)",
                                                 ClsFunction.DataType.DataTable)


                ' Uses the same join pattern on the hazinejari side, restricted to group 8 and
                ' code_k 1 or 2 with code_t2 > 0. code_h_t2 is exposed as code_h and a constant
                ' '0' column g_fahal is added, so this view's column names differ from the daramad
                ' view's.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   " _
       & "    serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,  " _
       & "        budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,  " _
       & "        budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,  " _
       & "     budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,   " _
       & "       budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " _
       & "    serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     " _
       & "    serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND  " _
       & "      budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND   " _
       & "     budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND  " _
       & "   budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND " _
       & "  budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND  " _
       & "      budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR  " _
       & "     serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ",
                                                 ClsFunction.DataType.DataTable)
            Else
                ' From 1399, name_t2 and code_h_t2 come from the t2 level when code_t2 > 0 and
                ' otherwise from the t level. The filter splits by code_k: code_k = 1 rows need
                ' code_t2 > 0, while code_k > 1 rows need code_t2 = 0 and code_t > 0. For example,
                ' a row with code_k = 2, code_t = 5 and code_t2 = 0 is kept and shows name_t and
                ' code_ht. A row with code_k = 1 and code_t2 = 0 is dropped.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,  " _
                    & "  budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,  " _
                    & "        budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,   " _
                    & "      budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,  " _
                    & "      budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " _
                    & "     serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      " _
                    & " serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND " _
                    & "     budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND  " _
                    & "     budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND  " _
                    & "   budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND  " _
                    & "   budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND  " _
                    & "       budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ",
                                                  ClsFunction.DataType.DataTable)


                ' Here the fallback goes three levels deep for both the name and code_h: use t2
                ' when code_t2 > 0, else t when code_t > 0, else m. Each code_k has its own
                ' required depth: 1 needs code_t2 > 0, 2 needs code_t > 0 and 3 needs code_m > 0.
                ' Any other code_k is excluded. For example, code_k = 3, code_m = 4, code_t = 0
                ' and code_t2 = 0 passes and is labelled with name_m and code_hm.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,  " _
       & "        budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,  " _
       & "        budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,  " _
       & "     budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,   " _
       & "       budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " _
       & "    serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     " _
       & "    serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND  " _
       & "      budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND   " _
       & "     budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND  " _
       & "   budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND " _
       & "  budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND  " _
       & "      budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ",
                                                 ClsFunction.DataType.DataTable)
            End If

        Else


            ' With NoeMali = 3 the daramad view keeps the pre-1399 shape, with leaf rows only and
            ' t2 names, but reads group 6 instead of 7, whatever the year.
            objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,  " _
                    & "  budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,  " _
                    & "        budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,   " _
                    & "      budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,  " _
                    & "      budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " _
                    & "     serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      " _
                    & " serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND " _
                    & "     budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND  " _
                    & "     budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND  " _
                    & "   budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND  " _
                    & "   budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND  " _
                    & "       budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)",
                                               ClsFunction.DataType.DataTable)


            ' Likewise the hazinejari view keeps the pre-1399 shape, with code_k 1 or 2 and
            ' code_t2 > 0. It reads group 7 instead of 8.
            objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   " _
   & "    serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,  " _
   & "        budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,  " _
   & "        budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,  " _
   & "     budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,   " _
   & "       budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,  " _
   & "    serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     " _
   & "    serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND  " _
   & "      budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND   " _
   & "     budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND  " _
   & "   budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND " _
   & "  budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND  " _
   & "      budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_k = 1 OR  " _
   & "     serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ",
                                               ClsFunction.DataType.DataTable)
        End If


        ' Column 9 is hidden for every stage before the stage blocks run. Only the
        ' Budget_Motamem_p block shows it again, so this line must stay ahead of them.
        DataGridView1.Columns(9).Visible = False

        ' The four stage blocks are separate If statements, not an ElseIf chain. They test one
        ' variable against four distinct strings, so at most one of them runs. Each sets the menu
        ' captions, date_form, the title, noe_filde and dtsabt.
        If noe_form = "Budget_Pishnahadi" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "پیش بینی درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "برآورد هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "ثبت بودجه پیشنهادی"
            ' date_form gets a per-stage name: date_pishnahadi, date_mosavab, date_motamem or
            ' date_motamem_p. It is set but not read in this method.
            date_form = "date_pishnahadi"
            ' Only NoeMali = 3 puts name_dy into the title, next to the year in salmali. The other
            ' modes show the year alone.
            If NoeMali = 3 Then
                Me.Text = "         بودجه پیشنهادی - هزینه های عمرانی - دهیاری " & name_dy & "_سال " & salmali
            Else
                Me.Text = "         بودجه پیشنهادی - هزینه های عمرانی سال " & salmali
            End If
            ' noe_filde gets a distinct prefix per stage: pi_, ms_, mt_ or p_mt_.
            noe_filde = "pi_"

            ' The lookup matches the current unit on code_a, code_sh, code_b, code_da and code_dy,
            ' with single quotes doubled so a quote inside a code stays part of the SQL value. The
            ' year is matched as Val(id_salmali), so non-numeric text gives 0 and "1402x" gives
            ' 1402. Later code uses only whether a row exists, not the value of date_pishnahadi.
            dtsabt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1'  and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        End If

        ' The approval stage follows the same steps as the proposal stage, with its own captions,
        ' prefix ms_ and the sabt_mosavab flag.
        If noe_form = "Budget_Mosavab" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "مصوب درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "مصوب هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "مصوب کردن بودجه"
            date_form = "date_mosavab"
            If NoeMali = 3 Then
                Me.Text = "         مصوب کردن بودجه پیشنهادی _ هزینه های عمرانی - دهیاری " & name_dy & "_سال " & salmali
            Else
                Me.Text = "         مصوب کردن بودجه پیشنهادی _ هزینه های عمرانی سال " & salmali
            End If
            noe_filde = "ms_"
            ' This query tests sabt_mosavab but still selects date_pishnahadi. Since only the row
            ' count is used, the selected column does not change the outcome.
            dtsabt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_mosavab='1'  and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        End If

        ' The supplement stage tests sabt_motamem with the same unit and year filter, and uses
        ' prefix mt_.
        If noe_form = "Budget_Motamem" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "اصلاح و متمم مصوب درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "اصلاح و متمم مصوب هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "ثبت اصلاح و متمم پیشنهادی بودجه"
            date_form = "date_motamem"
            If NoeMali = 3 Then
                Me.Text = "          اصلاح و متمم مصوب بودجه - هزینه های عمرانی - دهیاری " & name_dy & "_سال " & salmali
            Else
                Me.Text = "          اصلاح و متمم مصوب بودجه - هزینه های عمرانی سال " & salmali
            End If
            noe_filde = "mt_"

            dtsabt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem ='1'  and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        End If

        ' The proposed-supplement stage tests sabt_motamem_p and is the only stage that changes
        ' column visibility.
        If noe_form = "Budget_Motamem_p" Then
            ' This re-shows column 9, undoing the hiding done before the stage blocks.
            DataGridView1.Columns(9).Visible = True
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "مصوب  کردن اصلاح و متمم بودجه"
            date_form = "date_motamem_p"
            If NoeMali = 3 Then
                Me.Text = "          اصلاح و متمم پیشنهادی بودجه - هزینه های عمرانی - دهیاری " & name_dy & "_سال" & salmali
            Else
                Me.Text = "          اصلاح و متمم پیشنهادی بودجه - هزینه های عمرانی_سال" & salmali
            End If
            noe_filde = "p_mt_"

            dtsabt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem_p='1'  and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        End If

        ' A matching row means this stage's flag is '1' for this unit and year, so the whole grid
        ' is locked against edits.
        If dtsabt.Rows.Count > 0 Then
            DataGridView1.ReadOnly = True
        Else
            ' Otherwise the grid-level flag is cleared first, so the per-column settings that
            ' follow decide which cells take input. Columns 0, 1 and 3 are locked and column 2 is
            ' made editable. Other columns keep whatever ReadOnly setting they already had.
            DataGridView1.ReadOnly = False
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
            DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = False
        End If
    End Sub

End Class
