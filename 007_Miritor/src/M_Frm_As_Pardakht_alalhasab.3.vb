' Saves, edits and browses records of p_As_Pardakht_alalhasab, and keeps the date boxes formatted
' while the user types. Every query is limited to the current fiscal year (id_salmali) and the
' code_a, code_sh, code_b, code_da and code_dy values. sabt runs its input checks in a fixed
' order, and the first one that fails stops the save. Both sabt and edit rebuild noe_atf from the
' form fields, and edit then uses it to pick which sanad2 rows to delete. t3 holds the document
' number: edit deletes by it, ButtonX5 opens it, and the value -1 means the record was stored with
' no document.
Imports Fensaro
Partial Public Class M_Frm_As_Pardakht_alalhasab
    Inherits System.Windows.Forms.Form

    Private Sub sabt()
        ' Exits when the save button is disabled, so a call to sabt follows the same enabled state
        ' as the button.
        If ToolStripButton10.Enabled = False Then Exit Sub
        ' The key is "spa_" plus t6, set_mah of the 1-based month from c1, t4 and t1, joined by
        ' underscores. For example, t6 "12", index 2, t4 "5" and t1 "17" give "spa_12_" &
        ' set_mah(3) & "_5_17".
        noe_atf = Trim("spa_" & Trim(t6.Text) & "_" & set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t4.Text) & "_" & Trim(t1.Text))
        If IsDate(tabdil(Trim(t2.Text))) = False Then
            ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, , )
            Call t2.Focus() : Exit Sub
        End If
        Dim dt As New DataTable
        'check kardan tedade personel dar payan mah
        M_Frm_As_Pardakht_alalhasab_Per.dg1_show()
        ' dg1_show runs first so that test_personel reflects the current month. This check is
        ' applied only while t1 is enabled.
        If M_Frm_As_Pardakht_alalhasab_Per.test_personel = False And t1.Enabled = True Then
            ShowMessage(1, "برای ماه فوق پرسنل معتبر وجود ندارد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, , )
            Dim tedad As Integer = M_Frm_As_Pardakht_alalhasab_Per.dt_per.Rows.Count : t4.Focus() : Exit Sub
        End If
        ' The date must also fall inside the current fiscal year, as judged by
        ' test_date_in_salmali.
        If test_date_in_salmali.test(Trim(t2.Text)) = False Then
            ShowMessage(1, "تاریخ در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, , )
            Call t2.Focus() : Exit Sub
        End If
        ' Thousand separators are removed before Val, so "1,250" reads as 1250. Empty or
        ' non-numeric text reads as 0 and blocks the save.
        If Val(Replace(t8.Text, ",", "")) = 0 Then
            ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, , )
            Exit Sub
        End If
        ' When CheckBx3 is checked, this check and all the cheque checks below are skipped.
        If CheckBx3.Checked = False And Trim(t10.Text) = "" Then
            ShowMessage(1, "محل پرداخت مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, , )
            t10.Focus()
            Exit Sub
        End If
        ' The cheque checks apply only when the first entry of c2 is selected.
        If c2.SelectedIndex = 0 Then
            If CheckBx3.Checked = False Then If test_sh_chek() = False Then Exit Sub
            ' A cheque date is required when control_shomare_chek is True, or when the user has
            ' typed anything in t12.
            If CheckBx3.Checked = False And IsDate(tabdil(Trim(t12.Text))) = False And (control_shomare_chek = True Or Trim(t12.Text) <> "") Then
                ShowMessage(1, "لطفا تاریخ چک را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, , )
                Call t12.Focus() : Exit Sub
            End If
            ' t15 may be left empty unless control_shomare_chek is True.
            If CheckBx3.Checked = False And Trim(t15.Text) = "" And control_shomare_chek = True Then
                ShowMessage(1, "لطفا در وجه را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, , )
                Call t15.Focus() : Exit Sub
            End If
        End If
        ' Without CheckBx3 the save goes through the modal M_Frm_As_Asnad_Riz_Sabt dialog, which
        ' is disposed once it closes.
        If CheckBx3.Checked = False Then
            M_Frm_As_Asnad_Riz_Sabt.ShowDialog()
            Call M_Frm_As_Asnad_Riz_Sabt.Dispose()
        Else
            ' With CheckBx3 checked, the record is marked with sh_sanad -1 and t3 is set to -1.
            ' ButtonX5 then declines to open a document for it.
            objdbfunctions.FunQry("update p_As_Pardakht_alalhasab set sh_sanad='-1' where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            sabtsanad = True
            t3.Text = -1
        End If
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Call sabt()
    End Sub

    Private Sub t11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t11.TextChanged
        ' A lone "0" is cleared so the cheque number reads as empty; edit resets a cheque only
        ' when Val(t11) is above 0.
        If Trim(t11.Text) = "0" Then Call t11.Clear()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' Nothing is shown when NoeMali is 0 or when the record was saved without a document (t3 =
        ' -1).
        If set_narmafzar.NoeMali = 0 Or Val(t3.Text) = -1 Then Exit Sub
        Call set_data_mali_shardari()
        ' Any exception from setting the number is ignored, and form_sanad_show still runs
        ' afterwards.
        Try
            calriro.Form_show.shomare_sanad = Val(t3.Text)
        Catch ex As Exception
        End Try
        calriro.Form_show.form_sanad_show()
    End Sub

    Private Sub BindingNavigatorMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveFirstItem.Click
        Dim dt As New DataTable

        ' This "first" button loads the highest code. With no matching rows, MAX still returns one
        ' NULL row, so ToString gives "" and t1 becomes 0.
        dt = objdbfunctions.FunQry("select max(code) from p_As_Pardakht_alalhasab where  salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t1.Text = Val(dt.Rows(0).Item(0).ToString)
        End If
    End Sub

    Private Sub BindingNavigatorMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveLastItem.Click
        Dim dt As New DataTable
        ' This "last" button loads the lowest code, with the same NULL-to-0 result when no rows
        ' match.
        dt = objdbfunctions.FunQry("select min(code) from p_As_Pardakht_alalhasab where  salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t1.Text = Val(dt.Rows(0).Item(0).ToString)
        End If
    End Sub


    Private Sub BindingNavigatorMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveNextItem.Click
        Dim dt As New DataTable
        ' From an empty or zero t1 this starts at the lowest code. Otherwise it takes the largest
        ' code below the current one: with codes 3, 5 and 9 and t1 = 7, it loads 5.
        If Val(t1.Text) = 0 Then
            dt = objdbfunctions.FunQry("select min(code) from p_As_Pardakht_alalhasab where salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objdbfunctions.FunQry("select max(code) from p_As_Pardakht_alalhasab where salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code<'" & Val(t1.Text) & "'", ClsFunction.DataType.DataTable)
        End If
        If dt.Rows.Count > 0 Then
            ' When no lower code exists, the NULL result reads as 0 and t1 is left unchanged.
            If Val(dt.Rows(0).Item(0).ToString) > 0 Then t1.Text = Val(dt.Rows(0).Item(0).ToString)
        End If
    End Sub

    Private Sub BindingNavigatorMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        Dim dt As New DataTable
        ' This mirrors the Next button. From 0 it starts at the highest code; otherwise it takes
        ' the smallest code above the current one, so with codes 3, 5 and 9 and t1 = 5 it loads 9.
        If Val(t1.Text) = 0 Then
            dt = objdbfunctions.FunQry("select max(code) from p_As_Pardakht_alalhasab where  salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objdbfunctions.FunQry("select min(code) from p_As_Pardakht_alalhasab where  salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code>'" & Val(t1.Text) & "'", ClsFunction.DataType.DataTable)
        End If
        If dt.Rows.Count > 0 Then
            If Val(dt.Rows(0).Item(0).ToString) > 0 Then t1.Text = Val(dt.Rows(0).Item(0).ToString)
        End If
    End Sub

    Private Sub edit()
        If ToolStripButton11.Enabled = False Then Exit Sub
        noe_atf = Trim("spa_" & Trim(t6.Text) & "_" & set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t4.Text) & "_" & Trim(t1.Text))
        Dim dt As New DataTable
        ' The edit is refused when the sanad1 header for document t3 carries sabt_m = '1'.
        dt = objdbfunctions.FunQry("select code_s from sanad1 where salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_s='" & Val(t3.Text) & "' and sabt_m='1'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "سند فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, , )
            Exit Sub
        End If
        Dim mah1 As Integer = Val(t4.Text)
        Dim sal1 As Integer = Val(t6.Text)
        ' When in_Etelate_mahane returns True for the year, month and c1 month, the edit stops
        ' before anything is deleted.
        If in_Etelate_mahane(mah1, sal1, Val(c1.SelectedIndex + 1).ToString, True, "") = True Then
            Call t6.Focus() : Exit Sub
        End If
        ' Answering No exits before any of the deletes below run.
        If ShowMessage(1, "آیا می خواهید سند فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, , ) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Only the sanad2 rows tagged with this record's noe_atf are removed; quotes are doubled
        ' so the key stays a valid SQL literal.
        objdbfunctions.FunQry(" delete from sanad2 where salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_s='" & Val(t3.Text) & "' and  noe_atf='" & Replace(noe_atf, "'", "''") & "'", ClsFunction.DataType.DataTable)
        ' The header is deleted only when no sanad2 rows remain for the document. This is why it
        ' has to run after the sanad2 delete, and why a document that still holds other rows keeps
        ' its header.
        objdbfunctions.FunQry(" delete from sanad1  where salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_s='" & Val(t3.Text) & "' and code_s not in (select code_s from sanad2  where salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_s='" & Val(t3.Text) & "' )", ClsFunction.DataType.DataTable)
        ' zamayem rows for the document are removed under the same "no sanad2 rows left"
        ' condition.
        objdbfunctions.FunQry("delete  from zamayem where code_s =" & Val(t3.Text) & " and salmali=" & Val(id_salmali) & " and code_s not in (select code_s from sanad2  where salmali ='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_s='" & Val(t3.Text) & "' )", ClsFunction.DataType.DataTable)
        ' When a cheque number is present, the matching moror_dasta_chek row has its amount, date
        ' and codes set to zero or empty and its vazeat set to "0".
        If Val(t11.Text) > 0 Then
            '''''' tagire vazeat cheke daryafti
            Dim cmd As System.Data.SqlClient.SqlCommand
            cmd = New System.Data.SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon()
            ' The row is matched by code_g, code_k, code_m, code_t, code_t2, the cheque number and
            ' the scope codes. The new values go in as parameters.
            cmd.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d   where code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "'and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "' and  code_t2b ='" & code_t2 & "' and sh_chek='" & Val(t11.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mablag", 0)
            cmd.Parameters.AddWithValue("@date_ch", "")
            cmd.Parameters.AddWithValue("@code_dar", 0)
            cmd.Parameters.AddWithValue("@name_dar", "")
            cmd.Parameters.AddWithValue("@code_g_dar", 0)
            cmd.Parameters.AddWithValue("@code_k_dar", 0)
            cmd.Parameters.AddWithValue("@code_m_dar", 0)
            cmd.Parameters.AddWithValue("@code_t_dar", 0)
            cmd.Parameters.AddWithValue("@vazeat", "0")
            cmd.Parameters.AddWithValue("@code_t2_dar", 0)
            cmd.Parameters.AddWithValue("@code_goroh_d", 0)
            cmd.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            cmd.ExecuteNonQuery()
        End If
        ' Clearing t3 and sabtsanad leaves the record with no linked document.
        sabtsanad = False : t3.Text = " " : Call t3.Clear()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Call edit()
    End Sub

    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        If Trim(t2.Text) <> "//" And Trim(t2.Text) <> "" Then
            ' Slashes are removed, and the remaining digits are formatted as ####/##/##, so
            ' "12345678" becomes "1234/56/78". The caret is then moved to the end.
            t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")
            t2.SelectionStart = Len(t2.Text)
        Else
            ' A blank value or a bare "//" is cleared instead of being reformatted.
            Call t2.Clear()
        End If
    End Sub

    Private Sub t12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t12.TextChanged
        If Trim(t12.Text) <> "//" And Trim(t12.Text) <> "" Then
            ' The cheque date box is formatted the same way as t2, and sabt checks it when a
            ' cheque is used.
            t12.Text = Format(Val(Replace(t12.Text, "/", "")), "####/##/##")
            t12.SelectionStart = Len(t12.Text)
        Else
            Call t12.Clear()
        End If
    End Sub
End Class
