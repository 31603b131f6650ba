Imports System.Data.SqlClient

' The work request's document life cycle on DarkastKar1/DarkastKar2, after its twin the goods
' request (Form_DarkhastAsAnbar): a new request on opening and on New, the number typed and Enter
' opening a request, Enter on the description writing the header and first line, the lines' service
' (an item of a services group) and quantity, registering, taking back, deleting and printing.
Partial Public Class Form_DarkhastKar1

    Private Function cmd_k(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Return cmd
    End Function

    ''' <summary>The next request number of the fiscal year (1 when none).</summary>
    Private Function max_code() As Integer
        Return Val(cmd_k("SELECT max(code_g) FROM DarkastKar1 where code_a=@code_a and salmali=@salmali").ExecuteScalar() & "") + 1
    End Function

    Private Sub Form_DarkhastKar1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then ne()
    End Sub

    Private Sub Form_DarkhastKar1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Trim(TextBox10.Text) = "" And Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
        TextBox1.Text = "-1"
    End Sub

    ''' <summary>Clears the form for a new request, unless the open one has unregistered lines.</summary>
    Private Sub ne()
        If Trim(TextBox10.Text) = "" And Trim(TextBox1.Text) <> "" And Trim(TextBox1.Text) <> "-1" And DataGridView1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        For Each t As TextBox In {TextBox1, TextBox22, TextBox4, TextBox5, TextBox10, TextBox11, TextBox15, tt1, tt2}
            t.Clear()
        Next
        t3.Text = ""
        t5.Text = ""
        TextBox2.Text = RTrim(Form_main.data1)
        DataGridView1.DataSource = Nothing
        Me.ActiveControl = TextBox2
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    ''' <summary>Enter on a typed number opens that request (header, registration state and lines).</summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode <> Keys.Enter Or Trim(TextBox1.Text) = "" Then Exit Sub
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd_k("SELECT * FROM DarkastKar1 where code_a=@code_a and code_g=@code_g and salmali=@salmali"))
            da.Fill(dt)
        End Using
        TextBox22.Text = Trim(TextBox1.Text)
        If dt.Rows.Count = 0 Then Exit Sub
        TextBox2.Text = Trim(dt.Rows(0)("date").ToString)
        TextBox15.Text = Trim(dt.Rows(0)("sharh").ToString)
        t3.Text = Val(dt.Rows(0)("Code1D").ToString.Trim & dt.Rows(0)("Code2D").ToString.Trim)
        t5.Text = Val(dt.Rows(0)("Code1M").ToString.Trim & dt.Rows(0)("Code2M").ToString.Trim)
        TextBox10.Text = If(Val(dt.Rows(0)("sabt").ToString) = 0, "", "1")
        db_show()
    End Sub

    ''' <summary>Enter on the description writes a new request and goes to its first line.</summary>
    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If DataGridView1.Rows.Count = 0 And Trim(TextBox10.Text) = "" Then
            If Trim(TextBox1.Text) = "" Then TextBox1.Text = max_code()
            TextBox22.Text = Trim(TextBox1.Text)
            Try
                cmd_k("insert into DarkastKar1 (salmali,code_a,code_g,falag) values (@salmali,@code_a,@code_g,'0')").ExecuteNonQuery()
            Catch ex As Exception
            End Try
            satr(1)
        End If
        sabt1()
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        End If
    End Sub

    ' Writes an empty line r of the open request and shows the lines.
    Private Sub satr(ByVal r As Integer)
        Dim cmd As SqlCommand = cmd_k("insert into DarkastKar2 (salmali,code_a,code_g,r,code_k,code_g_k,code_m_k,tadad,tozihat) values (@salmali,@code_a,@code_g,@r,0,0,0,0,'')")
        cmd.Parameters.AddWithValue("@r", r)
        cmd.ExecuteNonQuery()
        db_show()
    End Sub

    ''' <summary>Shows the open request's lines (view DarkastKar) and their totals.</summary>
    Public Sub db_show()
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd_k("SELECT r,code_k,name2,tozihat,tadad,code_g_k,code_m_k,vahad,mab_v,mab_k FROM DarkastKar where code_a=@code_a and code_g=@code_g and salmali=@salmali and r is not null order by r"))
            da.Fill(dt)
        End Using
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        For c As Integer = 0 To Math.Min(dt.Columns.Count, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(c).DataPropertyName = dt.Columns(c).ColumnName
        Next
        TextBox5.Text = CStr(dt.AsEnumerable().Sum(Function(r) Val(r("tadad").ToString)))
        TextBox4.Text = CStr(dt.AsEnumerable().Sum(Function(r) Val(r("mab_k").ToString)))
    End Sub

    ''' <summary>Writes the current line of the open, unregistered request.</summary>
    Private Sub sabt2()
        If DataGridView1.CurrentRow Is Nothing Or Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        Dim cmd As SqlCommand = cmd_k(" update DarkastKar2 set code_k=@code_k,tozihat=@tozihat,tadad=@tadad,code_g_k=@code_g_k,code_m_k=@code_m_k,mab_v=@mab_v where code_a=@code_a and code_g=@code_g and salmali=@salmali and r=@r")
        cmd.Parameters.AddWithValue("@code_k", Val(c(1).Value & ""))
        cmd.Parameters.AddWithValue("@tozihat", Trim(c(3).Value & ""))
        cmd.Parameters.AddWithValue("@tadad", Val(Replace(c(4).Value & "", ",", "")))
        cmd.Parameters.AddWithValue("@code_g_k", Val(c(5).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_k", Val(c(6).Value & ""))
        cmd.Parameters.AddWithValue("@mab_v", Val(Replace(c(8).Value & "", ",", "")))
        cmd.Parameters.AddWithValue("@r", Val(c(0).Value & ""))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Enter in the grid: on the service code it names the service (an item of a services group,
    ''' code1 followed by code2) with its unit and codes; the line is saved and the totals shown; on
    ''' the unit amount of a last line that has a service the next line is added.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.F4 Then sabt_a()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode <> Keys.Enter OrElse DataGridView1.CurrentRow Is Nothing OrElse Trim(TextBox10.Text) <> "" Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        Dim satr_j As Integer = DataGridView1.CurrentCell.RowIndex, sotun As Integer = DataGridView1.CurrentCell.ColumnIndex
        If sotun = 1 Then
            Dim cmd As New SqlCommand("SELECT name2,vahad,code1,code2 FROM kala where salmali=@salmali and ltrim(rtrim(code1))+ltrim(rtrim(code2))=@code and code1 in (select code from groh_kala where salmali=@salmali and khadamat='1')", Form_voroda.con)
            cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd.Parameters.AddWithValue("@code", Trim(c(1).Value & ""))
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            If dt.Rows.Count <> 1 Then
                Pmsgbox.ShowMessage(1, "کد خدمت موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            c(2).Value = Trim(dt.Rows(0)("name2").ToString)
            c(7).Value = Trim(dt.Rows(0)("vahad").ToString)
            c(5).Value = Val(dt.Rows(0)("code1").ToString)
            c(6).Value = Val(dt.Rows(0)("code2").ToString)
        End If
        sabt2()
        Dim akhar As Boolean = sotun = 8 And satr_j = DataGridView1.Rows.Count - 1 And Val(c(1).Value & "") <> 0
        If akhar Then satr(satr_j + 2) Else db_show()
        e.Handled = True
        If akhar Then satr_j += 1 : sotun = 0
        DataGridView1.CurrentCell = DataGridView1.Rows(Math.Min(satr_j, DataGridView1.Rows.Count - 1)).Cells(Math.Min(sotun + 1, 8))
    End Sub

    ''' <summary>Registers the request: saves the header, drops lines with no service or quantity, marks it registered.</summary>
    Private Sub sabt_a()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox10.Text) <> "" Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(t6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا مصرف کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        sabt1()
        cmd_k(" delete from DarkastKar2 where code_a=@code_a and code_g=@code_g and salmali=@salmali and (code_k=0 or code_k is null or tadad=0 or tadad is null)").ExecuteNonQuery()
        db_show()
        If DataGridView1.Rows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd_k(" update DarkastKar1 set sabt=1 where code_a=@code_a and code_g=@code_g and salmali=@salmali").ExecuteNonQuery()
        TextBox10.Text = "1"
    End Sub

    ''' <summary>Takes a registered request back, unless a handover minute uses it.</summary>
    Private Sub b_sabt()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        If Trim(TextBox10.Text) = "" Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim cmd As SqlCommand = cmd_k("select count(*) from SoratjalaseTahvil2 where code_gKh=@code_g and salmaliKh=@salmali")
        If Val(cmd.ExecuteScalar() & "") > 0 Then
            Pmsgbox.ShowMessage(1, "درخواست فوق در صورتجلسه تحویل استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd_k(" update DarkastKar1 set sabt=0 where code_a=@code_a and code_g=@code_g and salmali=@salmali").ExecuteNonQuery()
        TextBox10.Text = ""
    End Sub

    ''' <summary>Deletes the open request, header and lines, while it is not registered.</summary>
    Private Sub del()
        If Trim(TextBox10.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd_k(" delete from DarkastKar1 where code_a=@code_a and code_g=@code_g and salmali=@salmali").ExecuteNonQuery()
        cmd_k(" delete from DarkastKar2 where code_a=@code_a and code_g=@code_g and salmali=@salmali").ExecuteNonQuery()
        DataGridView1.DataSource = Nothing
        ne()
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

    ' The request is printed as its consumption minute (صورت جلسه مصرف), the form's one report.
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ToolStripButton3.PerformClick()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, Button7.Click
        Close()
    End Sub
End Class
