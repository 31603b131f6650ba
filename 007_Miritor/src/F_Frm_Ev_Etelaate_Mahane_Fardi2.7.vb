' Reopens a saved monthly record for one employee on this form so it can be edited. edite checks
' the employment, personnel, year and month keys. It then refuses if a later period's salary
' calculation, a posted voucher, a tax payment entry or another user's open lock exists; for the
' first three, only while set_data.BSH is 0. After the user confirms, it claims a lock row, marks
' the monthly record unsaved and deletes its computed rows, and set_sabt_edit switches the
' controls into edit mode. Every query is filtered by the shared code_a, code_sh, code_b, code_da
' and code_dy fields.
Imports fensaro

Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Hands this toolbar button's click to sabt.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        sabt()


    End Sub
    Private Sub edite()

        ' The Edit button doubles as the state flag: set_sabt_edit disables it, so a second call
        ' while already editing does nothing.
        If Me.EditToolStripButton.Enabled = False Then Return


        ' Val returns 0 for empty or non-numeric text, so blank, "abc" and "0" are all rejected
        ' here; the same holds for the year in t3.
        If Val(t1.Text) = 0 Then

            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(t6.Text) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا کد پرسنل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Val(t3.Text) = 0 Then

            Pmsgbox.ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Blocks editing when salary was already calculated for a later period of this employment
        ' code. The month is SelectedIndex + 1, so with year 8 and index 5 (month 6), any row with
        ' sal_jari 8 and mah_jari above 6, or sal_jari above 8, matches. The repeated org code
        ' filters only restate the same condition.
        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_estakhdam='" & Val(t1.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  ((sal_jari='" & Val(t3.Text) & "' and mah_jari>'" & Val(c1.SelectedIndex + 1).ToString & "')or sal_jari>'" & Val(t3.Text) & "')  ", ClsFunction.DataType.DataTable)


        ' When set_data.BSH is nonzero, this block and the voucher and tax payment blocks below
        ' are all skipped.
        If dt.Rows.Count > 0 And set_data.BSH = 0 Then

            Pmsgbox.ShowMessage(1, " برای ماه بعد حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' The record must already exist for this exact employment code, year, month and personnel
        ' code; edit reopens saved data and never creates it.
        dt = objDbfunctions.FunQry("SELECT code_estakhdam FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & SqlText(Trim(t6.Text)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then

            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub


        End If

        ' Looks for another user's open lock on the same record. The key joins t1, t3, the month
        ' and t6 with slashes, e.g. "12/8/6/P7"; t1 and t3 are not trimmed, so the key must be
        ' built the same way wherever locks are written.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code ='" & SqlText(t1.Text & "/" & t3.Text & "/" & Trim(c1.SelectedIndex + 1).ToString & "/" & Trim(t6.Text)) & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' Rows.Count is used as a Boolean, so any nonzero count means locked, and the first row's
        ' NameKarbar names the holder.
        If dt.Rows.Count Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If


        ' The voucher check runs only when NoeMali is set. The reference sh has the form
        ' shr_year_month_employmentcode, with the month passed through DateFunction.set_mah.
        If NoeMali Then

            Dim sh As String = "shr_" & Trim(t3.Text) & "_" & (DateFunction.set_mah(c1.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text)
            sh = Trim(sh)

            Dim she As String = "sph_" & Trim(t3.Text) & "_" & (DateFunction.set_mah(c1.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text)
            she = Trim(she)

            dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & SqlText(sh) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 And set_data.BSH = 0 Then


                Pmsgbox.ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub


            End If

        End If
        ' A tax payment record for this year and month blocks editing for every employee, since
        ' code_estakhdam is not in the filter.
        dt = objDbfunctions.FunQry("select Id from P_SanadPardakhtMaliyat where   Sal='" & SqlText(Trim(t3.Text)) & "' and  mah='" & Trim(c1.SelectedIndex + 1).ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 And set_data.BSH = 0 Then

            Pmsgbox.ShowMessage(1, "برای ماه فوق پرداخت مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Everything before this point only reads; the writes below happen only after the user
        ' answers Yes.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then

            Exit Sub
        End If

        If NoeMali Then

            Dim sh As String = "shr_" & Trim(t3.Text) & "_" & (DateFunction.set_mah(c1.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text)
            sh = Trim(sh)

            Dim she As String = "sph_" & Trim(t3.Text) & "_" & (DateFunction.set_mah(c1.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text)
            she = Trim(she)
        End If

        ' The lock check is repeated after the confirmation, so a lock taken by another user while
        ' the dialog was open is still caught before this user claims one.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code ='" & SqlText(t1.Text & "/" & t3.Text & "/" & Trim(c1.SelectedIndex + 1).ToString & "/" & Trim(t6.Text)) & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        Else

            ' Claims the record for this user in FrmFlag, with the same key format as the check
            ' above, so other users' checks against this record will find it.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "','" & SqlText(t1.Text & "/" & t3.Text & "/" & Trim(c1.SelectedIndex + 1).ToString & "/" & Trim(t6.Text)) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
        End If

        ' Clearing sabt marks the monthly record as unsaved; the deletes that follow remove rows
        ' computed for the same year and month.
        objDbfunctions.FunQry("update p_Ev_Etelaate_Mahane set  sabt='0' where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & SqlText(Trim(t6.Text)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


        ' Unlike the deletes below, this one does not filter on code_estakhdam, so it removes the
        ' personnel code's rows for that month across all employment codes.
        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog_Mohasebe where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "   and code_p='" & SqlText(Trim(t6.Text)) & "' ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & SqlText(Trim(t6.Text)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)


        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & SqlText(Trim(t6.Text)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)



        objDbfunctions.FunQry(" delete from P_Mashmol where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & SqlText(Trim(t6.Text)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' Edit mode is switched on only after the data has been reopened, so a rejected attempt
        ' leaves the controls as they were.
        set_sabt_edit()

        Me.ActiveControl = DataGridView1

        Try
            ' Moves the cursor to the fifth column of the second grid row. If the grid has fewer
            ' rows or columns, the exception is swallowed and rdif keeps its old value.
            DataGridView1.CurrentCell = DataGridView1.Rows(1).Cells(4)
            rdif = -1

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns early when t1 is already disabled, so the control state is applied once per entry
    ''' into edit mode. The key fields t1, t3 and c1 are locked so the record being edited cannot
    ''' change, while t6 and N1 to N4 stay editable.
    ''' </summary>
    Sub set_sabt_edit()

        If t1.Enabled = False Then
            Exit Sub
        End If
        t1.Enabled = False
        t3.Enabled = False
        t6.Enabled = True
        c1.Enabled = False
        edit_mode = True
        N1.Enabled = True
        N2.Enabled = True
        N3.Enabled = True
        N4.Enabled = True
        ToolStripButton4.Enabled = True
        ToolStripButton5.Enabled = True
        EditToolStripButton.Enabled = False
        NewToolStripButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Doubles single quotes so text can sit inside a quoted SQL literal; for example a'b becomes
    ''' a''b, and Nothing gives an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

End Class
