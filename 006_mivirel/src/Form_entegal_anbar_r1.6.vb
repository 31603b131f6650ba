' The rial transfer's print and its toolbar (print, close, first/last, attachments). The print,
' after its quantity twin Form_entegal_anbar_m.print, shows the registered transfer TextBox1
' through the transfer detail report over entegal_anbar, its ranges (number, date, sending
' warehouse TextBox6, receiving warehouse TextBox8) narrowed to this transfer.
Partial Public Class Form_entegal_anbar_r1

    Private Sub print()
        If Trim(TextBox10.Text) <> "1" Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim rpt As New Entegale_kala_tafz
        rep_set.seting(rpt, "", "", "", "")
        rpt.SetParameterValue("a_as", Trim(TextBox1.Text))
        rpt.SetParameterValue("a_ta", Trim(TextBox1.Text))
        rpt.SetParameterValue("d_as", Trim(TextBox2.Text))
        rpt.SetParameterValue("d_ta", Trim(TextBox2.Text))
        rpt.SetParameterValue("anbar_a", Trim(TextBox6.Text))
        rpt.SetParameterValue("anbar_ta", Trim(TextBox6.Text))
        rpt.SetParameterValue("anbar_a2", Trim(TextBox8.Text))
        rpt.SetParameterValue("anbar_ta2", Trim(TextBox8.Text))
        rpt.RecordSelectionFormula = "{entegal_anbar.salmali}=" & codesalmali & " and {entegal_anbar.code}=" & Val(TextBox1.Text)
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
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
        Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT " & If(sender Is ToolStripButton7, "min", "max") & "(code) FROM entegal_anbar where salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim v As Object = cmd.ExecuteScalar()
        If v IsNot Nothing AndAlso Not IsDBNull(v) Then TextBox1.Text = v.ToString
    End Sub

    ''' <summary>The transfer's attachments (zamayemA, Noe 6, as del removes them), for a registered transfer.</summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Trim(TextBox10.Text) <> "1" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_zamayemD1.code_sform = CStr(Val(TextBox1.Text))
        Form_zamayemD1.Noe = "6"
        Form_zamayemD1.ShowDialog()
        Form_zamayemD1.code_sform = "0"
        Form_zamayemD1.Noe = "0"
    End Sub
End Class
