' Reopens a saved monthly record for editing, manages per-entry state when t6 changes, and opens
' related dialogs from the context menu. edite_k checks its inputs, then runs a series of blocking
' queries: another user's lock row, later computed months, a posted document, and a tax-payment
' record. Only if all pass does it ask for confirmation, reset sabt and delete the computed rows
' for the period. Every query is scoped by the form-level fields code_a, code_sh, code_b, code_da
' and code_dy. Handlers share dt, insert_aval, ediet_aval and code_personel.
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports Fensaro
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early Exit Sub happens before any write, so a refused edit leaves the database
    ''' unchanged. The UPDATE and DELETE statements only run after all checks pass and the user
    ''' answers Yes.
    ''' </summary>
    Private Sub edite_k()
        If Val(t1.Text) = 0 Then
            ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(t3.Text) = 0 Then
            ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Blocks the edit when FrmFlagShow has a row for this form name and the same key values
        ' but a different CodeKarbar. The message then names that row's NameKarbar.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(t1.Text) & "/" & Val(t3.Text) & "/" & Trim(c1.SelectedIndex + 1).ToString & "/" & Val(Trim(t6.Text)) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Finds saved rows (sabt='1') of p_M_Mohasebe_Hogog for the same code_estakhdam that lie
        ' after the selected period. The month is SelectedIndex + 1, so index 2 means month 3.
        ' Matching rows are in year Val(t3.Text) with mah_jari above '3', or in any later
        ' sal_jari.
        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_estakhdam='" & Val(t1.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  sabt='1' AND((sal_jari='" & Val(t3.Text) & "' and mah_jari>'" & Val(c1.SelectedIndex + 1).ToString & "')or sal_jari>'" & Val(t3.Text) & "') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' A nonzero BSH bypasses this check and the similar checks at the sanad2 and
        ' P_SanadPardakhtMaliyat queries.
        If dt.Rows.Count > 0 And BSH = 0 Then
            ShowMessage(1, " برای ماه بعد حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If NoeMali <> 0 Then
            ' The key has the form "shr_" + t3 + "_" + set_mah(month) + "_" + t1. The same pattern
            ' is matched in sanad2 here and in sanad_kol in t6_TextChanged. noe_atf_p_m is built
            ' but not used in this block.
            Dim noe_atf = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(Trim(c1.SelectedIndex + 1).ToString) & "_" & Trim(t1.Text))
            Dim noe_atf_p_m = Trim("sph_" & Trim(t3.Text) & "_" & DateFunction.set_mah(Trim(c1.SelectedIndex + 1).ToString))
            dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & Replace(noe_atf, "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And BSH = 0 Then
                ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        dt = objDbfunctions.FunQry("select Id from P_SanadPardakhtMaliyat where   Sal='" & Replace(Trim(t3.Text), "'", "''") & "' and  mah='" & Trim(c1.SelectedIndex + 1).ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 And BSH = 0 Then
            ShowMessage(1, "برای ماه فوق پرداخت مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The Yes/No prompt only appears after every blocking check has passed.
        If ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The sanad2 lookup runs again after the prompt, so a document posted while the dialog was
        ' open still stops the edit.
        If NoeMali <> 0 Then
            Dim noe_atf = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(Trim(c1.SelectedIndex + 1).ToString) & "_" & Trim(t1.Text))
            Dim noe_atf_p_m = Trim("sph_" & Trim(t3.Text) & "_" & DateFunction.set_mah(Trim(c1.SelectedIndex + 1).ToString))
            dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & Replace(noe_atf, "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And BSH = 0 Then
                ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' Marks the monthly entry rows for this code_estakhdam and period as unsaved (sabt='0')
        ' instead of deleting them.
        objDbfunctions.FunQry(" update p_Ev_Etelaate_Mahane set  sabt='0' where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
        ' Unlike the deletes that follow, this one has no code_estakhdam filter. It removes
        ' p_M_Mohasebe_Hogog_Mohasebe rows for the whole period under the current key values.
        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog_Mohasebe where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "    ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from P_Mashmol where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' set_sabt_edit runs only after the period's computed rows are gone.
        set_sabt_edit()
        Me.ActiveControl = DataGridView1
        ' An exception from a grid with fewer than two rows or five columns is swallowed. In that
        ' case rdif keeps its previous value, because it is only set to -1 once the cell
        ' assignment succeeds.
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(1).Cells(4)
            rdif = -1
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        edite_k()
    End Sub

    Private Sub t6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.TextChanged

        ' This delete depends on the previous value of code_personel. That field is only cleared
        ' further down this handler, so the delete must stay before that reset.
        If insert_aval = True And ediet_aval = False And ToolStripButton4.Enabled = True Then
            Try
                objDbfunctions.FunQry("delete from p_Ev_Etelaate_Mahane  where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(code_personel, "'", "''") & "'", ClsFunction.DataType.DataTable)
            Catch ex As Exception

            End Try
        Else

        End If

        Dim dt_m As New DataTable
        ' Looks for entries with code_p equal to t6 in any earlier period: same year with a lower
        ' mah_jari, or any earlier sal_jari. The previous-month document check below only applies
        ' when such history exists.
        dt_m = objDbfunctions.FunQry(" select flag from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ((sal_jari=" & Val(t3.Text) & " and mah_jari<" & Val(c1.SelectedIndex) + 1 & " )or sal_jari<" & Val(t3.Text) & ") and code_p='" & Replace(t6.Text, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt_m.Rows.Count > 0 Then
            If Trim(t6.Text) <> "" Then
                ' Takes day 10 of the selected Shamsi month, converts it to a Gregorian date,
                ' subtracts one month and converts back. Mid(…,1,4) and Mid(…,6,2) read the year
                ' and month from that result. For example, "1402/02/10" with t1 "25" gives the key
                ' "shr_1402_02_25".
                Dim date_ As DateTime = DateAdd(DateInterval.Month, -1, CDate(shamsi_to_miliadi.tabdil(Trim(t3.Text) & "/" & DateFunction.set_mah(Trim(c1.SelectedIndex + 1).ToString) & "/" & "10")))
                Dim dtouren As String = MiladiToShamsi.tabdil(date_.Year, date_.Month, date_.Day)
                Dim noe_atf = Trim("shr_" & Mid(dtouren, 1, 4) & "_" & Mid(dtouren, 6, 2) & "_" & Trim(t1.Text))
                dt_m = objDbfunctions.FunQry("select code_s,date_s,sharh_articl,code_h,name_t as name_h ,mab_bad as bad,mab_bas as bas,code_g,code_k,code_m,code_t from sanad_kol where noe_atf='" & Replace(noe_atf, "'", "''") & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by r ", ClsFunction.DataType.DataTable)
                ' Missing previous-month document rows only block entry when
                ' SabtHogogBadonSanadMAhGAbl is False. In that case t6 and t7 are cleared and the
                ' grid is emptied.
                If dt_m.Rows.Count < 1 And SabtHogogBadonSanadMAhGAbl = False Then
                    ShowMessage(1, "برای ماه قبل سند ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    code_personel = ""
                    ' Clearing t6 raises this same TextChanged handler again, this time with an
                    ' empty t6.
                    t6.Clear()

                    t7.Clear()
                    t6.Focus()
                    Try
                        DataGridView1.Rows.Clear()
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If

        ' code_personel is reset on every change, whichever branch ran above.
        code_personel = ""
        Dim datatable As New System.Data.DataTable
        ' The N prefix sends code_p as a Unicode literal. If the selected period already has a row
        ' for this code_p, insert_aval becomes False, which turns off the delete at the top of
        ' this handler for later changes.
        datatable = objDbfunctions.FunQry(" SELECT magdar,moavage from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If datatable.Rows.Count > 0 Then
            insert_aval = False
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub تعریفپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفپرسنلToolStripMenuItem.Click
        ' The dialog is shown modally and disposed. dg_show runs only after the dialog closes.
        A_Frm_Tagvim.ShowDialog()
        A_Frm_Tagvim.Dispose()
        dg_show()
    End Sub

    Private Sub گزارشلیستحقوقToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشلیستحقوقToolStripMenuItem.Click
        ' This check uses < 1 rather than = 0, so negative values of Val(t1.Text) are rejected
        ' here as well.
        If Val(t1.Text) < 1 Then
            ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        ' The report dialog opens only when the check above passes, and is disposed after it
        ' closes.
        G_Frm_M_gozaresh_Hogog01a.ShowDialog()
        G_Frm_M_gozaresh_Hogog01a.Dispose()
    End Sub

    Private Sub تعریفکارکردToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکارکردToolStripMenuItem.Click
        ' Same modal show, dispose, then dg_show sequence as the first menu item.
        D_Frm_Av_Marefi_karkard.ShowDialog()
        D_Frm_Av_Marefi_karkard.Dispose()
        dg_show()
    End Sub
End Class
