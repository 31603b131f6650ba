' Approves proposed current-spending budget lines and shows the totals that follow from them. On
' load it rewrites two database views, budje_pishnahadi_daramad_show and
' budje_pishnahadi_hazinejari_show, choosing their filters from set_narmafzar.NoeMali and
' set_data.salmali, and then sets layout and captions to match. dg_show reads rows from the
' rewritten spending view, so the view definition applied last decides which lines the grid lists.
' set_jammablag reads the underlying tables directly, writes raw numbers into the total boxes and
' fixes which cells of the current grid row may be edited. The TextChanged handlers re-format
' those boxes with separators, and every later calculation strips the commas before doing
' arithmetic.
Option Compare Text

Partial Public Class Form_Budget_Mosavab_Hazine_Jari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. The ALTER VIEW statements change view definitions in the
    ''' database itself, so every later query on these views, from this form or any other, sees the
    ''' filter chosen here until the next ALTER runs.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Hazine_Jari_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' There are three branches: NoeMali other than 3 with salmali below 1399, NoeMali other
        ' than 3 with salmali 1399 or more, and NoeMali equal to 3 whatever salmali is. Each
        ' branch redefines both views, so the two views always change together.
        If set_narmafzar.NoeMali <> 3 Then
            If set_data.salmali < 1399 Then
                ' The RIGHT OUTER JOIN keeps every matching serch_hasab row even when no budget
                ' row exists for it, and in that case the amount columns come back as NULL.
                ' sum_mab_p_v_g is the sum of the two mabna_baravord columns. If either column is
                ' NULL, the sum is also NULL.
                modPublic.objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                ' This form of the spending view lists only code_g '8' rows whose code_k is 1 or 2
                ' and whose code_t2 is above zero. It renames code_h_t2 to code_h, which is the
                ' column dg_show sorts and shows first.
                modPublic.objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
            Else
                ' From salmali 1399 on, code_k 1 rows still need code_t2 > 0, but code_k above 1
                ' rows are taken at the code_t level (code_t2 = 0, code_t > 0). name_t2 and
                ' code_h_t2 then fall back to name_t and code_ht, so the output columns keep the
                ' same names for both levels.
                modPublic.objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)
                ' The spending view picks a different depth for each code_k. code_k 1 is taken at
                ' code_t2 > 0, code_k 2 at code_t > 0 and code_k 3 at code_m > 0. The nested CASE
                ' picks name and code from the deepest non-zero level, so a code_k 3 row shows
                ' name_m and code_hm.
                modPublic.objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
            End If
        Else
            ' When NoeMali is 3, the revenue view uses code_g '6' and the spending view uses
            ' code_g '7', both with the older code_t2 > 0 filter whatever salmali is.
            modPublic.objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
            modPublic.objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)

        End If

        ' Setting MinimumSize and MaximumSize to the same value as Size locks the window at
        ' 836×649, so it cannot be resized while GroupPanel1 is hidden.
        If set_narmafzar.NoeMali = 5 Then
            GroupPanel1.Visible = False
            Me.MinimumSize = New System.Drawing.Size(836, 649)
            Me.MaximumSize = New System.Drawing.Size(836, 649)
            Me.Size = New System.Drawing.Size(836, 649)
            Me.StartPosition = FormStartPosition.CenterScreen


        End If


        ' These three checks on NoeMali do not overlap, so exactly one caption rule applies to
        ' ComboItem3. With NoeMali 3, the text is cleared once salmali reaches 1396.
        If set_narmafzar.NoeMali = 3 Then

            If Val(set_data.salmali) < 1396 Then
                ComboItem3.Text = "وظیفه خدمات روستایی"
            Else
                ComboItem3.Text = ""

            End If

        End If

        If set_narmafzar.NoeMali = 1 Then
            ComboItem3.Text = "وظیفه خدمات شهری"
        End If
        If set_narmafzar.NoeMali <> 1 And set_narmafzar.NoeMali <> 3 Then
            ComboItem3.Text = ""
        End If

        ' With NoeMali 5, the group selector ComboBoxEx1 is hidden. dg_show and set_jammablag
        ' still branch on its SelectedIndex, which then can no longer be changed from the form.
        If set_narmafzar.NoeMali = 5 Then
            LabelX1.Visible = False
            ComboBoxEx1.Visible = False
        End If

        ' The leading spaces push the caption along the title bar. The NoeMali 3 title also
        ' carries modPublic.name_dy before the salmali value.
        If set_narmafzar.NoeMali = 3 Then
            Me.Text = "                                                                       مصوب کردن بودجه پیشنهادی _ هزینه های جاری - دهیاری " & modPublic.name_dy & "_سال" & set_data.salmali
        Else

            Me.Text = "                                                                       مصوب کردن بودجه پیشنهادی _ هزینه های جاری_سال" & set_data.salmali

        End If
    End Sub



    ''' <summary>
    ''' Gives keyboard navigation from TextBoxX12. Left arrow moves focus to TextBoxX11, and Enter
    ''' enters the grid.
    ''' </summary>
    Private Sub TextBoxX12_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Left Then


            TextBoxX11.Focus()
        End If

        If e.KeyCode = Keys.Enter Then

            Try

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                ' Cell 4 is bound to tadad_mosavab in dg_show, so Enter lands on the first
                ' editable approved-count cell. Rows(0) throws when the grid is empty, and the
                ' empty Catch then leaves focus where it was.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)

            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' There is no key test here, so any key pressed in TextBoxX20 sends focus to the grid at row
    ''' 0, column 1 (name_t2). The selection colour is set to white, not the SkyBlue used elsewhere.
    ''' </summary>
    Private Sub TextBoxX20_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        Try

            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' The slashes are stripped, the digits are read as a number and then re-inserted as 4/2/2
        ' groups. For example, "12345678" becomes "1234/56/78". Setting Text re-enters this
        ' handler, but the second pass yields the same string, so the text stops changing.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' Re-assigning Text moves the caret to the start. Putting it at the end lets typing
        ' continue to append digits.
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' The commas are removed, the value is read as Decimal and formatted with thousands
        ' separators, so "1234567" becomes "1,234,567". The assignment raises TextChanged once
        ' more, which yields the same text and ends there. set_jammablag writes plain numbers into
        ' these boxes and relies on this handler to format them.
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)

    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub


    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        ' TextBoxX5 receives TextBoxX6 minus TextBoxX7 from set_jammablag. A positive result
        ' selects one caption for LabelX7, and zero or a negative result selects the other.
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If

    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)


    End Sub


    Private Sub TextBoxX10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)


    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)

    End Sub

    ''' <summary>
    ''' Fills the grid with the proposed and approved lines of the chosen group (ComboBoxEx1: index 0
    ''' code_k 1, else code_k 2) and a last total row, as Form_Budget_Motamem_Hazine_Jari does.
    ''' </summary>
    Private Sub dg_show()
        Dim where1 As String
        ' SelectedIndex 0 limits the grid to code_k 1 rows; any other index, including -1 when
        ' nothing is selected, gives code_k 2.
        If ComboBoxEx1.SelectedIndex = 0 Then
            where1 = " and (code_g='" & CodeGHazine & "'  and code_k='1' ) "
        Else
            where1 = " and (code_g='" & CodeGHazine & "'  and code_k='2' ) "
        End If
        ' shart holds everything after SELECT, so the detail query and the total row use the same
        ' filter. Both therefore add up exactly the rows that are listed. id_salmali is passed
        ' through Val, so a non-numeric value filters on salmali = 0.
        Dim shart As String = " from budje_pishnahadi_hazinejari_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & where1
        Dim s As String = "select code_h,name_t2,tadad_pishnadi,mab_pishnadi,tadad_mosavab,mab_mosavab,code_g,code_k,code_m,code_t, code_t2,'1' as noe "
        ' The three correlated subqueries fetch the kol, moein and tafsili names for each row by
        ' matching salmali, code_dy, code_da, code_g and then code_k, code_m and code_t in turn.
        ' top(1) keeps each one scalar when more than one account row matches.
        s += ", (SELECT top(1)  name_k FROM  kol_hasab as a1 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g     and  budje_pishnahadi_hazinejari_show.code_k=code_k )  as name1  "
        s += " ,(SELECT  top(1)  name_m FROM moein_hasab as a2 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g   and  budje_pishnahadi_hazinejari_show.code_k=code_k    and  budje_pishnahadi_hazinejari_show.code_m=code_m     )  as name2  "
        s += " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g     and  budje_pishnahadi_hazinejari_show.code_k=code_k  and  budje_pishnahadi_hazinejari_show.code_m=code_m    and  budje_pishnahadi_hazinejari_show.code_t=code_t   )  as name3  "
        s += shart
        ' The total row has 15 columns, matching the detail select, and carries noe '2' where the
        ' details carry noe '1'. ORDER BY noe therefore places it after all details, which are
        ' sorted by code_h. UNION drops exact duplicate rows, so two identical detail lines would
        ' be shown once.
        s += " union select '','جمع' as a,'0',sum(mab_pishnadi),'0',sum(mab_mosavab),'0','0','0','0', '0','2' as noe,'','',''" & shart & "  order by noe,code_h"
        ' SUM without GROUP BY returns one row even when nothing matches, so the result always has
        ' at least the total row. In that case its sums are NULL.
        Dim DtS As DataTable = objDbfunctions.FunQry(s, ClsFunction.DataType.DataTable)

        DataGridView1.DataSource = Nothing
        ' With AutoGenerateColumns off, the designer's columns are bound by position. Columns 0–13
        ' must stay in the order set below, and set_jammablag reads cells 4 and 8 by those
        ' positions.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = DtS
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "tadad_pishnadi"
        DataGridView1.Columns(3).DataPropertyName = "mab_pishnadi"
        DataGridView1.Columns(4).DataPropertyName = "tadad_mosavab"
        DataGridView1.Columns(5).DataPropertyName = "mab_mosavab"
        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"
        DataGridView1.Columns(11).DataPropertyName = "name3"
        DataGridView1.Columns(12).DataPropertyName = "name2"
        DataGridView1.Columns(13).DataPropertyName = "name1"
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        ' Only the first eleven columns are left-aligned. The three name columns (11–13) keep
        ' their default alignment.
        For c As Integer = 0 To 10
            DataGridView1.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Next
        If DtS.Rows.Count > 0 Then
            ' Because of the ordering above, the last grid row is the total row. It is tinted so
            ' it stands apart from the editable detail rows.
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
            Me.ActiveControl = DataGridView1
            ' Focus starts on tadad_mosavab of the first row, the same target as Enter in
            ' TextBoxX12. The empty Catch covers a grid with no rows.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Approved totals of the budget: revenue, current share, current and development spending and
    ''' what is left, as Form_Budget_Mosavab_Hazine_Jari99 shows them; TextBoxX4 holds the chosen
    ''' group's approved sum.
    ''' </summary>
    Private Sub set_jammablag()
        ' Rows with code_g 0 are deleted from all three proposal tables before any sum is taken,
        ' so they never count in the totals below.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)
        ' The same six-key filter is applied to every sum below, so all totals refer to one unit
        ' and one salmali.
        Dim shart As String = " code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " "
        Dim dt As DataTable

        ' TextBoxX4 gets the approved sum for the group picked in ComboBoxEx1, using the same
        ' code_k rule as dg_show. A NULL sum becomes an empty string, and Val turns that into "0".
        dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where code_k='" & IIf(ComboBoxEx1.SelectedIndex = 0, "1", "2") & "' and " & shart, ClsFunction.DataType.DataTable)
        TextBoxX4.Text = If(dt.Rows.Count > 0, Val(dt.Rows(0).Item(0).ToString).ToString, "")

        ' TextBoxX3 is the approved revenue total, the sum of mab_boje_m.
        dt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where " & shart, ClsFunction.DataType.DataTable)
        TextBoxX3.Text = If(dt.Rows.Count > 0, Val(dt.Rows(0).Item(0).ToString).ToString, "")

        Dim mab_maliat As Double = 0, mab_bartar As Double = 0
        ' Each budje_masaref row with Id 4, 5, 6 or -2 is split by its darsadmd percentage. For
        ' example, MabMs 1,000 with darsadmd 30 gives 300 to MabMsh and 700 to MabMsd. Each sum is
        ' rounded to whole units after dividing by 100.
        Dim dtm As DataTable = objDbfunctions.FunQry(" select round(sum(MabMs*darsadmd)/100,0) as MabMsh, round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd " &
                " from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and " & shart, ClsFunction.DataType.DataTable)
        If dtm.Rows.Count > 0 Then
            mab_maliat = Val(dtm.Rows(0).Item("MabMsh").ToString)
            mab_bartar = Val(dtm.Rows(0).Item("MabMsd").ToString)
        End If

        dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k=1 and " & shart, ClsFunction.DataType.DataTable)
        ' Current spending (TextBoxX7) is the approved code_k 1 total plus the MabMsh share. If no
        ' row exists, only the share is shown.
        TextBoxX7.Text = If(dt.Rows.Count > 0, Val(dt.Rows(0).Item(0).ToString) + mab_maliat, mab_maliat)

        ' The current share of revenue is each row's mab_boje_m times its sahm_jari_m percent. For
        ' example, 5,000,000 at 40 gives 2,000,000. The result is rounded after the sum.
        dt = objDbfunctions.FunQry("select round(sum(mab_boje_m*sahm_jari_m)/100,0) from budje_pishnahadi_daramad where " & shart, ClsFunction.DataType.DataTable)
        TextBoxX6.Text = If(dt.Rows.Count > 0, Val(dt.Rows(0).Item(0).ToString).ToString, "")

        dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k<>1 and " & shart, ClsFunction.DataType.DataTable)
        ' Development spending (TextBoxX10) is the approved total of every code_k other than 1,
        ' plus the MabMsd share.
        TextBoxX10.Text = If(dt.Rows.Count > 0, Val(dt.Rows(0).Item(0).ToString) + mab_bartar, mab_bartar)

        ' These lines must run in this order, because each one reads boxes that the handlers have
        ' already formatted with commas. Example: X3 10,000, X6 4,000, X7 3,000, X10 5,000 give X9
        ' 6,000, X5 1,000, X8 1,000, X1 8,000 and X2 2,000. X2 always equals X5 plus X8.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))

        ' sabt_form true locks the whole current row. Otherwise columns 0–3 (code, name and the
        ' two proposed values) are locked, and mab_mosavab in column 5 stays editable.
        Try
            If sabt_form = True Then
                DataGridView1.CurrentRow.ReadOnly = True
            Else
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                DataGridView1.CurrentRow.Cells(3).ReadOnly = True
                ' Column 8 is code_m, so the approved-count cell stays editable only on rows whose
                ' code_m is 1. The total row has code_m 0 and is locked. The Catch covers a grid
                ' with no current row.
                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> 1 Then DataGridView1.CurrentRow.Cells(4).ReadOnly = True
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
