Imports System.Data.SqlClient

' Opening a receipt, as the goods receipt opens its own (Form_Gabz_Anbar_riyali1.TextBox1_TextChanged):
' the callers (browse forms, posting) set TextBox1 to a receipt number and show the form, and
' sabt_a sets it again to reload the registered receipt.
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1

    ' One statement on the FrmFlag locks of this form for receipt number code of the current year.
    Private Function ghofl_cmd(ByVal sql As String, ByVal code As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@FrmName", Me.Name.Trim)
        cmd.Parameters.AddWithValue("@CodeKarbar", Form_voroda.TextBox3.Text)
        cmd.Parameters.AddWithValue("@code", CStr(Val(code)))
        cmd.Parameters.AddWithValue("@salmali", CStr(Val(Form_main.TextBox5.Text)))
        Return cmd
    End Function

    ' A command whose text ends in the asset receipt of warehouse TextBox7 numbered code.
    Private Function resid_cmd(ByVal sql As String, ByVal code As String) As SqlCommand
        Dim cmd As New SqlCommand(sql & " where noe='b' and " & shartsalmalideh & " code_a=@code_a and code_g=@code_g", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@code_g", Val(code))
        Return cmd
    End Function

    ''' <summary>
    ''' Releases the receipt opened before (TextBox22: its lock, and its header when it has no
    ''' lines), then opens the receipt typed in TextBox1 unless another user holds it: header,
    ''' lines, the issue made from it and this user's lock.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) And Trim(TextBox22.Text) <> "" Then
            Dim code As String = TextBox22.Text
            TextBox22.Clear()
            Try
                Dim cmd As SqlCommand = resid_cmd(" delete from g_anbar1", code)
                cmd.CommandText &= " and not exists (select * from g_anbar2 where g_anbar2.noe='b' and g_anbar2.code_a=g_anbar1.code_a and g_anbar2.code_g=g_anbar1.code_g and g_anbar2.salmali=g_anbar1.salmali)"
                cmd.ExecuteNonQuery()
                ghofl_cmd(" delete from FrmFlag where FrmName=@FrmName and CodeKarbar=@CodeKarbar and code=@code and salmali=@salmali", code).ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then Exit Sub

        Dim dt As New DataTable
        Using da As New SqlDataAdapter(ghofl_cmd(" select * from FrmFlagShow where FrmName=@FrmName and CodeKarbar<>@CodeKarbar and code=@code and salmali=@salmali", TextBox1.Text))
            da.Fill(dt)
        End Using
        namekarbar = ""
        If dt.Rows.Count > 0 Then
            namekarbar = Trim(dt.Rows(0)("NameKarbar").ToString)
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.DataSource = Nothing
            Exit Sub
        End If

        Dim sar As New DataTable
        Using da As New SqlDataAdapter(resid_cmd("SELECT * FROM g_anbar1", TextBox1.Text))
            da.Fill(sar)
        End Using
        If sar.Rows.Count < 1 Then
            TextBox2.Text = RTrim(Form_main.data1)
            For Each t As TextBox In {TextBox4, TextBox5, TextBox6, TextBox9, TextBox10, TextBox15, t1, t2, t3, t4, t5, t6}
                t.Clear()
            Next
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            Exit Sub
        End If
        Dim r As DataRow = sar.Rows(0)
        Dim sotun = Function(name As String) If(sar.Columns.Contains(name) AndAlso Not IsDBNull(r(name)), Trim(r(name).ToString), "")
        TextBox2.Text = sotun("date")
        TextBox15.Text = sotun("sharh")
        TextBox9.Text = If(Val(sotun("code_s")) > 0, sotun("code_s"), "")
        Dim meghdar() As TextBox = {t1, t2, t3, t4, t5, t6}
        Dim names() As String = {"DAf", "MAf", "DKa", "MKa", "DAz", "MAz"}
        For n As Integer = 0 To 5
            meghdar(n).Text = If(Val(sotun(names(n))) = 0, "", CStr(Val(sotun(names(n)))))
        Next
        TextBox10.Text = If(sotun("sabt").ToLower = "true" Or sotun("sabt") = "1", "1", "")
        TextBox22.Text = Trim(TextBox1.Text)
        db_show()
        Dim havale As Object = resid_cmd("SELECT max(code_h) FROM g_anbar", TextBox1.Text).ExecuteScalar()
        TextBox6.Text = If(havale Is Nothing OrElse IsDBNull(havale) OrElse Val(havale.ToString) = 0, "", CStr(Val(havale.ToString)))
        Try
            ghofl_cmd(" insert into FrmFlag (CodeKarbar, FrmName, code, salmali) values(@CodeKarbar,@FrmName,@code,@salmali)", TextBox1.Text).ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub
End Class
