' Handles toolbar and menu actions on a voucher-entry form. Voucher lines live in sanad2 and
' matching cost-center rows in sanad2markazhazine, both scoped by the fiscal year and the code_a,
' code_sh, code_b, code_da and code_dy values held in set_data. One button loads the highest
' voucher number into TextBox1, and the checkbox handler locks or unlocks header fields. Copy and
' paste work as a pair through the form-level copy_code_s and copy_r fields. Copy records the
' current voucher number; paste reads line copy_r of voucher copy_code_s and inserts it at the
' selected grid row, then clears both fields.
Option Compare Text

Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fetches the largest code_s in sanad1 for the current fiscal year and organisation codes and
    ''' shows it in TextBox1.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Commits any pending grid edit first; if that commit throws, the error is ignored so the
        ' lookup still runs.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim k As New SqlClient.SqlDataAdapter
        Dim j As New DataSet
        k.SelectCommand = New SqlClient.SqlCommand
        k.SelectCommand.Connection = ClsFunction.setcon()
        k.SelectCommand.CommandText = "SELECT max(code_s)  FROM  sanad1  where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        k.SelectCommand.CommandType = CommandType.Text
        k.Fill(j, "sanad")
        ' MAX always returns one row, even when no voucher matches, so Rows(0) exists; with no
        ' match it holds DBNull and TextBox1 keeps its previous text.
        If Not IsDBNull(j.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = (j.Tables("sanad").Rows(0).Item(0))
        End If

    End Sub
    ''' <summary>
    ''' Checked locks TextBox2, TextBox3 and ComboBox1. Unchecked unlocks the two text boxes, but
    ''' re-enables ComboBox1 only when the voucher has no line whose noe_atf is one of the listed
    ''' types.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        Select Case CheckBox2.Checked
            Case True
                TextBox2.Enabled = False
                TextBox3.Enabled = False
                ComboBox1.Enabled = False
            Case False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                Dim dt2 As New DataTable


                ' TOP(1) is enough because only whether a row exists matters. Val turns a blank or
                ' non-numeric voucher number into 0, which is then queried as voucher 0.
                dt2 = objDbfunctions.FunQry(" select top(1) r  from sanad2 where ((noe_atf=N'سند افتتاحیه' or noe_atf=N'سند افتتاحيه')or  noe_atf=N'بستن موقت' or noe_atf=N'بستن دائمی' ) and code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    ComboBox1.Enabled = False
                Else
                    ComboBox1.Enabled = True
                End If
        End Select


    End Sub


    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
    End Sub

    ''' <summary>
    ''' Inserts a copy of a stored line into the current voucher at the selected grid row. The
    ''' guards run in this order: permission, committing the grid edit, the voucher not already
    ''' registered (CheckBox2), a voucher number and at least one grid row, copy state present, and
    ''' a selected current cell.
    ''' </summary>
    Private Sub جایگذاریسطرToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریسطرToolStripMenuItem.Click
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") = False Then

            Exit Sub

        End If
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Exit Sub
        End If
        ' Because this uses And, the handler stops only when both fields hold the reset values (-1
        ' and 0) that a completed paste leaves behind.
        If copy_r < 0 And copy_code_s < 1 Then
            Exit Sub
        End If
        Try
            ' Reading Selected throws when no cell is current, so the Catch shows the same prompt
            ' for that case.
            If DataGridView1.CurrentCell.Selected = False Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End Try


        Dim dt As New DataTable
        Dim radif_jari As Integer
        ' radif_jari keeps the grid position so the cursor can be put back after db_show reloads
        ' the grid.
        radif_jari = DataGridView1.CurrentCell.RowIndex
        ' The source line is looked up by copy_r and copy_code_s under the current set_data
        ' context.
        dt = objDbfunctions.FunQry("SELECT * FROM  sanad2 where r='" & copy_r & "' and  code_s='" & copy_code_s & "' and salmali='" & set_data.id_salmali & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by r", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            objDbfunctions.FunQry(" update sanad2 set r=r+1  where r>='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "' and  code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = ClsFunction.setcon()
            ' Cost-center rows are shifted the same way so they stay aligned with their sanad2
            ' lines by r.
            cmd1.CommandText = " update sanad2markazhazine set r= r+1  where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & set_data.id_salmali.ToString & "' and r>='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
            cmd1.CommandType = CommandType.Text
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
                Exit Sub
            End Try
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon()

            ' Copies the source row's values by column position 3 to 12 and its later columns by
            ' name. shomare and sh_fish are set to 0, and the organisation codes come from
            ' set_data rather than from the source row.
            cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish,@code_t2,@code_goroh,@code_zirgoroh,@code_m1,@code_m2,@code_m3)"
            cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            cmd.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
            cmd.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
            cmd.Parameters.AddWithValue("@code_h", Trim(dt.Rows(0)(3).ToString))
            cmd.Parameters.AddWithValue("@code_g", Val(dt.Rows(0)(4).ToString))
            cmd.Parameters.AddWithValue("@code_k", Val(dt.Rows(0)(5).ToString))
            cmd.Parameters.AddWithValue("@code_m", Val(dt.Rows(0)(6).ToString))
            cmd.Parameters.AddWithValue("@code_t", Val(dt.Rows(0)(7).ToString))
            cmd.Parameters.AddWithValue("@code_mh", Val(dt.Rows(0)(8).ToString))
            cmd.Parameters.AddWithValue("@sharh_articl", Trim(dt.Rows(0)(9).ToString))
            cmd.Parameters.AddWithValue("@mab_bad", CDec(dt.Rows(0)(10).ToString))
            cmd.Parameters.AddWithValue("@mab_bas", CDec(dt.Rows(0)(11).ToString))
            cmd.Parameters.AddWithValue("@code_h_m", Trim(dt.Rows(0)(12).ToString))
            cmd.Parameters.AddWithValue("@shomare", 0)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd.Parameters.AddWithValue("@sh_fish", 0)
            cmd.Parameters.AddWithValue("@code_t2", Val(dt.Rows(0)("code_t2").ToString))
            cmd.Parameters.AddWithValue("@code_goroh", Val(dt.Rows(0)("code_goroh").ToString))
            cmd.Parameters.AddWithValue("@code_zirgoroh", Val(dt.Rows(0)("code_zirgoroh").ToString))
            cmd.Parameters.AddWithValue("@code_m1", Val(dt.Rows(0)("code_m1").ToString))
            cmd.Parameters.AddWithValue("@code_m2", Val(dt.Rows(0)("code_m2").ToString))
            cmd.Parameters.AddWithValue("@code_m3", Val(dt.Rows(0)("code_m3").ToString))
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Dim r As Integer = Val(DataGridView1.CurrentRow.Cells(18).Value.ToString)
                SanadTable("update sanad2 set r=r-1 where r>@r and code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@r", r, "@code_s", Val(TextBox1.Text))
                SanadTable("update sanad2markazhazine set r=r-1 where r>@r and code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@r", r, "@code_s", Val(TextBox1.Text))
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Reloads the grid so it shows the inserted line and the new numbering.
            db_show()
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(0)
            Catch ex As Exception
            End Try
            ' Clears the copy state so the guard above refuses another paste until copy runs
            ' again.
            copy_code_s = 0
            copy_r = -1

            sabt1()
            ' Logs the action in g_karbaran as an edit of a voucher, with the user code and name,
            ' the voucher number, the date from TextBox2 and the current date and time.
            objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)values( " & Val(set_data.code) & " , '" & Replace(Trim(set_data.name_karbar), "'", "''") & "' , 'سند' , " & Val(TextBox1.Text) & " , '" & Replace(Trim(TextBox2.Text), "'", "''") & "' , 'ویرایش' , '" & set_data.date_roze & "' , '" & Replace(Trim(Form_Main_mali_a1.ToolStripTextBox2.Text), "'", "''") & "','جایگذاری سطر'," & set_data.id_salmali & ", '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "'  ) ")
        End If
    End Sub

    ''' <summary>
    ''' Starts a copy by clearing the grid's current cell and the copy state, then recording the
    ''' current voucher number along with the fiscal year, code_dy and code_da. Nothing is recorded
    ''' when the grid is empty or TextBox1 is blank.
    ''' </summary>
    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") = False Then

            Exit Sub

        End If
        Try
            ' Clearing CurrentCell can throw while the grid is still in edit, so the error is
            ' swallowed and the copy continues.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        copy_code_s = 0
        copy_r = -1
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Then Exit Sub
        Dim x As Integer = 0
        For x = 0 To DataGridView1.Rows.Count - 1
            Try


            Catch ex As Exception

            End Try

        Next
        ' Val gives 0 for a non-numeric voucher number; the guard above already rules out a blank
        ' one.
        copy_code_s = Val(TextBox1.Text)

        copy_salmali = set_data.id_salmali
        copy_codedy = set_data.code_dy
        copy_codeda = set_data.code_da
    End Sub
End Class
