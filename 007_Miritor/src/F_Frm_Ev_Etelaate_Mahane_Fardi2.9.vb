' Deletes one month's saved data for the employment code in t1 and the year in t3, with the month
' taken as c1's selected index plus one, after a chain of guard checks. Each guard queries the
' database and stops with an error message on the first hit: a later month already computed, a tax
' payment recorded for the month, another user holding the form's flag for the same key, or, when
' NoeMali is non-zero, an existing sanad2 entry. Every query is scoped by the shared code_a,
' code_sh, code_b, code_da and code_dy fields. Only after the input checks and a Yes answer does
' it run the deletes, release this user's flag and call reset.
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim tit1, tit2 As String
        ' A disabled button exits here, before any query runs.
        If ToolStripButton2.Enabled = False Then
            Exit Sub
        End If

        ' Finds saved rows for this employment code dated after the selected month: the same year
        ' with a higher month, or any later year. For example, year 1400 with c1 index 5 gives
        ' month 6, so a row for 1400/7 or 1401/1 blocks the delete.
        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_estakhdam='" & Val(t1.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  sabt='1' and ((sal_jari='" & Val(t3.Text) & "' and mah_jari>'" & Val(c1.SelectedIndex + 1).ToString & "')or sal_jari>'" & Val(t3.Text) & "') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " برای ماه بعد حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' A tax payment record for this year and month blocks the delete. It is matched on year,
        ' month and the scope fields only, not on the employment code.
        dt = objDbfunctions.FunQry("select Id from P_SanadPardakhtMaliyat where   Sal='" & Trim(t3.Text).Replace("'", "''") & "' and  mah='" & Trim(c1.SelectedIndex + 1).ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق پرداخت مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' Looks in the system database for a flag on this form held by any user other than
        ' code_karbar. The flag code is built as t1/t3/month/t6, which is the same key format the
        ' FrmFlag delete below uses.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code ='" & t1.Text.Replace("'", "''") & "/" & t3.Text.Replace("'", "''") & "/" & Trim(c1.SelectedIndex + 1).ToString & "/" & Trim(t6.Text).Replace("'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If NoeMali <> 0 Then
            ' tit1 joins the shr_ prefix, the year, the month as returned by DateFunction.set_mah
            ' and t1. Only tit1 is matched against sanad2.noe_atf.
            tit1 = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
            tit2 = Trim("sph_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString)


            dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & tit1.Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
        End If
        Try
            ' Commits any pending grid cell edit. A failure here is ignored, so the delete can go
            ' ahead.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ' Val returns 0 for empty or non-numeric text, so blank input is rejected here. The
        ' queries above have already run by this point.
        If Val(t1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(t3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Only an explicit No cancels. Any other result goes on to the deletes.
        If (Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات کلیه پرسنل ماه فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)) = Windows.Forms.DialogResult.No Then
            Exit Sub

        End If
        Try

            ' The four deletes are sent as one batch. Rows in p_M_Mohasebe_Hogog_Mohasebe go first
            ' because they are chosen by a subquery on p_M_Mohasebe_Hogog. If the parent rows were
            ' deleted first, that subquery would match nothing and the detail rows would be left
            ' behind. A False return throws with strerr, and the outer Catch handles it.
            If Not objDbfunctions.funNonQry(" delete from p_M_Mohasebe_Hogog_Mohasebe where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "  and code_p in(select code_p from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "); " & _
                " delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "; " & _
                " delete from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "; " & _
                " delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "  ") Then Throw New Exception(objDbfunctions.strerr)

            Try
                ' Releases this user's flag for the same key. Errors are swallowed, so a delete
                ' that has already succeeded still resets the form.
                objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar.ToString & " and code ='" & t1.Text.Replace("'", "''") & "/" & t3.Text.Replace("'", "''") & "/" & (c1.SelectedIndex + 1).ToString.Trim & "/" & Trim(t6.Text).Replace("'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            Catch ex As Exception
            End Try
            reset()
        Catch ex As Exception
            ' Any failure of the batch is reported as the data being in use. The strerr text is
            ' not shown to the user.
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


End Class
