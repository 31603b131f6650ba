' Handles saving this budget proposal form and filling the operation and unit detail boxes from
' the database. Saving runs a fixed chain of validations and a confirmation before calling
' sabt_asli(True) and then set_sabt. The t12 text change, a DataGridView2 cell click and a
' DataGridView2 key release all run the same query on
' budje_pishnahadi_hazineomrani_amaliatproge_show. That query is filtered by id_salmali and the
' form-level codes code_a through code_t2. The noe_filde prefix picks which column group is read,
' and code_amaliat and code_vahed are shared state that these handlers set or reset.
Option Compare Text
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1
    Inherits System.Windows.Forms.Form

#Region "sabt k"

    ''' <summary>
    ''' Each check shows an error and exits at the first failure, so later checks run only when
    ''' earlier ones pass. Only after every check passes and the user answers the prompt does the
    ''' save chain run.
    ''' </summary>
    Private Sub sabt_k()
        ' Exits silently while the toolbar save button is disabled, so the button's state decides
        ' whether a save can start.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        ' A code_g below 1 is read as no account chosen; focus goes to t2 for correction.
        If code_g < 1 Then Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t2.Focus() : Exit Sub
        ' Needs at least four characters and a nonzero numeric value. For example, "140" fails on
        ' length and "abcd" fails because Val gives 0.
        If Len(t4.Text) < 4 Or Val(t4.Text) = 0 Then Pmsgbox.ShowMessage(1, "لطفا سال شروع را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t4.Focus() : Exit Sub
        If Len(t5.Text) < 4 Or Val(t5.Text) = 0 Then Pmsgbox.ShowMessage(1, "لطفا سال پایان پروژه را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t5.Focus() : Exit Sub
        ' Val returns 0 for empty or non-numeric text, so blank, "0" and letters are all rejected
        ' as a priority.
        If Val(t7.Text) = 0 Then Pmsgbox.ShowMessage(1, "لطفا اولویت پروژه را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t7.Focus() : Exit Sub
        ' One of the three status radio buttons must be checked; no control gets focus here.
        If r1.Checked = False And r2.Checked = False And r3.Checked = False Then Pmsgbox.ShowMessage(1, "لطفا وضعیت پروژه را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        If DataGridView1.Rows.Count < 1 Then Pmsgbox.ShowMessage(1, "منابع تامین ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        ' Only No aborts; any other result of the prompt goes on to save.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The save call, the sabt_form flag and set_sabt run in this order after confirmation.
        sabt_asli(True)
        sabt_form = True
        set_sabt()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_k()
    End Sub
#End Region

    ''' <summary>
    ''' Commas are stripped before Val, because Val stops at the first comma. For example, "1,200"
    ''' and "3" give 3600. An empty box counts as 0, and the product is written back without
    ''' thousands separators.
    ''' </summary>
    Private Sub t16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t16.TextChanged
        t18.Text = Val(Replace(t16.Text, ",", "")) * Val(Replace(t17.Text, ",", ""))
    End Sub

    ''' <summary>
    ''' Mirrors the t16 handler so t18 stays the product whichever factor changes.
    ''' </summary>
    Private Sub t17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t17.TextChanged
        t18.Text = Val(Replace(t16.Text, ",", "")) * Val(Replace(t17.Text, ",", ""))
    End Sub

    ''' <summary>
    ''' Looks up the row matching the code in t12 and the current t14 value, so the result depends
    ''' on what t14 holds when t12 changes.
    ''' </summary>
    Private Sub t12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t12.TextChanged
        Dim dt As DataTable
        Try
            dt = New DataTable
            ' Column names are built from noe_filde. If it held "pi_", the filter would read
            ' pi_amaliat=5 and pi_vahed=2 for t12 "5" and t14 "2". The text codes have single
            ' quotes doubled, and Val forces t12 and t14 to numbers.
            dt = objDbfunctions.FunQry("SELECT    pi_name_amaliat,pi_name_vahed,ms_name_amaliat,ms_name_vahed,mt_name_amaliat,mt_name_vahed, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_magdar * pi_hazinevahed AS pi_jammagdar, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_magdar * ms_hazinevahed AS ms_jammagdar, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed,  mt_magdar * mt_hazinevahed AS mt_jammagdar, mt_dalayel , p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed,  p_mt_magdar * p_mt_hazinevahed AS p_mt_jammagdar, p_mt_dalayel  FROM         budje_pishnahadi_hazineomrani_amaliatproge_show where " & noe_filde & "amaliat=" & Val(t12.Text) & " and " & noe_filde & "vahed=" & Val(t14.Text) & " and  salmali=" & Trim(id_salmali) & " and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Setting t16 and t17 fires their TextChanged handlers, which is how t18 gets its
                ' value here.
                t13.Text = Trim(dt.Rows(0)(noe_filde & "name_amaliat").ToString())
                t15.Text = Trim(dt.Rows(0)(noe_filde & "name_vahed").ToString())
                t16.Text = Trim(dt.Rows(0)(noe_filde & "magdar").ToString())
                t17.Text = Trim(dt.Rows(0)(noe_filde & "hazinevahed").ToString())
                t19.Text = Trim(dt.Rows(0)(noe_filde & "dalayel").ToString())
                ' The shared codes are updated only when a matching row exists.
                code_amaliat = Val(t12.Text)
                code_vahed = Val(t14.Text)
            Else
                ' No match clears t14 through t19 but leaves t13 as it was, and both codes drop to
                ' 0.
                t14.Clear()
                t15.Clear()
                t16.Clear()
                t17.Clear()
                t18.Clear()
                t19.Clear()
                code_amaliat = 0
                code_vahed = 0
            End If
        Catch ex As Exception
            ' Any failure, such as a column missing for the current prefix, zeroes the codes but
            ' leaves the boxes as they were.
            code_amaliat = 0
            code_vahed = 0
        End Try
    End Sub

    ''' <summary>
    ''' Cells 5 and 6 of the current row are taken as the operation and unit codes. Setting t12
    ''' first fires t12_TextChanged with the old t14, and the lookup below then repeats with both
    ''' new values. Unlike t12_TextChanged, the codes are set before the query and are kept when no
    ''' row matches.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Dim dt As DataTable
        Try
            ' A Nothing CurrentRow or cell value makes ToString throw, which lands in the catch
            ' and zeroes both codes.
            t12.Text = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString())
            t14.Text = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString())
            code_amaliat = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString())
            code_vahed = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString())
            dt = New DataTable
            dt = objDbfunctions.FunQry("SELECT    pi_name_amaliat,pi_name_vahed,ms_name_amaliat,ms_name_vahed,mt_name_amaliat,mt_name_vahed, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_magdar * pi_hazinevahed AS pi_jammagdar, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_magdar * ms_hazinevahed AS ms_jammagdar, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed,  mt_magdar * mt_hazinevahed AS mt_jammagdar, mt_dalayel , p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed,  p_mt_magdar * p_mt_hazinevahed AS p_mt_jammagdar, p_mt_dalayel  FROM         budje_pishnahadi_hazineomrani_amaliatproge_show where " & noe_filde & "amaliat=" & Val(t12.Text) & " and " & noe_filde & "vahed=" & Val(t14.Text) & " and  salmali=" & Trim(id_salmali) & " and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t13.Text = Trim(dt.Rows(0)(noe_filde & "name_amaliat").ToString())
                t15.Text = Trim(dt.Rows(0)(noe_filde & "name_vahed").ToString())
                t16.Text = Trim(dt.Rows(0)(noe_filde & "magdar").ToString())
                t17.Text = Trim(dt.Rows(0)(noe_filde & "hazinevahed").ToString())
                t19.Text = Trim(dt.Rows(0)(noe_filde & "dalayel").ToString())
            Else
                t14.Clear()
                t15.Clear()
                t16.Clear()
                t17.Clear()
                t18.Clear()
                t19.Clear()
            End If
        Catch ex As Exception
            code_amaliat = 0
            code_vahed = 0
        End Try
    End Sub

    ''' <summary>
    ''' Same logic as the cell click, run on every key release, so moving through the grid with the
    ''' keyboard also reloads the details.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        Dim dt As DataTable
        Try
            t12.Text = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString())
            t14.Text = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString())
            code_amaliat = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString())
            code_vahed = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString())
            dt = New DataTable
            dt = objDbfunctions.FunQry("SELECT    pi_name_amaliat,pi_name_vahed,ms_name_amaliat,ms_name_vahed,mt_name_amaliat,mt_name_vahed, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_magdar * pi_hazinevahed AS pi_jammagdar, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_magdar * ms_hazinevahed AS ms_jammagdar, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed,  mt_magdar * mt_hazinevahed AS mt_jammagdar, mt_dalayel , p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed,  p_mt_magdar * p_mt_hazinevahed AS p_mt_jammagdar, p_mt_dalayel  FROM         budje_pishnahadi_hazineomrani_amaliatproge_show where " & noe_filde & "amaliat=" & Val(t12.Text) & " and " & noe_filde & "vahed=" & Val(t14.Text) & " and  salmali=" & Trim(id_salmali) & " and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t13.Text = Trim(dt.Rows(0)(noe_filde & "name_amaliat").ToString())
                t15.Text = Trim(dt.Rows(0)(noe_filde & "name_vahed").ToString())
                t16.Text = Trim(dt.Rows(0)(noe_filde & "magdar").ToString())
                t17.Text = Trim(dt.Rows(0)(noe_filde & "hazinevahed").ToString())
                t19.Text = Trim(dt.Rows(0)(noe_filde & "dalayel").ToString())
            Else
                t14.Clear()
                t15.Clear()
                t16.Clear()
                t17.Clear()
                t18.Clear()
                t19.Clear()
            End If
        Catch ex As Exception
            ' As in the other handlers, a failure resets only the two shared codes.
            code_amaliat = 0
            code_vahed = 0
        End Try
    End Sub
End Class
