Imports System.Data.SqlClient

' Opening and closing an asset issue, as the goods issue does its own (Form_Havale_Anbar_riyali:
' TextBox1_TextChanged, factor_b_kharid1_show, Shown, FormClosing, FormClosed): the callers set
' TextBox1 to an issue number and show the form, and the number typed there opens that issue.
Partial Public Class Form_Havale_Anbar_riyali_amval

    ' One statement on the FrmFlag locks of this form for issue number code of the current year.
    Private Function ghofl_cmd(ByVal sql As String, ByVal code As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@FrmName", Me.Name.Trim)
        cmd.Parameters.AddWithValue("@CodeKarbar", Form_voroda.TextBox3.Text)
        cmd.Parameters.AddWithValue("@code", CStr(Val(code)))
        cmd.Parameters.AddWithValue("@salmali", CStr(Val(Form_main.TextBox5.Text)))
        Return cmd
    End Function

    ''' <summary>
    ''' Releases the issue opened before (TextBox22: its lock, and its header when it has no lines),
    ''' then opens the issue typed in TextBox1 unless another user holds it: header, lines and this
    ''' user's lock. A number past the next free one is refused.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox9.Clear()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) And Trim(TextBox22.Text) <> "" Then
            Dim code As String = TextBox22.Text
            TextBox22.Clear()
            Try
                Dim cmd As New SqlCommand(" delete from havale_a1 where noe='b' and " & shartsalmalideh & " code_a=@code_a and code_h=@code_h and not exists (select * from havale_a2 where havale_a2.noe='b' and havale_a2.code_a=havale_a1.code_a and havale_a2.code_h=havale_a1.code_h and havale_a2.salmali=havale_a1.salmali)", Form_voroda.con)
                cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
                cmd.Parameters.AddWithValue("@code_h", CStr(Val(code)))
                cmd.ExecuteNonQuery()
                ghofl_cmd(" delete from FrmFlag where FrmName=@FrmName and CodeKarbar=@CodeKarbar and code=@code and salmali=@salmali", code).ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If
        ' "-1" (the window closed) empties it, as a number with no issue does, so that the next
        ' showing starts a new issue (ne) rather than stop on the last one's lines.
        If Trim(TextBox1.Text) = "-1" Then sar_khali()
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then Exit Sub

        Dim dt As New DataTable
        Using da As New SqlDataAdapter(ghofl_cmd(" select * from FrmFlagShow where FrmName=@FrmName and CodeKarbar<>@CodeKarbar and code=@code and salmali=@salmali", TextBox1.Text))
            da.Fill(dt)
        End Using
        namekarbar = ""
        If dt.Rows.Count > 0 Then
            namekarbar = Trim(dt.Rows(0)("NameKarbar").ToString)
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            sar_khali()
            Exit Sub
        End If

        Dim sar As New DataTable
        Using da As New SqlDataAdapter(havale_cmd("SELECT date,sabt,sharh,sh_gabz FROM havale_a1"))
            da.Fill(sar)
        End Using
        If sar.Rows.Count < 1 Then
            sar_khali()
            If Val(TextBox1.Text) > max_code() Then
                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Text = ""
            End If
            Exit Sub
        End If
        TextBox2.Text = Trim(sar.Rows(0)("date").ToString)
        TextBox3.Text = Trim(sar.Rows(0)("sharh").ToString)
        TextBox6.Text = Trim(sar.Rows(0)("sh_gabz").ToString)
        Dim sabt As Object = sar.Rows(0)("sabt")
        TextBox9.Text = If(Not IsDBNull(sabt) AndAlso CBool(sabt), "1", "")
        TextBox22.Text = Trim(TextBox1.Text)
        db_show()
        Try
            ghofl_cmd(" insert into FrmFlag (CodeKarbar, FrmName, code, salmali) values(@CodeKarbar,@FrmName,@code,@salmali)", TextBox1.Text).ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ' A number with no issue yet: today's date and an empty header and grid.
    Private Sub sar_khali()
        TextBox2.Text = RTrim(Form_main.data1)
        TextBox2.Enabled = True
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox6.Text = ""
        TextBox9.Clear()
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        j = -1
        k = -1
    End Sub

    Private Sub Form_Havale_Anbar_riyali_amval_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not dastresi_havale_amval Then
            Me.Close()
            Return
        End If
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then ne()
        Try
            Form_entakhab_anbar_a1.Close()
        Catch ex As Exception
        End Try
        TextBox2.Focus()
    End Sub

    Private Sub Form_Havale_Anbar_riyali_amval_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If dastresi_havale_amval And Trim(TextBox9.Text) = "" And Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count >= 1 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If
    End Sub

    Private Sub Form_Havale_Anbar_riyali_amval_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' "-1" releases the issue still open (TextBox1_TextChanged) and makes the next showing start a new one.
        TextBox1.Text = "-1"
    End Sub
End Class
