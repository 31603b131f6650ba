' Handles two events of a report form. The Load handler prepares the database for the current
' fiscal year (set_data.id_salmali): it normalizes names in Coding, recomputes each Coding row's
' packed hierarchical code CodeH, and rewrites two stored procedures and one view. The ComboBox8
' handler then shows exactly one report tab per selected index and resets that tab's inputs. Every
' statement goes through objDbfunctions.FunQry, and both handlers read the shared set_data values.
' The ALTER statements in Load redefine objects on each load, so those objects must already exist
' in the database.
Imports SelbeTo.ClsFunction.CrystalReportViewerSettings
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports fensaro
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps ComboBox8 indices 0 to 6 onto seven tabs, making one visible and hiding the rest; an
    ''' index outside that range leaves every tab as it was.
    ''' </summary>
    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        ' The two toolbar buttons are hidden first so that only index 6, which shows them again
        ' below, ever leaves them visible.
        ToolStripButton1.Visible = False
        ToolStripButton3.Visible = False

        ' Runs on every selection change, before any tab is chosen, and sets the Sabt flag back to
        ' '0' on Coding rows matching the fiscal-year condition or having CodeDy '00'.
        objDbfunctions.FunQry("update Coding set Sabt='0'   where  (Salmali=' " + set_data.id_salmali + "'  or  CodeDy='00' )   ", ClsFunction.DataType.DataTable)

        ' Index 0 puts both of that tab's combo boxes back on their first item and moves focus to
        ' c1.
        If Me.ComboBox8.SelectedIndex = 0 Then
            TabItem1.Visible = True
            TabItem4.Visible = False
            TabItem6.Visible = False
            TabItem2.Visible = False
            TabItem3.Visible = False
            TabItem5.Visible = False
            TabItem7.Visible = False
            Me.c2.SelectedIndex = 0
            Me.c1.SelectedIndex = 0
            Me.c1.Focus()

        End If

        If Me.ComboBox8.SelectedIndex = 1 Then
            TabItem1.Visible = False
            TabItem4.Visible = True
            TabItem6.Visible = False
            TabItem2.Visible = False
            TabItem3.Visible = False
            TabItem5.Visible = False
            TabItem7.Visible = False
            Dim min As Integer
            Dim max As Integer
            ' The item count and selection are saved before the list is cleared so the earlier
            ' choice can be kept when the rebuilt list has the same length.
            max = c11.Items.Count
            min = c11.SelectedIndex
            c11.Items.Clear()
            ' The item list depends on c21's value at this point, before c21 is reset further
            ' down. Any index other than 2 gives five items, and index 2 gives three.
            If Me.c21.SelectedIndex <> 2 Then

                c11.Items.Add("بودجه پیشنهادی")
                c11.Items.Add("بودجه مصوب")
                c11.Items.Add("اصلاح و متمم پیشنهادی بودجه")
                c11.Items.Add("اصلاح و متمم مصوب بودجه")
                c11.Items.Add("فرم خالی")
            Else
                c11.Items.Add("بودجه مصوب")
                c11.Items.Add("اصلاح و متمم مصوب بودجه")
                c11.Items.Add("فرم خالی")

            End If
            ' For example, if c21 moves from index 0 to index 2, the count drops from 5 to 3 and
            ' the selection falls back to 0. If the count is unchanged, the saved index is
            ' restored.
            If c11.Items.Count <> max Then
                c11.SelectedIndex = 0
            Else
                c11.SelectedIndex = min
            End If

            ' c31 is enabled and set to its first item only when c21 is at index 1; otherwise it
            ' is disabled and its selection is cleared.
            If Me.c21.SelectedIndex <> 1 Then
                c31.Enabled = False
                c31.SelectedItem = Nothing
            Else
                c31.SelectedIndex = 0
                c31.Enabled = True
            End If
            ' These resets run after the checks above, so those checks saw c21's earlier index,
            ' not 0.
            c11.SelectedIndex = 0
            c21.SelectedIndex = 0
            t11.Text = set_data.date_roze

            TabItem5.Visible = False
        End If

        If Me.ComboBox8.SelectedIndex = 2 Then
            TabItem1.Visible = False
            TabItem4.Visible = False
            TabItem6.Visible = True
            TabItem2.Visible = False
            TabItem3.Visible = False
            TabItem5.Visible = False
            TabItem7.Visible = False
            ' Indices 2 through 6 each show their own tab and then call reset.
            reset()
        End If


        If Me.ComboBox8.SelectedIndex = 3 Then
            TabItem1.Visible = False
            TabItem4.Visible = False
            TabItem6.Visible = False
            TabItem2.Visible = True
            TabItem3.Visible = False
            TabItem5.Visible = False
            TabItem7.Visible = False
            reset()
        End If

        If Me.ComboBox8.SelectedIndex = 4 Then
            TabItem1.Visible = False
            TabItem4.Visible = False
            TabItem6.Visible = False
            TabItem2.Visible = False
            TabItem5.Visible = False
            TabItem3.Visible = True
            TabItem7.Visible = False
            reset()
        End If


        If Me.ComboBox8.SelectedIndex = 5 Then
            TabItem1.Visible = False
            TabItem4.Visible = False
            TabItem6.Visible = False
            TabItem2.Visible = False
            TabItem3.Visible = False
            TabItem5.Visible = True
            TabItem7.Visible = False
            reset()
        End If
        ' Index 6 is the only case that shows ToolStripButton1 and ToolStripButton3 again.
        If Me.ComboBox8.SelectedIndex = 6 Then
            TabItem1.Visible = False
            TabItem4.Visible = False
            TabItem6.Visible = False
            TabItem2.Visible = False
            TabItem3.Visible = False
            TabItem5.Visible = False
            TabItem7.Visible = True
            ToolStripButton1.Visible = True
            ToolStripButton3.Visible = True

            reset()
        End If

    End Sub


    Private Sub Form_GozareshTajmi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the Arabic yeh character with the Persian yeh in every Coding name, so text
        ' matching on Name sees one form of the letter.
        objDbfunctions.FunQry("update Coding set Name=REPLACE(Name,'ي',N'ی')", ClsFunction.DataType.DataTable)
        ' CodeH packs a row's level codes into one number, and this pass fills first-level rows
        ' (CodeK set, CodeM '0') as 100*CodeG + CodeK. For example, G=1 and K=2 give 102. Rows
        ' with CodeG 6 or 7 are skipped by all four passes.
        objDbfunctions.FunQry("update   Coding  set  CodeH=POWER(10,2)*CodeG +CodeK where CodeG<>'6' and CodeG<>'7' and   CodeK>0 and CodeM='0' " & _
                              "and  salmali=" & Trim(set_data.id_salmali) + "  ", ClsFunction.DataType.DataTable)
        ' Second-level rows (CodeM set, CodeT1 '0') get 10^5*G + 10^3*K + M. For example, G=1,
        ' K=2, M=5 give 102005. Each sub-code must fit in its three-digit slot, or it carries into
        ' the next slot.
        objDbfunctions.FunQry("update   Coding  set  CodeH=POWER(10, 5) * CodeG + POWER(10, 3) * CodeK + CodeM where   CodeG<>'6' and CodeG<>'7' and   CodeM>0 " & _
                              "and  CodeT1='0'  and  salmali=" & Trim(set_data.id_salmali) + " ", ClsFunction.DataType.DataTable)
        ' Third-level rows (CodeT1 set, CodeT2 '0') get 10^8*G + 10^6*K + 10^3*M + T1. For
        ' example, 1, 2, 5, 7 give 102005007.
        objDbfunctions.FunQry("update   Coding  set  CodeH=POWER(10, 8) * CodeG + POWER(10, 6) * CodeK + POWER(10, 3) * CodeM + CodeT1 where  CodeG<>'6' and CodeG<>'7' and   CodeT1>0 " & _
                              "and CodeT2='0'  and  salmali=" & Trim(set_data.id_salmali) + " ", ClsFunction.DataType.DataTable)
        ' Fourth-level rows use 10^11 for CodeG, which is beyond the int range. Every part is
        ' therefore cast to numeric(18,0) before multiplying. For example, 1, 2, 5, 7, 3 give
        ' 102005007003.
        objDbfunctions.FunQry("update   Coding  set CodeH= cast(100000000000 *  cast (CodeG as numeric(18,0))  as  numeric(18,0)) + cast (POWER(10, 9) * cast (CodeK as numeric(18,0))  + POWER(10, 6) * cast (CodeM as numeric(18,0))  + POWER(10, 3) * cast (CodeT1 as numeric(18,0))  + cast (CodeT2 as numeric(18,0))  as  numeric(18,0)) where  CodeG<>'6' and CodeG<>'7' and   CodeT2>'0' " & _
                              " and  salmali=" & Trim(set_data.id_salmali) + "  ", ClsFunction.DataType.DataTable)
        Dim sql As String = ""
        ' Redefines tafrig_bodje_9 for code_g '6' rows of budje_pishnahadi_daramad_show, filtered
        ' by fiscal year @sal and @Id. The join to sanad_jam(@date, @Id) runs over every code
        ' column.
        sql = " ALTER PROCEDURE [dbo].[tafrig_bodje_9]   ( @sal int,@date char(10),@Id int)"
        sql += " AS"
        sql += " SELECT        dbo.budje_pishnahadi_daramad_show.code_g, dbo.budje_pishnahadi_daramad_show.code_k, dbo.budje_pishnahadi_daramad_show.code_m, dbo.budje_pishnahadi_daramad_show.code_t, "
        sql += " dbo.budje_pishnahadi_daramad_show.code_t2, dbo.budje_pishnahadi_daramad_show.code_hk, dbo.budje_pishnahadi_daramad_show.name_k, dbo.budje_pishnahadi_daramad_show.code_hm, "
        sql += "   dbo.budje_pishnahadi_daramad_show.name_m, dbo.budje_pishnahadi_daramad_show.code_ht, dbo.budje_pishnahadi_daramad_show.name_t, dbo.budje_pishnahadi_daramad_show.code_h_t2, "
        ' jam_vosoli is mab_bas minus mab_bad from the posted totals, divided by 1000 and rounded.
        ' It becomes 0 when no posting row matched, because the subtraction is then NULL.
        sql += "   dbo.budje_pishnahadi_daramad_show.name_t2, CASE WHEN (sanad_jam_1.mab_bas - sanad_jam_1.mab_bad) IS NOT NULL THEN round((sanad_jam_1.mab_bas - sanad_jam_1.mab_bad) / 1000, 0) "
        ' Each budget amount column gets the same treatment: NULL becomes 0, and any other value
        ' is divided by 1000 and rounded.
        sql += "   ELSE 0 END AS jam_vosoli, CASE WHEN dbo.budje_pishnahadi_daramad_show.mab_boje_p IS NOT NULL THEN round(dbo.budje_pishnahadi_daramad_show.mab_boje_p / 1000, 0) " & _
               " ELSE 0 END AS mab_boje_p, "
        sql += "   dbo.budje_pishnahadi_daramad_show.sahm_jari, CASE WHEN dbo.budje_pishnahadi_daramad_show.mab_boje_m IS NOT NULL "
        sql += "   THEN round(dbo.budje_pishnahadi_daramad_show.mab_boje_m / 1000, 0)  ELSE 0 END AS mab_boje_m, dbo.budje_pishnahadi_daramad_show.sahm_jari_m, "
        sql += "   CASE WHEN dbo.budje_pishnahadi_daramad_show.mab_boje_motamem IS NOT NULL THEN round(dbo.budje_pishnahadi_daramad_show.mab_boje_motamem / 1000, 0) " & _
               " ELSE 0 END AS mab_boje_motamem, "
        sql += "   dbo.budje_pishnahadi_daramad_show.sahm_jarie_motamem, CASE WHEN dbo.budje_pishnahadi_daramad_show.mab_boje_motamem_p IS NOT NULL "
        sql += "    THEN round(dbo.budje_pishnahadi_daramad_show.mab_boje_motamem_p / 1000, 0)  ELSE 0 END AS mab_boje_motamem_p, dbo.budje_pishnahadi_daramad_show.sahm_jarie_motamem_p, "
        sql += "    dbo.budje_pishnahadi_daramad_show.SabtOs, dbo.budje_pishnahadi_daramad_show.SabtSh, dbo.budje_pishnahadi_daramad_show.SabtBa, dbo.budje_pishnahadi_daramad_show.SabtDa, "
        sql += "    dbo.budje_pishnahadi_daramad_show.SabtDy, dbo.budje_pishnahadi_daramad_show.Sath, dbo.budje_pishnahadi_daramad_show.Id"
        ' A left outer join keeps budget rows that have no postings up to @date, so they still
        ' appear, with a zero collected amount.
        sql += " FROM            dbo.budje_pishnahadi_daramad_show LEFT OUTER JOIN"
        sql += "    dbo.sanad_jam(@date, @Id) AS sanad_jam_1 ON dbo.budje_pishnahadi_daramad_show.Salmali = sanad_jam_1.salmali AND dbo.budje_pishnahadi_daramad_show.code_g = sanad_jam_1.code_g AND "
        sql += "    dbo.budje_pishnahadi_daramad_show.code_k = sanad_jam_1.code_k AND dbo.budje_pishnahadi_daramad_show.code_m = sanad_jam_1.code_m AND "
        sql += "    dbo.budje_pishnahadi_daramad_show.code_t = sanad_jam_1.code_t AND dbo.budje_pishnahadi_daramad_show.code_t2 = sanad_jam_1.code_t2 AND "
        sql += "    dbo.budje_pishnahadi_daramad_show.code_a = sanad_jam_1.code_a AND dbo.budje_pishnahadi_daramad_show.code_sh = sanad_jam_1.code_sh AND "
        sql += "   dbo.budje_pishnahadi_daramad_show.code_b = sanad_jam_1.code_b AND dbo.budje_pishnahadi_daramad_show.code_da = sanad_jam_1.code_da AND "
        sql += "   dbo.budje_pishnahadi_daramad_show.code_dy = sanad_jam_1.code_dy AND  dbo.budje_pishnahadi_daramad_show.Id =@Id "
        sql += "  WHERE        (dbo.budje_pishnahadi_daramad_show.Salmali = @sal) AND (dbo.budje_pishnahadi_daramad_show.code_g = '6') AND ( dbo.budje_pishnahadi_daramad_show.Id =@Id) "
        objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)

        ' Redefines tafrig_bodje_10 for code_g '7' rows of boje_jam. Here the posted amount is
        ' mab_bad minus mab_bas, the opposite sign of the procedure above.
        sql = " ALTER PROCEDURE [dbo].[tafrig_bodje_10]   ( @sal int,@date char(10),@Id int)"
        sql += " AS"
        sql += " SELECT     dbo.boje_jam.code_g, dbo.boje_jam.code_k, dbo.boje_jam.code_m, "
        sql += "       dbo.boje_jam.code_t, dbo.boje_jam.code_t2, dbo.boje_jam.code_hk, "
        sql += "    dbo.boje_jam.name_k, dbo.boje_jam.code_hm, dbo.boje_jam.name_m, "
        sql += "    dbo.boje_jam.code_ht, dbo.boje_jam.name_t, dbo.boje_jam.code_h_t2, "
        sql += "    dbo.boje_jam.name_t2, CASE WHEN (dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas) IS NOT NULL  and  dbo.sanad_jam.code_k<'3'"
        ' The posted amount is split by code_k: codes below '3' (a string comparison) go to
        ' sahme_etabarat_jari, and code '3' goes to sahme_etabarat_omrani. Unmatched rows have a
        ' NULL code_k and get 0 in both columns.
        sql += "    THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/1000,0) ELSE 0 END AS sahme_etabarat_jari, CASE WHEN dbo.sanad_jam.code_k='3' "
        sql += "    THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/1000,0) ELSE 0 END AS sahme_etabarat_omrani,  CASE WHEN (dbo.boje_jam.mab_boje_p) IS NOT NULL "
        sql += "   THEN round(dbo.boje_jam.mab_boje_p/1000,0) ELSE 0 END as mab_boje_p,  CASE WHEN (dbo.boje_jam.mab_boje_m) IS NOT NULL "
        sql += "    THEN round(dbo.boje_jam.mab_boje_m/1000,0) ELSE 0 END as mab_boje_m,  CASE WHEN (dbo.boje_jam.mab_boje_motamem_p) IS NOT NULL "
        sql += "   THEN round( dbo.boje_jam.mab_boje_motamem_p/1000,0) ELSE 0 END as mab_boje_motamem_p,  CASE WHEN (dbo.boje_jam.mab_boje_motamem) IS NOT NULL "
        sql += "    THEN round(dbo.boje_jam.mab_boje_motamem/1000,0) ELSE 0 END as mab_boje_motamem"
        sql += "  ,  dbo.boje_jam.SabtOs, dbo.boje_jam.SabtSh, dbo.boje_jam.SabtBa, dbo.boje_jam.SabtDa, dbo.boje_jam.SabtDy"
        sql += " FROM         dbo.boje_jam LEFT OUTER JOIN"
        sql += "      dbo.sanad_jam ( @date,@Id ) ON dbo.boje_jam.salmali = dbo.sanad_jam.salmali  "
        sql += "     and   dbo.boje_jam.code_g = dbo.sanad_jam.code_g AND "
        sql += "      dbo.boje_jam.code_k = dbo.sanad_jam.code_k AND "
        sql += "      dbo.boje_jam.code_m = dbo.sanad_jam.code_m AND "
        sql += "      dbo.boje_jam.code_t = dbo.sanad_jam.code_t AND "
        sql += "      dbo.boje_jam.code_t2 = dbo.sanad_jam.code_t2 AND "
        sql += "      dbo.boje_jam.code_a = dbo.sanad_jam.code_a AND "
        sql += "       dbo.boje_jam.code_sh = dbo.sanad_jam.code_sh AND "
        sql += "      dbo.boje_jam.code_b = dbo.sanad_jam.code_b AND "
        sql += "      dbo.boje_jam.code_da = dbo.sanad_jam.code_da AND "
        sql += "     dbo.boje_jam.code_dy = dbo.sanad_jam.code_dy and  (dbo.boje_jam.code_g = '7')and  (dbo.boje_jam.Id =@Id  ) "
        sql += "  WHERE     dbo.boje_jam.salmali=@sal and  (dbo.boje_jam.code_g = '7')  and  (dbo.boje_jam.Id =@Id  ) "
        objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)


        ' The serch_hasabHazine view is rebuilt with a year-dependent filter. Before year 1402 it
        ' keeps code_k 1 or 2 rows that have code_t2 set. From 1402 it requires code_t2 for code_k
        ' 1, code_t for code_k 2, and code_m for code_k 3. Both versions keep only code_g '7' and
        ' code_dy '00'.
        If set_data.id_salmali < 1402 Then
            objDbfunctions.FunQry("ALTER VIEW [dbo].[serch_hasabHazine] AS " & _
                                  " SELECT        Salmali, code_a, code_sh, code_b, code_da, code_dy, code_g, code_k, code_m, code_t, code_t2, code_h, name_h, code_hk, name_k, code_hm, name_m, code_ht, name_t, code_h_t2, " & _
                                  "name_t2 FROM            dbo.serch_hasab WHERE        (code_g = '7') AND (code_k = 1 OR " & _
                                  "      code_k = 2) AND (code_t2 > 0) AND (code_dy = '00') ", ClsFunction.DataType.DataTable)
        Else
            objDbfunctions.FunQry("ALTER VIEW [dbo].[serch_hasabHazine] AS " & _
                                  " SELECT        Salmali, code_a, code_sh, code_b, code_da, code_dy, code_g, code_k, code_m, code_t, code_t2, code_h, name_h, code_hk, name_k, code_hm, name_m, code_ht, name_t, code_h_t2, " & _
                                  "name_t2 FROM            dbo.serch_hasab WHERE       ( (code_g = '7' AND code_k = 1 AND code_t2 > 0 ) or   (code_g = '7' AND code_k = 2 AND code_t > 0 ) or   (code_g = '7' AND code_k = 3 AND code_m > 0 ))  AND (code_dy = '00')", ClsFunction.DataType.DataTable)
        End If
        Try


        Catch ex As Exception

        End Try

        ' The form-level code fields are set to 0 on every load, before F1settings is called with
        ' the current user id.
        code_a = 0
        code_sh = 0
        code_b = 0
        code_da = 0
        code_dy = 0

        F1settings(set_data.user_Id)
    End Sub

End Class
