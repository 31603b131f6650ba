Partial Class Form_sanad_ha1Del
    ' from Form_sanad_ha1a.5.vb (twin form)
    Sub sabt1()
        Try

            ' The header is updated only for the voucher this form holds as id.
            If Val(TextBox1.Text) = id Then
                Dim command As New System.Data.SqlClient.SqlCommand
                command.Connection = ClsFunction.setcon
                command.CommandText = " update sanad1 set noe=@noe, SabtKonandeh=@SabtKonandeh,DateSabt=@DateSabt ,date_s=@date_s,taraz=@taraz,sabt_m=@sabt_m,sum_bad=@sum_bad,sum_bas=@sum_bas,ekhtalaf=@ekhtalaf where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                command.CommandType = CommandType.Text
                command.Parameters.AddWithValue("@DateSabt", date_roze)
                AddSanadFilter(command)
                ' noe stores the combo position, which is -1 when nothing is selected.
                command.Parameters.AddWithValue("@noe", ComboBox1.SelectedIndex)
                command.Parameters.AddWithValue("@SabtKonandeh", name_karbar)
                command.Parameters.AddWithValue("@date_s", Trim(TextBox2.Text))
                command.Parameters.AddWithValue("@taraz", Val(CheckBox1.Checked))
                command.Parameters.AddWithValue("@sabt_m", Val(CheckBox2.Checked))
                ' Thousands separators are stripped before conversion, so "1,250,000" becomes
                ' 1250000. Text that CDec cannot read makes the outer Try skip the update.
                command.Parameters.AddWithValue("@sum_bad", CDec(Replace(TextBox5.Text, ",", "")))
                command.Parameters.AddWithValue("@sum_bas", CDec(Replace(TextBox4.Text, ",", "")))
                command.Parameters.AddWithValue("@ekhtalaf", CDec(Replace(TextBox11.Text, ",", "")))
                command.Parameters.AddWithValue("@code_s", TextBox1.Text)
                Try
                    If Fensaro.set_data.con.State = ConnectionState.Closed Then
                        Fensaro.set_data.con.Open()
                    End If

                    command.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                ' This is set after the update attempt, whatever its outcome.
                SabtKonandeh = name_karbar

            End If

        Catch ex As Exception
        End Try
    End Sub

    ' from Form_sanad_ha1a.5.vb (twin form)
    Sub sabt2()

        Dim command As New System.Data.SqlClient.SqlCommand
        command.Connection = ClsFunction.setcon
        command.CommandText = " update sanad2 set DateSabt=@DateSabt ,code_h=@code_h,code_g=@code_g,code_k=@code_k,code_m=@code_m,code_t=@code_t,code_mh=@code_mh,sharh_articl=@sharh_articl,mab_bad=@mab_bad,mab_bas=@mab_bas,code_h_m=@code_h_m,shomare=@shomare,sh_fish=@sh_fish,code_goroh=@code_goroh,code_zirgoroh=@code_zirgoroh,code_t2=@code_t2,code_m1=@code_m1,code_m2=@code_m2,code_m3=@code_m3  where code_s=" & Val(TextBox1.Text) & " and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and r=" & Val(Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString)) & ""
        command.CommandType = CommandType.Text
        command.Parameters.AddWithValue("@DateSabt", date_roze)
        AddSanadFilter(command)

        command.Parameters.AddWithValue("@code_h", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
        command.Parameters.AddWithValue("@code_g", Val(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)))
        command.Parameters.AddWithValue("@code_k", Val(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)))
        command.Parameters.AddWithValue("@code_m", Val(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)))
        command.Parameters.AddWithValue("@code_t", Val(Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString)))
        command.Parameters.AddWithValue("@code_mh", Val(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)))
        command.Parameters.AddWithValue("@sharh_articl", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
        command.Parameters.AddWithValue("@mab_bad", CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString))
        command.Parameters.AddWithValue("@mab_bas", CDec(DataGridView1.CurrentRow.Cells(6).Value.ToString))

        If Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" Then
            ' Group and subgroup text are joined and then passed through Val before being
            ' appended. For example, code_h "1101" with cells "3" and "05" gives "1101305".
            command.Parameters.AddWithValue("@code_h_m", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) & Val(Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString) & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString)).ToString)

        Else
            command.Parameters.AddWithValue("@code_h_m", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
        End If
        Try
            ' Cell 13 decides whether cell 7 goes to shomare as a number or to sh_fish as text. A
            ' value that cannot be read as Boolean counts as False.
            chek = DataGridView1.CurrentRow.Cells(13).Value


        Catch ex As Exception
            chek = False

        End Try
        If chek Then

            command.Parameters.AddWithValue("@shomare", Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
            command.Parameters.AddWithValue("@sh_fish", 0)
        Else
            command.Parameters.AddWithValue("@shomare", 0)
            command.Parameters.AddWithValue("@sh_fish", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
        End If

        command.Parameters.AddWithValue("@code_goroh", Val(Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString)))
        command.Parameters.AddWithValue("@code_zirgoroh", Val(Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString)))
        command.Parameters.AddWithValue("@code_t2", Val(Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString)))
        command.Parameters.AddWithValue("@code_m1", Val(Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString)))
        command.Parameters.AddWithValue("@code_m2", Val(Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString)))
        command.Parameters.AddWithValue("@code_m3", Val(Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString)))


        Try
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
                Fensaro.set_data.con.Open()
            End If

            command.ExecuteNonQuery()

        Catch ex As Exception

        End Try
    End Sub

    ' from Form_sanad_ha1a.5.vb (twin form)
    Private Sub AddSanadFilter(ByVal command As System.Data.SqlClient.SqlCommand)
        command.Parameters.AddWithValue("@salmali", id_salmali)
        command.Parameters.AddWithValue("@code_a", code_a)
        command.Parameters.AddWithValue("@code_sh", code_sh)
        command.Parameters.AddWithValue("@code_b", code_b)
        command.Parameters.AddWithValue("@code_da", code_da)
        command.Parameters.AddWithValue("@code_dy", code_dy)
    End Sub

    ' from Form_sanad_ha1a.5.vb (twin form)
    Private Function FillTable(ByVal command As System.Data.SqlClient.SqlCommand) As DataTable
        Dim dt As New DataTable
        command.Connection = ClsFunction.setcon
        command.CommandType = CommandType.Text
        Try
            Using adapter As New System.Data.SqlClient.SqlDataAdapter(command)
                adapter.Fill(dt)
            End Using
        Catch ex As Exception
        End Try
        Return dt
    End Function

End Class
