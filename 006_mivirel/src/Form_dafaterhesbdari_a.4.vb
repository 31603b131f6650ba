Imports rep_set
Partial Public Class Form_dafaterhesbdari_a

    ''' <summary>Prints the general ledger (دفتر کل) shown in Form_daftarmoin_a for the account of TextBox28.</summary>
    Public Sub print_kol()
        print_daftar(New RPTdaftar_kol())
    End Sub

    ''' <summary>Prints the subsidiary ledger (دفتر معین) shown in Form_daftarmoin_a for the account of TextBox49.</summary>
    Public Sub print_moein()
        print_daftar(New RPTdaftar_moein())
    End Sub

    ''' <summary>The ledger's lines are the rows of Form_daftarmoin_a.DataGridView1 (voucher, date,
    ''' description, reference, debit, credit, side, balance); its totals are the form's boxes.</summary>
    Private Sub print_daftar(ByVal RPT As CrystalDecisions.CrystalReports.Engine.ReportClass)
        Dim f As Form_daftarmoin_a = Form_daftarmoin_a
        If f.DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "سندی ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable("daftar")
        For Each c As String In New String() {"code_s", "date", "sharh", "sh_atf", "noe_atf", "bad", "bas", "tashkhis", "mande"}
            dt.Columns.Add(c)
        Next
        For Each row As DataGridViewRow In f.DataGridView1.Rows
            Dim r As DataRow = dt.NewRow
            For i As Integer = 0 To Math.Min(dt.Columns.Count, f.DataGridView1.Columns.Count) - 1
                r(i) = row.Cells(i).Value & ""
            Next
            dt.Rows.Add(r)
        Next
        seting(RPT, "", "", "", "")
        RPT.SetDataSource(dt)
        RPT.SetParameterValue("code", Trim(f.Label4.Text))
        RPT.SetParameterValue("name", Trim(f.Label5.Text))
        RPT.SetParameterValue("bad", Val(Replace(f.TextBox14.Text, ",", "")))
        RPT.SetParameterValue("bas", Val(Replace(f.TextBox13.Text, ",", "")))
        RPT.SetParameterValue("jam_bad", Val(Replace(f.TextBox9.Text, ",", "")))
        RPT.SetParameterValue("jam_bas", Val(Replace(f.TextBox8.Text, ",", "")))
        RPT.SetParameterValue("mande", Val(Replace(f.TextBox11.Text, ",", "")))
        Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
        Form_gozaresh.ShowDialog()
    End Sub
End Class
