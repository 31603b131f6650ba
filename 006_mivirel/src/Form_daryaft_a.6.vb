Imports System.Data.SqlClient

' The receipt's register (sabt_a), unregister (b_sabt) and delete (del) on daryaft1/daryaft2.
' daryaft1.falag, shown in TextBox10, marks a registered receipt. Registering puts the receipt's
' cheques into the till (chek_nazde_sandog, daryaft = the receipt number); unregistering takes
' them out again while none of them has moved on (chek_nazde_sandog()).
Partial Public Class Form_daryaft_a

    Private Function held() As Boolean
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return True
    End Function

    Private Function cmd_d(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_d", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Return cmd
    End Function

    Private Sub sabt_a()
        If Not held() Then Exit Sub
        If Form_moro_asnad_a.b_hasab() = False Then Exit Sub
        If Val(TextBox10.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) = "" Or Trim(TextBox8.Text) = "" Or Val(Replace(TextBox4.Text, ",", "")) = 0 Or Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        del_k()
        sabt1()
        Dim da As New SqlDataAdapter(cmd_d("SELECT * FROM daryaft2 where code_d=@code_d and salmali=@salmali order by r"))
        Dim lines As New DataTable
        da.Fill(lines)
        For Each line As DataRow In lines.Rows
            Dim ins As SqlCommand = cmd_d("insert into chek_nazde_sandog(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,daryaft,sanad_daryaft,code_chek,code_daryaft,name_daryaft)" &
                " values(@salmali,(select isnull(max(r),0)+1 from chek_nazde_sandog where salmali=@salmali),@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_d,0,@code_chek,@code_daryaft,@name_daryaft)")
            ins.Parameters.AddWithValue("@mablag", Val(line("mab_chek").ToString))
            ins.Parameters.AddWithValue("@sh_chek", Trim(line("sh_chek").ToString))
            ins.Parameters.AddWithValue("@date_chek", Trim(line("date_chek").ToString))
            ins.Parameters.AddWithValue("@date_daryaft", Trim(TextBox2.Text))
            ins.Parameters.AddWithValue("@sh_jari", Trim(line("sh_jari").ToString))
            ins.Parameters.AddWithValue("@name_bang", Trim(line("name_bank").ToString))
            ins.Parameters.AddWithValue("@code_pay", Val(Trim(TextBox9.Text) & Trim(TextBox7.Text)))
            ins.Parameters.AddWithValue("@name_pay", Trim(TextBox6.Text))
            ins.Parameters.AddWithValue("@code_chek", Val(line("code_chek").ToString))
            ins.Parameters.AddWithValue("@code_daryaft", Trim(TextBox11.Text) & Trim(TextBox8.Text))
            ins.Parameters.AddWithValue("@name_daryaft", Trim(TextBox3.Text))
            ins.ExecuteNonQuery()
        Next
        cmd_d("update daryaft1 set falag='1' where code_d=@code_d and salmali=@salmali").ExecuteNonQuery()
        TextBox10.Text = "1"
        db_show()
    End Sub

    Private Sub b_sabt()
        If Not held() Then Exit Sub
        If Form_moro_asnad_a.b_hasab() = False Then Exit Sub
        If Val(TextBox10.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If chek_nazde_sandog() = False Then
            Pmsgbox.ShowMessage(1, "چکهای این فرم در عملیات دیگری استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd_d("delete from chek_nazde_sandog where daryaft=@code_d and salmali=@salmali").ExecuteNonQuery()
        cmd_d("update daryaft1 set falag=NULL where code_d=@code_d and salmali=@salmali").ExecuteNonQuery()
        TextBox10.Clear()
        db_show()
    End Sub

    Private Sub del()
        If Not held() Then Exit Sub
        If Val(TextBox10.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(cmd_d("SELECT count(*) FROM daryaft1 where code_d=@code_d and salmali=@salmali").ExecuteScalar() & "") = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd_d("delete from daryaft2 where code_d=@code_d and salmali=@salmali").ExecuteNonQuery()
        cmd_d("delete from daryaft1 where code_d=@code_d and salmali=@salmali").ExecuteNonQuery()
        TextBox1.Clear()
        TextBox22.Clear()
        ne1()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    ''' <summary>The previous (ToolStripButton6) and next (ToolStripButton8) receipt, under the rule the first/last buttons keep.</summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click, ToolStripButton8.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Trim(TextBox10.Text) = "" And Trim(TextBox1.Text) <> "" And Trim(TextBox4.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim cmd As SqlCommand
        If sender Is ToolStripButton6 Then
            cmd = cmd_d("SELECT max(code_d) FROM daryaft1 where code_d<@from and salmali=@salmali")
            cmd.Parameters.AddWithValue("@from", If(Trim(TextBox1.Text) = "", max_code(), CInt(Val(TextBox1.Text))))
        Else
            cmd = cmd_d("SELECT min(code_d) FROM daryaft1 where code_d>@code_d and salmali=@salmali")
        End If
        Dim v As Object = cmd.ExecuteScalar()
        If v IsNot Nothing AndAlso Not IsDBNull(v) Then TextBox1.Text = v.ToString
    End Sub
End Class
