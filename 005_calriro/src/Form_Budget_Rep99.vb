' Prepares a budget report form: when it is shown, it selects the first item in both combo boxes
' and redefines two shared database views, budje_pishnahadi_daramad_show and
' budje_pishnahadi_hazinejari_show, through ALTER VIEW statements. The view definitions depend on
' set_narmafzar.NoeMali and set_data.salmali. The remaining handlers move keyboard focus along c1,
' c2, t1 and ToolStripButton9. Choosing index 5 in c2 is the only thing that enables t1. Any other
' choice clears t1, t2 and the five public code fields. Because the Shown handler assigns
' c2.SelectedIndex, it also drives c2_SelectedIndexChanged, so t1 starts disabled unless index 0
' already enables it.
Option Compare Text
Imports DevComponents.DotNetBar
Partial Public Class Form_Budget_Rep99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' code_g through code_t2 are reset to 0 together whenever c2 leaves index 5; no shown handler
    ''' assigns them any other value.
    ''' </summary>
    Public code_g As Integer
    Public code_k As Integer
    Public code_m As Integer
    Public code_t As Integer
    Public code_t2 As Integer
    ''' <summary>
    ''' Input box that is enabled only while c2 is at index 5; pressing F1 here opens the account
    ''' selection dialog.
    ''' </summary>
    Friend WithEvents t1 As fensaroTexbox.TextboxX_fensaro
    ''' <summary>
    ''' Made the active control before ToolStripButton9 is selected, because a ToolStrip item can
    ''' only take keyboard selection while its strip holds focus.
    ''' </summary>
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents c1 As System.Windows.Forms.ComboBox
    Friend WithEvents c2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Cleared at the same time as t1 whenever c2 moves off index 5, but it is never enabled or
    ''' disabled here.
    ''' </summary>
    Friend WithEvents t2 As fensaroTexbox.TextboxX_fensaro
    ''' <summary>
    ''' Focus target at the end of the keyboard chain, reached by Enter from c2 (when t1 is
    ''' disabled) or by Enter/Down from t1.
    ''' </summary>
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
#Region "بارگذاری فرم"


    ''' <summary>
    ''' Runs each time the form is shown, so the two views are altered on every opening, not once.
    ''' The ALTER VIEW changes the database object itself, which means anything else reading these
    ''' views sees whichever definition was written last.
    ''' </summary>
    Private Sub Form_Budget_Rep_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Setting the index raises c2_SelectedIndexChanged only if the index actually changes.
        ' Index 0 is not 5, so t1 ends up cleared and disabled.
        c2.SelectedIndex = 0
        c1.SelectedIndex = 0
        c1.Focus()
        'since salmali=1399
        If set_narmafzar.NoeMali <> 3 Then 'NoeMali 3 =>Sal mali 1399;NoeMali =2 => 2 mahi 1398 - 2 mahi 1397
            ' For fiscal years before 1399, both views keep only leaf rows (code_t2 > 0): income
            ' from group '7', and expense from group '8' limited to code_k 1 or 2.
            If set_data.salmali < 1399 Then
                ' The RIGHT OUTER JOIN keeps every serch_hasab account, even one with no budget
                ' row, so the amount columns come back NULL for such accounts. The join matches on
                ' all eleven key columns, salmali through code_dy. sum_mab_p_v_g adds two amounts,
                ' so under SQL rules it is NULL whenever either amount is NULL.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", _
         ClsFunction.DataType.DataTable)

                ' The expense view renames code_h_t2 to code_h and adds a constant g_fahal of '0'.
                ' Every branch keeps these column names, so readers of the view see the same shape
                ' whichever definition is active.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)

            Else
                ' From 1399 on, the income view mixes levels. For code_k = 1 it keeps leaf rows
                ' with code_t2 > 0. For code_k > 1 it keeps rows at level t (code_t2 = 0, code_t >
                ' 0), and for those it reports name_t and code_ht under the name_t2 and code_h_t2
                ' columns. Example: code_k = 2, code_t = 5, code_t2 = 0 is included and shows
                ' name_t; code_k = 2 with code_t2 = 3 is excluded.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", _
                          ClsFunction.DataType.DataTable)

                ' The expense view falls back through three levels. Each CASE picks t2 if code_t2
                ' > 0, else t if code_t > 0, else m. The filter takes code_k = 1 at leaf level,
                ' code_k = 2 at any row with code_t > 0, and code_k = 3 at any row with code_m >
                ' 0. Example: code_k = 3, code_m = 4, code_t = 0, code_t2 = 0 appears with name_m
                ' as name_t2 and code_hm as code_h.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
            End If
        Else
                    ' The NoeMali = 3 branch ignores salmali and uses the same leaf-only shape as
                    ' the older years, but with the groups moved down by one: income reads code_g
                    ' '6' instead of '7'.
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)", _
                 ClsFunction.DataType.DataTable)

                    ' Likewise, expense reads code_g '7' with code_k 1 or 2, in place of '8'.
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
                 
        End If
  

    End Sub

#End Region
#Region "حساب جيک"
    ''' <summary>
    ''' Index 5 is the only choice that unlocks t1. Every other index wipes both text boxes and
    ''' zeroes all five code fields, so an account picked under index 5 does not survive a change to
    ''' another option.
    ''' </summary>
    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        If c2.SelectedIndex <> 5 Then

            t1.Clear()
            t2.Clear()
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
            code_t2 = 0
            t1.Enabled = False
        ElseIf c2.SelectedIndex = 5 Then
            t1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter and Left both move forward from c1. Left acting as "next" matches the right-aligned
    ''' message box options used in the error prompt.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' With nothing selected, an error message is shown and the handler exits, so focus
            ' stays on c1 until a budget type is chosen.
            If c1.SelectedItem = Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا نوع بوجه را انتخاب نماييد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                ' Marking the key handled stops the combo box from also acting on it, for example
                ' changing its selection on an arrow key, before focus moves to c2.
                e.Handled = True
                c2.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Right goes back to c1, while Enter or Left goes forward. The forward target is t1 when c2 is
    ''' at index 5 (t1 enabled), otherwise the navigator button.
    ''' </summary>
    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            c1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            If t1.Enabled = True Then
                t1.Focus()
            Else
                ' ActiveControl is set before Select because selecting the ToolStrip item alone
                ' would not move keyboard focus off c2.
                Me.ActiveControl = BindingNavigator1

                ToolStripButton9.Select()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Up returns to c2; F1 opens the account picker; Enter or Down moves on to ToolStripButton9.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            c2.Focus()
        ElseIf e.KeyCode = Keys.F1 Then
            ' The dialog uses the form's default instance. After Dispose, the next F1 press
            ' creates a fresh instance instead of reusing a disposed one. This handler reads no
            ' result from the dialog.
            Form_entakhab_hasabProge99.ShowDialog()
            Form_entakhab_hasabProge99.Dispose()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Same two-step focus move as in c2_KeyDown: give the strip focus first, then select
            ' the button.
            Me.ActiveControl = BindingNavigator1

            ToolStripButton9.Select()

        End If

    End Sub
#End Region
    ''' <summary>
    ''' Restores the initial state set by the Shown handler. Resetting c2 runs
    ''' c2_SelectedIndexChanged only if its index was not already 0. There is no Handles clause, so
    ''' this method runs only when attached to an event by other means.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        c1.SelectedIndex = 0
        c2.SelectedIndex = 0
        c1.Focus()
    End Sub

   
    ''' <summary>
    ''' Body is empty, so a call has no effect.
    ''' </summary>
    Private Sub SoraP()

    End Sub
End Class
