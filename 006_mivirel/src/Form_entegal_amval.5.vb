Imports System.Data.SqlClient

' The asset transfer's register (sabt), unregister (b_sabt), delete (del) and print on
' entagal_amval1/entagal_amval2; entagal_amval1.sabt, shown in TextBox10, marks a registered
' transfer. The Id filters start with shartsalmalideh as the form's other queries do.
Partial Public Class Form_entegal_amval

    Private Function held() As Boolean
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return Trim(TextBox1.Text) <> ""
    End Function

    Private Function cmd_id(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@Id", Val(TextBox1.Text))
        Return cmd
    End Function

    Private Sub sabt()
        If Not held() Then Exit Sub
        If Form_moro_asnad_a.b_hasab() = False Then Exit Sub
        If Val(TextBox10.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox6.Text) = "" Or Trim(TextBox8.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        del_k()
        sabt1()
        cmd_id(" update entagal_amval1 set sabt=1 where " & shartsalmalideh & " Id=@Id").ExecuteNonQuery()
        TextBox10.Text = "1"
        db_show()
    End Sub

    ''' <summary>Unregisters the transfer unless one of its assets went on in a later transfer.</summary>
    Private Sub b_sabt()
        If Not held() Then Exit Sub
        If Form_moro_asnad_a.b_hasab() = False Then Exit Sub
        If Val(TextBox10.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim later As Object = cmd_id("select min(Id) from entagal_amval2 where " & shartsalmalideh & " Id>@Id and IdAmval>0 and IdAmval in (select IdAmval from entagal_amval2 where " & shartsalmalideh & " Id=@Id)").ExecuteScalar()
        If Val(later & "") > 0 Then
            Pmsgbox.ShowMessage(1, "اموال این فرم در فرم انتقال شماره " & Val(later & "") & " استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd_id(" update entagal_amval1 set sabt=0 where " & shartsalmalideh & " Id=@Id").ExecuteNonQuery()
        TextBox10.Text = "0"
    End Sub

    Private Sub del()
        If Not held() Then Exit Sub
        If Val(TextBox10.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd_id(" delete from entagal_amval2 where " & shartsalmalideh & " Id=@Id").ExecuteNonQuery()
        cmd_id(" delete from entagal_amval1 where " & shartsalmalideh & " Id=@Id").ExecuteNonQuery()
        TextBox1.Text = ""
        ne()
    End Sub

    ''' <summary>Prints the registered transfer (report\entagal_amval.rpt over entagal_amval_show).</summary>
    Private Sub print()
        If Val(TextBox10.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable("entagal_amval_show")
        Dim da As New SqlDataAdapter(cmd_id("SELECT * FROM entagal_amval_show where " & shartsalmalideh & " Id=@Id order by r"))
        da.Fill(dt)
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        report.Load(Form_voroda.directory & "\report\entagal_amval.rpt")
        rep_set.seting(report, "", "", "", "")
        report.SetDataSource(dt)
        report.RecordSelectionFormula = "{entagal_amval_show.Id}=" & Val(TextBox1.Text)
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enter on the description starts the transfer: once the date passes data(), the header is
    ''' written when the number is new (insert; TextBox1_TextChanged then opens it), the first line
    ''' is added to an empty transfer (insert1) and the header is saved.
    ''' </summary>
    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox8
            Exit Sub
        End If
        If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down Then Exit Sub
        If Val(TextBox10.Text) <> 0 Then Exit Sub
        If Trim(TextBox3.Text) = "" Or Trim(TextBox7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If data() = False Then Exit Sub
        If Trim(TextBox1.Text) = "" OrElse Val(cmd_id("SELECT count(*) FROM entagal_amval1 where " & shartsalmalideh & " Id=@Id").ExecuteScalar() & "") = 0 Then
            insert()
        End If
        If Not held() Then Exit Sub
        sabt1()
        If DataGridView1.Rows.Count < 1 Then
            insert1()
        Else
            Me.ActiveControl = DataGridView1
        End If
    End Sub

    Private Sub تعریفحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابToolStripMenuItem.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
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

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>The first (ToolStripButton7) and last (ToolStripButton5) transfer, under the rule previous/next keep.</summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click, ToolStripButton5.Click
        If Val(TextBox10.Text) = 0 And Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim v As Object = New SqlCommand("SELECT " & If(sender Is ToolStripButton7, "min", "max") & "(Id) FROM entagal_amval1 where " & shartsalmalideh & " 1=1", Form_voroda.con).ExecuteScalar()
        If v IsNot Nothing AndAlso Not IsDBNull(v) Then TextBox1.Text = v.ToString
    End Sub
End Class
