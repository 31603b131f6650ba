' Undoes a payroll accounting voucher whose number is in t5, and clears the form when the payment
' type changes. edit() first runs checks that can stop the operation: the voucher must not be
' marked sabt_m='1', no later month may already be calculated, and no payment rows may exist for
' the chosen year and month. If the user confirms, it deletes the voucher lines, header,
' attachments and cost-center rows in dependent order. For the mission type it also releases the
' mission records linked to that voucher. Every query is scoped by id_salmali and the set_data
' codes code_a, code_sh, code_b, code_da and code_dy.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.OleDb

Partial Public Class M_Frm_As_Asnad_Riz
    Inherits System.Windows.Forms.Form


#Region "Function"


    ''' <summary>
    ''' Runs the checks in order and exits at the first one that fails, so no delete runs unless all
    ''' checks pass and the user answers Yes.
    ''' </summary>
    Private Sub edit()
        ' Does nothing while ToolStripButton11 is disabled. This also covers calls that do not
        ' come from the button click.
        If Not ToolStripButton11.Enabled = True Then Exit Sub
        Dim dt_sec1 As DataTable
        dt_sec1 = New DataTable
        ' Looks for the same voucher number (Val of t5) with sabt_m='1' in the current scope. Any
        ' match shows an error and stops.
        dt_sec1 = objDbfunctions.FunQry("select code_s from sanad1 where salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t5.Text) & "' and sabt_m='1'", ClsFunction.DataType.DataTable)
        If dt_sec1.Rows.Count > 0 Then
            ShowMessage(1, "سند فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Runs only for payment type index 0 and when BSH is 0. It looks for calculation rows of
        ' employee t1 in a later period: the same year t3 with a later month, or any later year.
        ' For example, year 1400 with c2 index 5 means month 6, so a row for 1400 month 7 or for
        ' 1401 blocks the operation.
        If c1.SelectedIndex = 0 And Fensaro.set_data.BSH = 0 Then
            Dim dt_mos As DataTable
            dt_mos = New DataTable
            dt_mos = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_estakhdam='" & Val(t1.Text) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  ((sal_jari='" & Val(t3.Text) & "' and mah_jari>'" & Val(c2.SelectedIndex + 1).ToString & "')or sal_jari>'" & Val(t3.Text) & "')  ", ClsFunction.DataType.DataTable)
            If dt_mos.Rows.Count > 0 Then
                ShowMessage(1, " برای ماه بعد حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        Dim dt As DataTable


        ' Chooses the payment view filter by type. Index 0 matches rows where any of mabalg_joze,
        ' azafekari or jime is positive, index 1 matches eidi, and any other index matches
        ' mamoriat. Each branch is limited to code_p values from this employee's calculation for
        ' the same year and month.
        If c1.SelectedIndex = 0 Then
            dt = objDbfunctions.FunQry("select * from p_As_Pardakht_Hogog_show where  ( mabalg_joze>0 or  azafekari>0 or  jime>0 ) and   sal='" & Val(t3.Text) & "' and mah='" & Val(c2.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_p in (select code_p from p_M_Mohasebe_Hogog where code_estakhdam='" & Val(t1.Text) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari='" & Val(t3.Text) & "' and mah_jari='" & Val(c2.SelectedIndex + 1).ToString & "' ) ", ClsFunction.DataType.DataTable)
        ElseIf c1.SelectedIndex = 1 Then
            dt = objDbfunctions.FunQry("select * from p_As_Pardakht_Hogog_show where eidi>'0' and    sal='" & Val(t3.Text) & "' and mah='" & Val(c2.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_p in (select code_p from p_M_Mohasebe_Hogog where code_estakhdam='" & Val(t1.Text) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari='" & Val(t3.Text) & "' and mah_jari='" & Val(c2.SelectedIndex + 1).ToString & "' )  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("select * from p_As_Pardakht_Hogog_show where mamoriat>'0' and    sal='" & Val(t3.Text) & "' and mah='" & Val(c2.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_p in (select code_p from p_M_Mohasebe_Hogog where code_estakhdam='" & Val(t1.Text) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari='" & Val(t3.Text) & "' and mah_jari='" & Val(c2.SelectedIndex + 1).ToString & "' ) ", ClsFunction.DataType.DataTable)
        End If

        ' A nonzero BSH skips this check and also skips the later-month check above.
        If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
            ShowMessage(1, " برای ماه فوق حقوق پرداخت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Answering No here leaves the database untouched, because every delete comes after this
        ' prompt.
        If ShowMessage(1, "آیا می خواهید سند فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub

        ' Deletes only the lines whose noe_atf matches this form's value. Lines of other kinds in
        ' the same voucher are kept.
        objDbfunctions.FunQry(" delete from sanad2 where salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t5.Text) & "' and  noe_atf='" & noe_atf & "'", ClsFunction.DataType.DataTable)

        ' Deletes the header only when no sanad2 lines are left for the voucher. This has to run
        ' after the line delete above.
        objDbfunctions.FunQry(" delete from sanad1  where salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t5.Text) & "' and code_s not in (select code_s from sanad2  where salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t5.Text) & "' )", ClsFunction.DataType.DataTable)

        ' Deletes attachments under the same rule, so they survive while the voucher still has
        ' lines of another kind.
        objDbfunctions.FunQry("delete  from zamayem where code_s =" & Val(t5.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali=" & Val(id_salmali) & " and code_s not in (select code_s from sanad2  where salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t5.Text) & "' )", ClsFunction.DataType.DataTable)

        ' Deletes only the cost-center rows whose r no longer matches a remaining sanad2 line of
        ' this voucher.
        objDbfunctions.FunQry("delete  from      sanad2markazhazine where code_s =" & Val(t5.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali=" & Val(id_salmali) & " and r not in (select r from sanad2  where salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t5.Text) & "' )", ClsFunction.DataType.DataTable)

        ' Runs only for the third payment type.
        If c1.SelectedIndex = 2 Then
            ' Resets the voucher link, year and month on this employee's mission records tied to
            ' the voucher, where DateB is on or before day 31 of the selected month. The date text
            ' is built from t3 and ClsFunction.set_mah of the month number.
            objDbfunctions.FunQry("update p_M_Mamoriyat set SandM='0' ,SalmaliM='0', sal_jari='0' ,mah_jari='0'  where   SandM='" & Val(t5.Text) & "' and SalmaliM='" & Val(id_salmali) & "' and code_estakhdam='" & Val(t1.Text) & "' and  DateB<='" & t3.Text.Replace("'", "''") & "/" & ClsFunction.set_mah(c2.SelectedIndex + 1) & "/31'  ", ClsFunction.DataType.DataTable)
        End If

        ' Empties t5 so the next run needs a voucher number to be entered again.
        t5.Clear()

    End Sub

#End Region


    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        edit()
    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click

    End Sub

    ''' <summary>
    ''' Sets testsabtk to False and noe to 5 before showing SplashScreen1 modally, then disposes it
    ''' after it closes.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        testsabtk = False
        SplashScreen1.noe = 5
        SplashScreen1.ShowDialog()
        SplashScreen1.Dispose()

    End Sub

    ''' <summary>
    ''' When the payment type changes, results of the previous type are cleared and
    ''' ToolStripButton10 is disabled, so old rows are not acted on under the new type.
    ''' </summary>
    Private Sub c1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged

        DataGridView1.DataSource = Nothing
        t5.Clear()
        Try
            ' Any exception raised while clearing the rows is ignored, so the fields below are
            ' still cleared.
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        ToolStripButton10.Enabled = False

        t7.Clear()
        t8.Clear()
        t9.Clear()
    End Sub

    Private Sub GroupPanel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupPanel2.Click

    End Sub
End Class
