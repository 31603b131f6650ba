Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form_Show_Dafater

    ''' <summary>
    ''' Sub-ledger book of every account ticked in Form_entakhab_hasab_moein (Form_Daftare_Moen's
    ''' "all" button), as printTafsiliHame does for the detail book: each ticked account is loaded
    ''' through Form_Daftare_Moen (g, k, m, code and name) and mande(), its rows gathered, and the
    ''' layout chosen on Form_Daftare_Moen (ComboBox3: 1 row-matched, 0 by voucher) is shown, or
    ''' exported to the Excel file ss (ex), or printed (M).
    ''' </summary>
    Public Sub printMoeinHame(ByVal M As Boolean, ByVal ex As Boolean, ByVal ss As String)
        Dim amzakonandeh As DataTable = objDbfunctions.FunQry("select AmzakonandeDafater from samat ", ClsFunction.DataType.DataTable)
        If Form_entakhab_hasab_moein.DataGridView1.RowCount < 1 Then Exit Sub
        Dim table_radif As New DataTable
        Dim chek As Boolean = False
        Dim bad_kol As Double = 0, bas_kol As Double = 0
        For i As Integer = 0 To Form_entakhab_hasab_moein.DataGridView1.RowCount - 1
            If Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(7).Value = True Then
                Form_Daftare_Moen.g = Val((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(4).Value).ToString)
                Form_Daftare_Moen.k = Val((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(5).Value).ToString)
                Form_Daftare_Moen.m = Val((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(6).Value).ToString)
                Dim dstr As DataTable = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & code & "' and  (('" & Form_Daftare_Moen.g & "'=code_g and '" & Form_Daftare_Moen.k & "'=code_k  and code_m=0 ) or ('" & Form_Daftare_Moen.g & "'=code_g and '" & Form_Daftare_Moen.k & "'=code_k and '" & Form_Daftare_Moen.m & "'=code_m and code_t=0 ))", ClsFunction.DataType.DataTable)
                If dstr.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                Form_Daftare_Moen.TextBox5.Text = Trim((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(0).Value).ToString)
                Form_Daftare_Moen.TextBox6.Text = Trim((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(1).Value).ToString)

                mande()
                bad_kol += sum_m_bad
                bas_kol += sum_m_bas
                If Not table.Columns.Contains("bada") Then table.Columns.Add("bada", GetType(Double))
                If Not table.Columns.Contains("basa") Then table.Columns.Add("basa", GetType(Double))
                If Not table.Columns.Contains("code_h_m") Then table.Columns.Add("code_h_m", GetType(String))
                For Each r As DataRow In table.Rows
                    r("bada") = sum_m_bad
                    r("basa") = sum_m_bas
                    r("code_h_m") = Form_Daftare_Moen.TextBox5.Text & " - " & Form_Daftare_Moen.TextBox6.Text
                Next
                If table.Rows.Count > 0 Then
                    If table_radif.Columns.Count < 1 Then table_radif = table.Clone()
                    For Each r As DataRow In table.Rows
                        table_radif.ImportRow(r)
                    Next
                End If
                chek = True
            End If
        Next
        If Not chek Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim report_m As ReportClass
        If Form_Daftare_Moen.ComboBox3.Items.Count > 1 AndAlso Form_Daftare_Moen.ComboBox3.Text = Trim(Form_Daftare_Moen.ComboBox3.Items(1).ToString) Then
            filter_chap_r()
            report_m = New RPTmoin_motabege_radif
        Else
            filter_chap()
            report_m = New RPTmoin_jamesanad
        End If
        report_m.SetDataSource(table_radif)
        chap_samat = True
        rep_set.seting(report_m)
        chap_samat = False
        report_m.SetParameterValue("AmzakonandeDafater", If(amzakonandeh.Rows.Count > 0, amzakonandeh.Rows(0).Item(0), CObj(False)))
        report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        report_m.SetParameterValue("tarikh", date_roze)
        report_m.SetParameterValue("name_hesab", "")
        report_m.SetParameterValue("code_hesab", "")
        report_m.SetParameterValue("date_s_min", Trim(Form_Daftare_Moen.TextBox3.Text))
        report_m.SetParameterValue("date_s_max", Trim(Form_Daftare_Moen.TextBox4.Text))
        report_m.SetParameterValue("bad_m", bad_kol)
        report_m.SetParameterValue("bas_m", bas_kol)
        report_m.SetParameterValue("name_sh", Trim(name_shercat))
        Dim dt_k As DataTable = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Moen.g & "  and code_k = " & Form_Daftare_Moen.k & " ", ClsFunction.DataType.DataTable)
        If dt_k.Rows.Count > 0 Then
            report_m.SetParameterValue("CodeHK", Trim(dt_k.Rows(0)(0).ToString))
            report_m.SetParameterValue("NameHk", Trim(dt_k.Rows(0)(1).ToString))
        End If
        If ex And table_radif.Rows.Count > 0 Then report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss) : Exit Sub
        Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
        If M And table_radif.Rows.Count > 0 Then
            report_m.PrintToPrinter(1, True, 1, 1000)
            Exit Sub
        End If
        If Not M Then Form_gozaresh.ShowDialog()
    End Sub

End Class
