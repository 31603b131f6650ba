' Deletes one person's monthly records for a selected year and month, resets the form, and
' recalculates earlier months when a later ruling applies back to them. delete checks t1, t6 and
' t3, then confirms a p_Ev_Etelaate_Mahane row exists in the current
' code_a/code_sh/code_b/code_da/code_dy scope. It refuses while a posted document or tax payment
' exists for that month, unless Fensaro.set_data.BSH is nonzero. After the user confirms, it
' removes rows from three tables in one batch and clears the form's FrmFlag row. reset puts the
' form into insert mode on today's Shamsi year and month. sabt_moavage walks month by month from
' date_ejra up to date_sodor, re-running G_Frm_M_gozaresh_Hogog_M0A's calculation for each month
' that already has results.
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form

    Private Sub delete()
        ' Returns silently while the delete button is disabled, so that button's state alone
        ' decides whether deletion may proceed.
        If ToolStripButton5.Enabled = False Then Exit Sub
        Try
            ' Commits any pending grid cell edit first; a failure here is ignored so deletion
            ' still continues.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' Val yields 0 for blank or non-numeric text, so both are rejected here.
        If Val(t1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(t6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد پرسنل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(t3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The month is the combo index plus one, so index 0 means month 1; no matching row means
        ' there is nothing to delete.
        dt = objDbfunctions.FunQry("SELECT code_estakhdam FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count < 1 Then

            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If set_narmafzar.NoeMali <> 0 Then
            Dim sh_sanad As String
            ' The document key has the form "shr_<year>_<month>_<t1>", with the month passed
            ' through DateFunction.set_mah.
            sh_sanad = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
            Dim sanadp As String

            sanadp = Trim("sph_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))

            dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & sh_sanad.Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            ' A posted document blocks deletion only while BSH is 0.
            If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
                Pmsgbox.ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        ' The tax payment check compares Sal and mah as text, again bypassed when BSH is nonzero.
        dt = objDbfunctions.FunQry("select Id from P_SanadPardakhtMaliyat where   Sal='" & Trim(t3.Text).Replace("'", "''") & "' and  mah='" & Trim(c1.SelectedIndex + 1).ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق پرداخت مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The confirmation is asked only after every check has passed; answering No leaves the
        ' data untouched.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' The three deletes are sent as one batch, with calculation details first, then
            ' calculation rows, then the monthly entry. The first delete filters on sal_moaser,
            ' mah_moaser and code_p but not code_estakhdam. A False result is raised with strerr
            ' and reported by the outer handler.
            If Not objDbfunctions.funNonQry(" delete from p_M_Mohasebe_Hogog_Mohasebe where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "   and code_p='" & Trim(t6.Text).Replace("'", "''") & "'; " & _
                " delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'; " & _
                " delete from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ") Then Throw New Exception(objDbfunctions.strerr)
            Try
                ' Clears the form's FrmFlag row keyed "t1/t3/month/t6", for example
                ' "12/1402/3/P01". Its own failure is swallowed so that a completed delete is not
                ' reported as failed.
                objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & MyBase.Name.Trim & "'  and   CodeKarbar =" & code_karbar.ToString & " and code ='" & t1.Text.Replace("'", "''") & "/" & t3.Text.Replace("'", "''") & "/" & (c1.SelectedIndex + 1).ToString.Trim & "/" & Trim(t6.Text).Replace("'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            Catch ex As Exception

            End Try
            ' Reached only after the batch delete succeeded.
            reset()
        Catch exx As Exception
            ' Any batch failure is shown as the in-use message and leaves the form as it was.
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

    Private Sub reset()
        ' Does nothing when New is disabled and the form is not in edit mode, even when called
        ' after a delete.
        If NewToolStripButton.Enabled = False And edit_mode = False Then Exit Sub
        t7.Clear()
        t6.Clear()
        t2.Clear()
        t1.Clear()
        ' Takes the year and month from the Shamsi string of dRemoteDate: "1402/07/15" gives t3
        ' "1402" and combo index 6.
        t3.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        c2.SelectedIndex = 4
        dg_show()
        set_sabt()
        ' The flags are set last, leaving the form in insert state with edit_mode and ediet_aval
        ' off and insert_aval on.
        edit_mode = False
        t3.Focus()
        ediet_aval = False
        insert_aval = True
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub sabt_moavage()
        ' Runs before the date checks below, using the selected year, the month (combo index plus
        ' one) and t1.
        personel_motabar(Val(t3.Text), (c1.SelectedIndex + 1), Val(t1.Text))
        Dim date_safar As Date
        Dim s As Integer
        Dim date_t As String
        Dim sum_moavag As Double = 0
        ' Clears the form-level total before any early exit; the local sum_moavag declared above
        ' is separate from it.
        Me.sum_moavag = 0


        ' Works only when date_sodor falls in the selected year and month and date_ejra is
        ' earlier. The fixed-width yyyy/mm/dd strings compare correctly as text.
        If Trim(Mid(date_sodor, 1, 4)) <> Trim(t3.Text) Or Val(Mid(date_sodor, 6, 2)) <> (c1.SelectedIndex + 1) Or date_ejra >= date_sodor Then Exit Sub

        ' Counts Gregorian month boundaries from the first of date_ejra's month to date_sodor. For
        ' date_ejra 1402/03/20 and date_sodor 1402/06/05 the result is 3, so months 3, 4 and 5 are
        ' visited.
        s = DateDiff(DateInterval.Month, CDate(shamsi_to_miliadi.tabdil(Mid(date_ejra, 1, 7) & "/01")), CDate(shamsi_to_miliadi.tabdil(date_sodor)))
        date_t = date_ejra
        date_t = date_ejra
        For i = 1 To s
            G_Frm_M_gozaresh_Hogog_M0A.olaviat_hokm = olaviat
            Dim dt As New DataTable

            ' Only months that already have p_M_Mohasebe_Hogog rows for this person are
            ' recalculated; other months are skipped.
            dt = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where  sal_jari=" & Mid(date_t, 1, 4) & " and mah_jari=" & Val(Mid(date_t, 6, 2)) & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", DataType.DataTable)
            If dt.Rows.Count >= 1 Then
                ' A failure here is shown and ends the recalculation, so no month is saved from
                ' stale state.
                Try
                    G_Frm_M_gozaresh_Hogog_M0A.frm_lode_aval(Mid(date_t, 1, 4), Val(Mid(date_t, 6, 2)).ToString, Val(t1.Text), Trim(t6.Text))
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                ' Loads that month's data with the current olaviat, then sabt_moavge saves it.
                G_Frm_M_gozaresh_Hogog_M0A.frm_lode(Trim(t6.Text), Trim(t7.Text), Mid(date_t, 1, 4), Val(Mid(date_t, 6, 2)).ToString, Val(t1.Text), olaviat)
                G_Frm_M_gozaresh_Hogog_M0A.sabt_moavge()
            End If
            ' The day is pinned to 10 before adding a month, so the date lands inside the next
            ' Shamsi month. For example, 1402/03/10 plus one month converts to 1402/04/09.
            date_t = Mid(date_t, 1, 4) & "/" & Mid(date_t, 6, 2) & "/10"
            date_safar = DateAdd(DateInterval.Month, 1, CDate(shamsi_to_miliadi.tabdil(date_t)))
            date_t = MiladiToShamsi.tabdil(date_safar.Year, date_safar.Month, date_safar.Day)
        Next
    End Sub

End Class
