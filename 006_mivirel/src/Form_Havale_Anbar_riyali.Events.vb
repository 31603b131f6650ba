Imports System.Data.SqlClient
' Handlers of Form_Havale_Anbar_riyali's toolbar that nothing joined.
Partial Public Class Form_Havale_Anbar_riyali

    ''' <summary>صورت جلسه مصرف: the consumption minutes of the registered issue, as the work and goods
    ''' requests print theirs (report SoratMasraf over the lines: goods name, quantity, place of use,
    ''' unit; signatories warehouse keeper, supplies and third of the issue's date).</summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If Val(TextBox9.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "حواله شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable
        dt.Columns.Add("Sharh", GetType(String))
        dt.Columns.Add("Tadad", GetType(Decimal))
        dt.Columns.Add("MahalMasraf", GetType(String))
        dt.Columns.Add("Vahed", GetType(String))
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Trim(row.Cells(3).Value & "") <> "" Then dt.Rows.Add(Trim(row.Cells(4).Value & ""), Val(row.Cells(10).Value & ""), Trim(row.Cells(6).Value & ""), Trim(row.Cells(9).Value & ""))
        Next
        Dim report As New SoratMasraf()
        report.SetDataSource(dt)
        report.SetParameterValue("TadadAshar", TadadAshar)
        report.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        ' The signatories of the issue's date, from the company database as FunQryAsli reads them.
        Dim cmd As New SqlCommand("select semat,name from amzakonadegan where date_as<=@date and date_ta>=@date and amzakonade=@amzakonade and code_a='0' and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", Fensaro.set_data.con)
        cmd.Parameters.AddWithValue("@date", TextBox2.Text)
        cmd.Parameters.Add("@amzakonade", SqlDbType.NVarChar, 50)
        Dim i As Integer = 1
        For Each amzakonade As String In New String() {"انباردار", "تدارکات", "سوم"}
            cmd.Parameters("@amzakonade").Value = amzakonade
            Dim s As New DataTable
            Try
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(s)
                End Using
            Catch ex As Exception
            End Try
            report.SetParameterValue("samat" & i, If(s.Rows.Count > 0, Trim(s.Rows(0).Item(0).ToString()), ""))
            report.SetParameterValue("name" & i, If(s.Rows.Count > 0, Trim(s.Rows(0).Item(1).ToString()), ""))
            i += 1
        Next
        report.SetParameterValue("name4", "")
        report.SetParameterValue("name_shahrdari", nameshekat)
        report.SetParameterValue("sh", TextBox1.Text)
        report.SetParameterValue("Date", TextBox2.Text)
        report.SetParameterValue("shobe", "")
        report.SetParameterValue("Mahal", "")
        Try
            report.SetParameterValue("showemza3", 0)
        Catch ex As Exception
        End Try
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        report.Close()
        report.Dispose()
    End Sub
End Class
