Imports System.Data.SqlClient

' The print of the company's uncashed cheques (tab TabItem1), after print_vosoly and print_b:
' fiscal year plus the receiver (TextBox9..TextBox25) and bank (TextBox12..TextBox2) ranges of
' Form_filter_chek_sh1a, over chek_vosolnashode_shercat.
Partial Public Class Form_chek_sherkat_a

    Private Sub print_vna()
        Dim f As Form_filter_chek_sh1a = Form_filter_chek_sh1a
        Dim sql As String = "SELECT * FROM chek_vosolnashode_shercat where salmali=@salmali"
        Dim formula As String = "{chek_vosolnashode_shercat.salmali}=" & codesalmali & ""
        Dim cmd As New SqlCommand()
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        If Trim(f.TextBox9.Text) <> "" And Trim(f.TextBox25.Text) <> "" Then
            sql &= " and code_daryaft between @d1 and @d2"
            cmd.Parameters.AddWithValue("@d1", Trim(f.TextBox9.Text))
            cmd.Parameters.AddWithValue("@d2", Trim(f.TextBox25.Text))
            formula &= " and ({chek_vosolnashode_shercat.code_daryaft} in '" & Trim(f.TextBox9.Text) & "' to '" & Trim(f.TextBox25.Text) & "')"
        End If
        If Trim(f.TextBox12.Text) <> "" And Trim(f.TextBox2.Text) <> "" Then
            sql &= " and code_bank between @b1 and @b2"
            cmd.Parameters.AddWithValue("@b1", Trim(f.TextBox12.Text))
            cmd.Parameters.AddWithValue("@b2", Trim(f.TextBox2.Text))
            formula &= " and ({chek_vosolnashode_shercat.code_bank} in '" & Trim(f.TextBox12.Text) & "' to '" & Trim(f.TextBox2.Text) & "')"
        End If
        cmd.CommandText = sql & " order by date_chek"
        cmd.Connection = Form_voroda.con
        Dim dt As New DataTable("chek_vosolnashode_shercat")
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        Dim rpt As New Daftare_cheke_sh_kol
        rep_set.seting(rpt, "", "", "", "")
        rpt.SetDataSource(dt)
        rpt.RecordSelectionFormula = formula
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
    End Sub
End Class
