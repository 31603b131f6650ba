' Saves and deletes rows in p_av_karkard_khososiat that link a karkard name from TextBoxX9, the
' employment code in the current row of DataGridView3 and the key typed in TextboxX_fensaroAll1,
' and keeps the unsaved monthly rows in p_Ev_Etelaate_Mahane in step with them. sabt_khososiat
' validates and asks for confirmation. It then inserts or updates one link row per unit code set,
' which is either every dehyari row with sabt='1' when NoeMali is 3 or just the current set_data
' codes. While it does this it rewrites the shared set_data codes and restores them afterwards.
' delete_khososiat refuses when matching monthly rows have an amount, then removes the link and
' the unsaved monthly rows. Both the save and the delete call reset_khososiat when they succeed.
Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form

#Region "  ثبت و حذف اطلاعات کارکرد مرتبط با اطلاعات فردی "

    Private Function sabt_khososiat() As Boolean
        sabt_khososiat = False

        ' A disabled save button ends the function before any prompt or query, so the toolbar
        ' state gates every path into the save.
        If SaveToolStripButton.Enabled = False Then Exit Function
        If sabt_khososiat_eror() = False Then
            Exit Function
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Function

        ' Validation runs again after the confirmation box, so the inputs are checked as they
        ' stand once the user has answered.
        If sabt_khososiat_eror() = False Then
            Exit Function
        End If

        ' These copies exist because the loop writes each unit's codes into set_data, and the
        ' Finally block puts these values back.
        Dim saved_code_a As String = set_data.code_a
        Dim saved_code_sh As String = set_data.code_sh
        Dim saved_code_b As String = set_data.code_b
        Dim saved_code_da As String = set_data.code_da
        Dim saved_code_dy As String = set_data.code_dy

        Dim dt_dehyari As New DataTable
        ' With NoeMali equal to 3, one save fans out into a separate link row for every registered
        ' dehyari unit.
        If set_narmafzar.NoeMali = 3 Then
            dt_dehyari = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", ClsFunction.DataType.DataTable)
        Else
            ' Otherwise a SELECT of five literals yields a one-row table holding the current
            ' codes, so the loop runs once and set_data keeps its values.
            dt_dehyari = objDbfunctions.FunQry(" select '" & saved_code_a & "','" & saved_code_sh & "','" & saved_code_b & "','" & saved_code_da & "','" & saved_code_dy & "' ", ClsFunction.DataType.DataTable)
        End If

        Try
        If dt_dehyari.Rows.Count > 0 Then

            ' The loop overwrites the shared set_data codes; they are put back after the loop,
            ' also when the save stops inside it.
            For i As Integer = 0 To (dt_dehyari.Rows.Count - 1)
                set_data.code_a = dt_dehyari.Rows(i)(0).ToString
                set_data.code_sh = dt_dehyari.Rows(i)(1).ToString
                set_data.code_b = dt_dehyari.Rows(i)(2).ToString
                set_data.code_da = dt_dehyari.Rows(i)(3).ToString
                set_data.code_dy = dt_dehyari.Rows(i)(4).ToString


                ' dt is a form-level table, not a local. Whether it has a row decides between
                ' insert and update, and its second column (noe_karkard) is compared with
                ' ComboBox8 in the update branch.
                dt = (objDbfunctions.FunQry("SELECT mahe_sodor,noe_karkard FROM p_av_karkard_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable))

                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon()

                ' With no match the full key comes in as parameters. With a match only the date,
                ' type and flag columns are updated, and the key stays in the WHERE text, with the
                ' name's quotes doubled and the two codes passed through Val.
                If dt.Rows.Count < 1 Then
                    cmd.CommandText = "insert into p_av_karkard_khososiat(  name_karkard, code_makhfi, code_estekhdam, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, noe_karkard, estegrar, " & _
                    "entegal, anbashtgar, moavage, sabt, geyre_faal ,  code_a, code_sh, code_b, code_da, code_dy)values( @name_karkard, @code_makhfi, @code_estekhdam, @sale_sodor, @mahe_sodor, " & _
                    "@sale_ejra, @mahe_ejra, @noe_karkard, @estegrar, @entegal, @anbashtgar, @moavage, @sabt, @geyre_faal ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    ' A new link gets its code_makhfi from max_code_makhfi_khososiat(), not from
                    ' TextboxX_fensaroAll1, which is used only for lookups.
                    cmd.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiat())
                    cmd.Parameters.AddWithValue("@name_karkard", Trim(TextBoxX9.Text))
                    cmd.Parameters.AddWithValue("@code_estekhdam", (Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Else
                    cmd.CommandText = " update p_av_karkard_khososiat set  sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, " & _
                    "sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, noe_karkard=@noe_karkard, estegrar=@estegrar, entegal=@entegal," & _
                    " anbashtgar=@anbashtgar, moavage=@moavage, sabt=@sabt, geyre_faal=@geyre_faal " & _
                    "where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    "

                    Dim dt1 As New DataTable
                    ' Looks for unsaved monthly rows (sabt='0', noe starting with k) whose name
                    ' contains the karkard name, for the same key and unit. The first row's
                    ' sal_jari and mah_jari give the year and month that the new dates are
                    ' compared against.
                    dt1 = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='0' and (name like N'%" & Replace(Trim(TextBoxX9.Text), "'", "''") & "%')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'k%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt1.Rows.Count > 0 Then
                        ' The change counts when the type differs or either date moves past the
                        ' monthly row's period. Example: sal_jari 1400, mah_jari 5, TextBoxX10
                        ' 1400 and ComboBox6 at index 5 (month 6) give 6 > 5, so the condition
                        ' holds. With TextBoxX10 at 1399, the issue date alone would not trigger
                        ' it.
                        If Trim(dt.Rows(0)(1).ToString) <> Trim(ComboBox8.Text) Or Val(TextBoxX10.Text) > Val(dt1.Rows(0)(0).ToString) Or (Val(TextBoxX10.Text) = Val(dt1.Rows(0)(0).ToString) And Val(ComboBox6.SelectedIndex + 1) > Val(dt1.Rows(0)(1).ToString)) Or Val(TextBoxX11.Text) > Val(dt1.Rows(0)(0).ToString) Or (Val(TextBoxX11.Text) = Val(dt1.Rows(0)(0).ToString) And Val(ComboBox7.SelectedIndex + 1) > Val(dt1.Rows(0)(1).ToString)) Then
                            ' Answering No ends the whole save, and units written in earlier
                            ' passes of the loop stay written.
                            If Pmsgbox.ShowMessage(1, "اطلاعات فوق در ورود اطلاعات فردی استفاده شده و در صورت ثبت حذف خواهد شد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Function
                            ' The unsaved monthly rows go before the update runs; the table
                            ' returned into dt1 is not read again.
                            dt1 = objDbfunctions.FunQry(" delete FROM p_Ev_Etelaate_Mahane where sabt='0' and (name like N'%" & Replace(Trim(TextBoxX9.Text), "'", "''") & "%')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'k%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        End If
                    End If
                End If

                ' These parameters serve both statements. Each month is stored as SelectedIndex +
                ' 1, so the first item gives 1 and no selection (-1) gives 0. Years are stored as
                ' trimmed text.
                cmd.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX10.Text))
                cmd.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox6.SelectedIndex + 1))
                cmd.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
                cmd.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
                cmd.Parameters.AddWithValue("@noe_karkard", Trim(ComboBox8.Text))
                cmd.Parameters.AddWithValue("@anbashtgar", CheckBoxX1.Checked)
                cmd.Parameters.AddWithValue("@moavage", CheckBoxX11.Checked)
                cmd.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
                cmd.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
                cmd.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
                cmd.Parameters.AddWithValue("@sabt", 1)
                Try
                    ' Nothing here wraps the loop in a transaction, so a failure on a later unit
                    ' leaves the rows of earlier units saved.
                    cmd.ExecuteNonQuery()
                Catch ex2 As SqlClient.SqlException
                    ' Foreign key errors are recognised by matching the server's message text. Any
                    ' other SqlException shows its own message and stops the save.
                    If InStr(ex2.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_karkard_khososiat_p_av_karkard'. The conflict occurred in database 'Fensaro', table 'p_av_karkard', column 'name_karkard'.") Then
                        ' The message names the foreign key to p_av_karkard on name_karkard, so
                        ' the karkard row no longer exists and is reported as removed by another
                        ' user.
                        Pmsgbox.ShowMessage(1, "کارکرد فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Function
                    End If
                    If InStr(ex2.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_karkard_khososiat_p_estekhdam'. The conflict occurred in database 'Fensaro', table 'p_estekhdam', column 'code_estekhdam'.") Then
                        ' The same test for the foreign key to p_estekhdam on code_estekhdam
                        ' reports that the employment type was removed.
                        Pmsgbox.ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Function
                    End If
                    Pmsgbox.ShowMessage(1, ex2.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End Try
            Next
        End If
        Finally
        set_data.code_a = saved_code_a : set_data.code_sh = saved_code_sh : set_data.code_b = saved_code_b : set_data.code_da = saved_code_da : set_data.code_dy = saved_code_dy
        End Try

        ' Only reached when every unit was written without stopping.
        reset_khososiat()
        Try
            ' Selects the first cell of the last row and clears its highlight. On an empty grid
            ' the index is -1, the indexer throws, and the empty Catch ignores it.
            DataGridView4.CurrentCell = DataGridView4.Rows(DataGridView4.Rows.Count - 1).Cells(0)
            DataGridView4.CurrentCell.Selected = False
        Catch ex As Exception
        End Try


    End Function

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        ' sabt_jozi_2 runs only when at least one row is selected, so a double-click without a
        ' selection does nothing.
        If DataGridView3.SelectedRows.Count = 0 Then Exit Sub
        sabt_jozi_2()
    End Sub

    Private Function delete_khososiat_chek() As Boolean
        delete_khososiat_chek = False
        Dim dt As New DataTable
        Dim chek_delete_amaken As String = ""


        ' The name comes from TextBox2.Tag with its quotes doubled, and the match uses only the
        ' five current unit codes, not the key or the employment code. Any match shows the "in
        ' use" message and returns False; otherwise the result is True.
        chek_delete_amaken = "SELECT name_karkard FROM p_av_karkard_khososiat where name_karkard =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

        If chek_delete_amaken <> "" Then
            dt = objDbfunctions.FunQry(chek_delete_amaken, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمي باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        Return True
    End Function

    Private Sub delete_khososiat()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        Dim dt1 As New DataTable
        ' This check and both deletes below filter by key, name and employment code only, without
        ' unit codes, so they reach every unit. The name test is LIKE '%name%', so a name "A" also
        ' matches monthly rows named "AB".
        dt1 = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where magdar>'0' and (name like N'%" & Replace(Trim(TextBoxX9.Text), "'", "''") & "%')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'k%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub

        Try
            ' The link row goes first. If this delete throws, the monthly rows stay and
            ' reset_khososiat is not called.
            objDbfunctions.FunQry(" delete from p_av_karkard_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete FROM p_Ev_Etelaate_Mahane where sabt='0' and (name like N'%" & Replace(Trim(TextBoxX9.Text), "'", "''") & "%')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'k%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
            reset_khososiat()
        Catch ex As Exception
            ' Any exception from either delete gets this same message, which says the issue date
            ' is in use and cannot be deleted.
            Pmsgbox.ShowMessage(1, " تاریخ صدور فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

#End Region

End Class
