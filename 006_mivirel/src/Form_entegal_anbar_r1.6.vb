' The rial transfer's print, after its quantity twin Form_entegal_anbar_m.print: the registered
' transfer TextBox1 through the transfer detail report over entegal_anbar, its ranges (number,
' date, sending warehouse TextBox6, receiving warehouse TextBox8) narrowed to this transfer.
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
End Class
