' These handlers rebuild the proposed budget rows in budje_pishnahadi_hazinejari for the fiscal
' year held in set_data. Each rebuild deletes that year's rows, then reinserts one summed row per
' key from budje_pishnahadi_hazinejariE. dg_show then redraws the grid. The year, unit codes and
' set_narmafzar.NoeMali are shared state read by every handler, and each rebuild must run its
' delete before its insert.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Form_Budget_Pishnahadi_Daramad99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in this order: refuse if a proposal is already recorded, then do the per-year setup,
    ''' then rebuild and refresh.
    ''' </summary>
    Private Sub طبقبخشنامهسازمانToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles طبقبخشنامهسازمانToolStripMenuItem.Click
        Dim D1 As New DataTable
        ' Each unit code has its single quotes doubled so it cannot end the SQL literal. Val turns
        ' a non-numeric id_salmali into 0.
        D1 = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1'  and " & _
                                             "code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "'" & _
                       " and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        ' Any matching budje_date row with sabt_pishnahadi='1' means this unit's proposal for the
        ' year is already recorded, so only the error message is shown and no table is touched.
        If D1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' For 1402 and later the splash form runs modally with noe set to 72, so the rebuild
            ' below starts only after it closes.
            If set_data.salmali >= 1402 Then
                SplashScreen1.noe = 72
                SplashScreen1.ShowDialog()
            End If
            ' The 1400, 1401 and 1402-and-later branches exclude each other, so at most one runs.
            ' The Soft_Version update has no WHERE clause, so it resets the flag on every row.
            If set_data.salmali = 1400 Then
                objDbfunctions.FunQry("  update Soft_Version set   EditeBodje=0 ", ClsFunction.DataType.DataTable)
                Form_Main_mali_a1.setbodjeshahrdari1400()
            End If

            If set_data.salmali = 1401 Then

                objDbfunctions.FunQry("  update Soft_Version set   EditeBodje1401=0 ", ClsFunction.DataType.DataTable)
                Form_Main_mali_a1.setbodjeshahrdari1401()

            End If
            ' The delete must come first, or the insert would add a second copy of every summed
            ' row. Both statements filter code_k>1, so rows with code_k of 1 or less stay as they
            ' are. For example, two E rows sharing all eleven keys with mab_pishnadi 100 and 250
            ' become one row with 350. The insert has no column list, so its select order must
            ' match the target table, and DateSabt, Mab1 and Mab2 are filled with constants rather
            ' than copied.
            If set_data.salmali >= 1402 Then
                objDbfunctions.FunQry(" delete budje_pishnahadi_hazinejari where salmali=" & Val(set_data.id_salmali) & " and code_k>1 ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("insert into budje_pishnahadi_hazinejari select salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,sum( tadad_g_salmagabl) as tadad_g_salmagabl, sum(mab_g_salmagabl) as mab_g_salmagabl,sum( tadad_mosavab_salgab) as tadad_mosavab_salgab, sum(mab_mosavab_salgabl)as mab_mosavab_salgabl, sum(tadad_pishnadi)as tadad_pishnadi,      sum(    mab_pishnadi)as mab_pishnadi, sum(tadad_mosavab) as tadad_mosavab, sum(mab_mosavab) as mab_mosavab, sum(tadad_motamem) as tadad_motamem,sum( mab_motamem)as mab_motamem, sum(tadad_motamem_p)as tadad_motamem_p,sum( mab_motamem_p) as mab_motamem_p, '' as DateSabt,0 as Mab1 ,0 as Mab2  FROM            budje_pishnahadi_hazinejariE where   code_k>1  and salmali=" & Val(set_data.id_salmali) & "  group by salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)
            End If

            ' The grid reloads only on this path, not when the guard above stops the handler.
            dg_show()

        End If
    End Sub

    ''' <summary>
    ''' Does the same code_k&gt;1 rebuild, but without the budje_date check or the splash, so it
    ''' also overwrites a year whose proposal is recorded. Before 1402 it only refreshes the grid.
    ''' </summary>
    Private Sub کدهایعمرانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کدهایعمرانیToolStripMenuItem.Click
        If set_data.salmali >= 1402 Then


            objDbfunctions.FunQry(" delete budje_pishnahadi_hazinejari where salmali=" & Val(set_data.id_salmali) & " and code_k>1 ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_pishnahadi_hazinejari select salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,sum( tadad_g_salmagabl) as tadad_g_salmagabl, sum(mab_g_salmagabl) as mab_g_salmagabl,sum( tadad_mosavab_salgab) as tadad_mosavab_salgab, sum(mab_mosavab_salgabl)as mab_mosavab_salgabl, sum(tadad_pishnadi)as tadad_pishnadi,      sum(    mab_pishnadi)as mab_pishnadi, sum(tadad_mosavab) as tadad_mosavab, sum(mab_mosavab) as mab_mosavab, sum(tadad_motamem) as tadad_motamem,sum( mab_motamem)as mab_motamem, sum(tadad_motamem_p)as tadad_motamem_p,sum( mab_motamem_p) as mab_motamem_p, '' as DateSabt,0 as Mab1 ,0 as Mab2  FROM            budje_pishnahadi_hazinejariE where   code_k>1  and salmali=" & Val(set_data.id_salmali) & "  group by salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)
        End If
        dg_show()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If set_data.salmali >= 1402 Then


            ' NoeMali 3 rebuilds only rows with code_k>1, NoeMali 1 rebuilds the whole year, and
            ' any other value leaves the table unchanged.
            If set_narmafzar.NoeMali = 3 Then
                objDbfunctions.FunQry(" delete budje_pishnahadi_hazinejari where salmali=" & Val(set_data.id_salmali) & " and code_k>1 ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("insert into budje_pishnahadi_hazinejari select salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,sum( tadad_g_salmagabl) as tadad_g_salmagabl, sum(mab_g_salmagabl) as mab_g_salmagabl,sum( tadad_mosavab_salgab) as tadad_mosavab_salgab, sum(mab_mosavab_salgabl)as mab_mosavab_salgabl, sum(tadad_pishnadi)as tadad_pishnadi,      sum(    mab_pishnadi)as mab_pishnadi, sum(tadad_mosavab) as tadad_mosavab, sum(mab_mosavab) as mab_mosavab, sum(tadad_motamem) as tadad_motamem,sum( mab_motamem)as mab_motamem, sum(tadad_motamem_p)as tadad_motamem_p,sum( mab_motamem_p) as mab_motamem_p, '' as DateSabt,0 as Mab1 ,0 as Mab2  FROM            budje_pishnahadi_hazinejariE where   code_k>1  and salmali=" & Val(set_data.id_salmali) & "  group by salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)

            End If
            If set_narmafzar.NoeMali = 1 Then
                ' Neither this delete nor its insert filters on code_k, so both cover the same
                ' whole-year row set, including rows with code_k of 1 or less.
                objDbfunctions.FunQry(" delete budje_pishnahadi_hazinejari where salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("insert into budje_pishnahadi_hazinejari select salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,sum( tadad_g_salmagabl) as tadad_g_salmagabl, sum(mab_g_salmagabl) as mab_g_salmagabl,sum( tadad_mosavab_salgab) as tadad_mosavab_salgab, sum(mab_mosavab_salgabl)as mab_mosavab_salgabl, sum(tadad_pishnadi)as tadad_pishnadi,      sum(    mab_pishnadi)as mab_pishnadi, sum(tadad_mosavab) as tadad_mosavab, sum(mab_mosavab) as mab_mosavab, sum(tadad_motamem) as tadad_motamem,sum( mab_motamem)as mab_motamem, sum(tadad_motamem_p)as tadad_motamem_p,sum( mab_motamem_p) as mab_motamem_p, '' as DateSabt,0 as Mab1 ,0 as Mab2  FROM            budje_pishnahadi_hazinejariE where    salmali=" & Val(set_data.id_salmali) & "  group by salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)

            End If

        End If

        ' The refresh runs on every path, whatever the year or NoeMali.
        dg_show()

    End Sub
End Class
