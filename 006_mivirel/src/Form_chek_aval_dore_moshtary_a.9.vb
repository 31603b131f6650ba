Imports System.Data.SqlClient

' Prints of the customers' opening cheque lists, one per tab, after the company's twin
' Form_chek_aval_dore_sharcat_a.print1: only a registered list prints, from its own table.
Partial Public Class Form_chek_aval_dore_moshtary_a

    ''' <summary>Cheques in the till (tab 1, registered when TextBox10 is "1").</summary>
    Private Sub print1()
        print_list(TextBox10, "check_avaldore_moshtary_nazdesandog", New Daftare_cheke_m_sandog)
    End Sub

    ''' <summary>Cheques at the bank (tab 2, registered when TextBox2 is "1").</summary>
    Private Sub print2()
        print_list(TextBox2, "check_avaldore_moshtary_nazdebank", New Daftare_cheke_m_bank)
    End Sub

    ''' <summary>Cheques passed on (tab 3, registered when TextBox3 is "1").</summary>
    Private Sub print3()
        print_list(TextBox3, "check_avaldore_moshtary_vagozarshode", New Daftare_cheke_m_vagozari)
    End Sub

    Private Sub print_list(ByVal flag As TextBox, ByVal table As String, ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportClass)
        If Trim(flag.Text) <> "1" Then
            Pmsgbox.ShowMessage(1, "فرم  فوق ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT * FROM " & table & " where salmali=@salmali order by r", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable(table)
        da.Fill(dt)
        rep_set.seting(rpt, "", "", "", "")
        rpt.SetDataSource(dt)
        rpt.RecordSelectionFormula = "{" & table & ".salmali}=" & codesalmali & ""
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
    End Sub
End Class
