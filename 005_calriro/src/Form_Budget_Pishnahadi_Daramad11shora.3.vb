' Sets up this form when it loads and handles its toolbar buttons. Load rewrites two database
' views, budje_pishnahadi_daramad_show and budje_pishnahadi_hazinejari_show, choosing one of three
' pairs of SQL definitions from the globals NoeMali and salmali. It then uses the same two globals
' to set which buttons show, the window size and the title. ALTER VIEW changes the definition
' stored in the database, so each view keeps whatever definition was applied last, even after the
' form closes. The click handlers open files under the buffer folder, run an update followed by
' dg_show, open a settings dialog, or export DataGridView1 to Excel.
Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Daramad11shora
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These buttons are declared WithEvents so the Handles clauses below can attach to them. Load
    ''' decides which of them are visible.
    ''' </summary>
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Work is done in order: first the view definitions, then button visibility, then size and
    ''' title. Each step reads only NoeMali and salmali, so the form's state after loading depends
    ''' on nothing else.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Daramad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any NoeMali other than 3 gets definitions over serch_hasab code_g '7' (revenue view) and
        ' '8' (second view). NoeMali 3 uses '6' and '7' instead.
        If NoeMali <> 3 Then

            ' For salmali below 1399 the older definitions keep only rows with code_t2 > 0. From
            ' 1399 on, rows at coarser levels are kept too, with fallback names and codes.
            If salmali < 1399 Then
                ' RIGHT OUTER JOIN keeps every matching serch_hasab row even when
                ' budje_pishnahadi_daramad has no row with the same salmali and all eleven codes;
                ' the budget columns are then NULL. Because of SQL NULL rules, sum_mab_p_v_g is
                ' NULL whenever either operand is NULL. For example, 100 + NULL gives NULL, not
                ' 100.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS " & _
" SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, " & _
"                  serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,   " & _
"                   budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,  " & _
"                        budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,        " & _
" budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m, " & _
"                        budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p, " & _
"                       budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,   " & _
"                    serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     " & _
"FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                ' Same join pattern against budje_pishnahadi_hazinejari, limited to code_g '8'
                ' with code_k 1 or 2 and code_t2 > 0. name_t2 comes straight from serch_hasab, and
                ' code_h_t2 is renamed code_h. g_fahal is the constant string '0' in every row.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS " & _
" SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       " & _
" budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     " & _
" serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)

            Else
                ' Rows with code_t2 = 0 take name_t and code_ht in place of name_t2 and code_h_t2,
                ' so the output column names stay the same. The filter keeps code_k = 1 rows only
                ' at code_t2 > 0, and code_k > 1 rows only at code_t2 = 0 with code_t > 0.
                ' Example: code_k=2, code_t=3, code_t2=0 is kept and shows name_t. Example:
                ' code_k=1, code_t2=0 is dropped.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS " & _
" SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,   " & _
" case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,   " & _
" budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,  " & _
" budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,        " & _
" budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m, " & _
"                        budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p, " & _
"                       budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,   " & _
"                    serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     " & _
"FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND    ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and   dbo.serch_hasab.code_k>1 )) ", _
ClsFunction.DataType.DataTable)
                ' Nested CASE falls back from name_t2 to name_t to name_m, and from code_h_t2 to
                ' code_ht to code_hm. Each code_k has its own depth: 1 needs code_t2 > 0, 2 needs
                ' code_t > 0, 3 needs code_m > 0. Example: code_k=3, code_m=4, code_t=0 is kept,
                ' with name_m as name_t2 and code_hm as code_h.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS" & _
" SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   " & _
"              case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,   " & _
" case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    " & _
"              case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       " & _
" budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     " & _
" serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND" & _
"( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0))  ", ClsFunction.DataType.DataTable)
            End If

        Else

            ' For NoeMali 3 the revenue view reads code_g '6' rather than '7', with no salmali
            ' split. Only code_t2 > 0 rows are kept, and names come directly from name_t2.
            objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS " & _
" SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,   " & _
" budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,  " & _
" budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,        " & _
" budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m, " & _
"                        budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p, " & _
"                       budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,   " & _
"                    serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     " & _
"FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
            ' Here the second view reads code_g '7' instead of '8'. Otherwise it is identical to
            ' the pre-1399 definition: code_k 1 or 2, code_t2 > 0.
            objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS " & _
" SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)


        End If
        ' ToolStripButton8 appears only when both salmali = 1399 and NoeMali = 3. ToolStripButton9
        ' is hidden in every case here.
        If salmali = 1399 And NoeMali = 3 Then
            ToolStripButton8.Visible = True
            ToolStripButton9.Visible = False
        Else
            ToolStripButton8.Visible = False
            ToolStripButton9.Visible = False
        End If
        ' By De Morgan this hides ToolStripButton7 unless NoeMali = 3 and salmali = 1399. In that
        ' one case its visibility is left unchanged.
        If NoeMali <> 3 Or salmali <> 1399 Then

            ToolStripButton7.Visible = False
        End If

        ' For NoeMali 5 the panel is hidden and the form is locked at 1028 by 649. Setting
        ' MinimumSize and MaximumSize to the same value stops the user from resizing it.
        If NoeMali = 5 Then
            GroupPanel1.Visible = False
            MinimumSize = New Size(1028, 649)
            MaximumSize = New Size(1028, 649)
            Size = New Size(1028, 649)
            StartPosition = FormStartPosition.CenterScreen
        End If


        ' ToolStripButton6 follows the same rule as ToolStripButton8: visible only for NoeMali = 3
        ' with salmali = 1399.
        If NoeMali = 3 Then
            If salmali = 1399 Then
                ToolStripButton6.Visible = True
            Else
                ToolStripButton6.Visible = False
            End If
            ' The leading spaces push the text along the title bar. Only the NoeMali 3 title
            ' includes name_dy; both titles end with salmali.
            Me.Text = "                                                                                                بودجه پیشنهادی _ درآمدها ومنابع تامین اعتبار - دهیاری " & name_dy & "_سال" & salmali
        Else
            ToolStripButton6.Visible = False
            Me.Text = "                                                                                                بودجه پیشنهادی _ درآمدها ومنابع تامین اعتبار_سال" & salmali

        End If

    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            ' Opens the PDF with whatever program the system associates with it. The file must be
            ' in the buffer folder. Any failure, such as a missing file or no associated program,
            ' is caught and its message is shown to the user.
            Process.Start(buffer & "\یادداشت بودجه.pdf")
        Catch ex As Exception
            ' Shows just the exception message, so the user sees the reason the open failed and
            ' the form stays open.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Try
            ' The file name is built from name_dy, so each name_dy value opens its own workbook in
            ' the FileDeleteBodje subfolder of buffer. A missing file or a failed open ends in the
            ' message box below instead of an unhandled exception.
            Process.Start(buffer & "\FileDeleteBodje\درآمد دهیاری " & name_dy & ".xlsx")
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click

    End Sub
    ''' <summary>
    ''' Load hides this button in every case, so this handler runs only if its Visible property is
    ''' set to True somewhere else.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        ' The update for id_salmali is called first. Whatever dg_show then displays is produced
        ' only after the update has returned.
        Updatedarsad99daramadOlde(id_salmali)
        dg_show()

    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تنظیماتToolStripMenuItem.Click
        ' ShowDialog opens the settings form modally, so this form waits until that dialog is
        ' closed.
        Form_Tanzimat1.ShowDialog()
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        ' Passes the whole DataGridView1 to the shared export routine, with an empty string as the
        ' second argument.
        ClsFunction.ExportToExcelKoli(Me.DataGridView1, "")
    End Sub
End Class
