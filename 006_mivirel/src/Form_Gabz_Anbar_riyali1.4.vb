Imports System.Data.SqlClient

' The goods receipt's own routines, after its twins: the goods issue (Form_Havale_Anbar_riyali:
' max_code, ne) and the assets receipt (Form_Gabz_Anbar_riyali_amval1: del, b_sabt, sabt_a), on
' g_anbar1/g_anbar2 rows of kind noe='a'.
Partial Public Class Form_Gabz_Anbar_riyali1

    ''' <summary>The next free receipt number of warehouse TextBox7 in the fiscal year.</summary>
    Function max_code() As Integer
        Dim cmd As New SqlCommand("SELECT max(code_g) FROM g_anbar1 where noe='a' and code_a=@code_a and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim v As Object = cmd.ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return 1
        Return CInt(Val(v.ToString)) + 1
    End Function

    ''' <summary>Clears the form for a new receipt, unless the open one has unposted lines.</summary>
    Private Sub ne()
        If Trim(TextBox10.Text) = "" And Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count >= 1 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        TextBox1.Clear()
        TextBox22.Clear()
        TextBox2.Text = RTrim(Form_main.data1)
        TextBox2.Enabled = True
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox6.Text = ""
        TextBox10.Clear()
        TextBox15.Clear()
        For Each t As TextBox In {t1, t2, t3, t4, t5, t6}
            t.Clear()
        Next
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        j = -1
        k = -1
        Me.ActiveControl = TextBox2
    End Sub

    ''' <summary>Adds an empty line after the last one once the last line has an item and an amount.</summary>
    Private Sub insert2()
        If sabt_shode() Or DataGridView1.CurrentRow Is Nothing Then Exit Sub
        If DataGridView1.CurrentCell.RowIndex <> DataGridView1.Rows.Count - 1 Then Exit Sub
        If Trim(DataGridView1.CurrentRow.Cells(3).Value & "") = "" Or Val(DataGridView1.CurrentRow.Cells(8).Value & "") <= 0 Then Exit Sub
        Dim cmd As New SqlCommand("insert into g_anbar2 (salmali,code_g,r,tadad,mab_v,code_a,noe) values (@salmali,@code_g,@r,@tadad,@mab_v,@code_a,@noe)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
        cmd.Parameters.AddWithValue("@tadad", 0)
        cmd.Parameters.AddWithValue("@mab_v", 0)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@noe", "a")
        cmd.ExecuteNonQuery()
        db_show()
        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
    End Sub

    ' Runs one statement on this receipt's rows of table g_anbar1 or g_anbar2.
    Private Sub bar_resid(ByVal sql As String, Optional ByVal sabt As Object = Nothing, Optional ByVal shart As String = "")
        Dim cmd As New SqlCommand(sql & " where code_a=@code_a and noe='a' and code_g=@code_g and salmali=@salmali" & shart, Form_voroda.con)
        If sabt IsNot Nothing Then cmd.Parameters.AddWithValue("@sabt", sabt)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.ExecuteNonQuery()
    End Sub

    ' TextBox10 holds the header's sabt as loaded (True/False) or as set here (1, 0 or empty).
    Private Function sabt_shode() As Boolean
        Return Val(TextBox10.Text) <> 0 OrElse Trim(TextBox10.Text).ToLower = "true"
    End Function

    ''' <summary>Posts the receipt: saves the header, drops empty lines and marks it registered.</summary>
    Private Sub sabt_a()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If sabt_shode() Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Not Form_moro_asnad_a.b_hasab() Then Exit Sub
        If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        sabt1()
        If Val(Replace(TextBox4.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' Lines with no item or no quantity are dropped, as the assets receipt does on posting.
        bar_resid(" delete from g_anbar2", Nothing, " and (code_k='' or code_k is null or tadad=0 or tadad is null)")
        db_show()
        bar_resid(" update g_anbar1 set sabt=@sabt", 1)
        TextBox10.Text = "1"
    End Sub

    ''' <summary>Takes a posted receipt back to unposted.</summary>
    Private Sub b_sabt()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Not sabt_shode() Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " + TextBox1.Text + " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            bar_resid(" update g_anbar1 set sabt=@sabt", 0)
            TextBox10.Text = ""
            TextBox6.Enabled = True
        End If
    End Sub

    ''' <summary>Deletes the open receipt, header and lines, while it is not posted.</summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If sabt_shode() Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" + TextBox1.Text + "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            bar_resid(" delete from g_anbar1")
            bar_resid(" delete from g_anbar2")
            TextBox1.Text = ""
            ne()
        End If
    End Sub

    ''' <summary>Prints the posted receipt, as the receipt by quantity prints its own (Form_Gabz_Anbar_magdari1.print).</summary>
    Private Sub print()
        If Val(TextBox10.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "برگه شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            report.Load(Form_voroda.directory & "\report\gabz_a.rpt")
            rep_set.seting(report, "", "", "", "")
            report.RecordSelectionFormula = "{g_anbar.salmali}=" & Val(codesalmali) & " and {g_anbar.noe}='a' and {g_anbar.code_g}=" & Val(TextBox1.Text) & " and {g_anbar.code_a}=" & Val(TextBox7.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a receipt while none is open and the grid is empty, as the goods issue does
    ''' (Form_Havale_Anbar_riyali.insert): its header and first line under the next number, which is
    ''' then opened (TextBox1).
    ''' </summary>
    Private Sub insert()
        If Trim(TextBox1.Text) <> "" Or DataGridView1.Rows.Count > 0 Then Exit Sub
        Dim code As Integer = max_code()
        Dim cmd As New SqlCommand("insert into g_anbar1 (salmali,code_g,code_a,date,sharh,noe) values (@salmali,@code_g,@code_a,@date,@sharh,'a')", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@code_g", code)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
        cmd.ExecuteNonQuery()
        cmd.CommandText = "insert into g_anbar2 (salmali,code_g,r,tadad,mab_v,code_a,noe) values (@salmali,@code_g,1,0,0,@code_a,'a')"
        cmd.ExecuteNonQuery()
        TextBox1.Text = code
    End Sub

    ' Enter on the description writes a new receipt and goes to its first line, as the goods
    ' issue's description does (Form_Havale_Anbar_riyali.TextBox3_KeyDown).
    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        insert()
        sabt1()
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(3)
        End If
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

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub
End Class
