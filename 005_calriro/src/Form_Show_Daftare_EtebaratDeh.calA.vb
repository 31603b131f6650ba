Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_Show_Daftare_EtebaratDeh

    ''' <summary>Credit ledger of the village, in the landscape layout (Form_Daftare_EtebaratDeh's print button).</summary>
    Public Sub print()
        PrintLedger(New daftare_etebarat_t)
    End Sub

    ''' <summary>The same ledger in the portrait layout (Form_Daftare_EtebaratDeh's "چاپ عمودی").</summary>
    Public Sub print2()
        PrintLedger(New daftare_etebarat_tDehA)
    End Sub

    ''' <summary>
    ''' As Form_Show_Daftare_Etebarat.print, with the filters of Form_Daftare_EtebaratDeh: the
    ''' posted credit-ledger rows (daftar_atabarat) of the chosen account (all of group CodeGHazine when none
    ''' is chosen), voucher number range and date range, with the approved budget of the account
    ''' (boje_kol) as boje_ersaliy.
    ''' </summary>
    Private Sub PrintLedger(ByVal rep As ReportClass)
        Dim f As Form_Daftare_EtebaratDeh = Form_Daftare_EtebaratDeh
        Dim cmd As New SqlClient.SqlCommand("", ClsFunction.setcon())
        Dim org As String = " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim account As String
        If f.code_g > 0 Then
            account = " and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2"
            cmd.Parameters.AddWithValue("@g", f.code_g)
            cmd.Parameters.AddWithValue("@k", f.code_k)
            cmd.Parameters.AddWithValue("@m", f.code_m)
            cmd.Parameters.AddWithValue("@t", f.code_t)
            cmd.Parameters.AddWithValue("@t2", f.code_t2)
        Else
            account = " and code_g=" & CodeGHazine
        End If
        Dim range As String = ""
        If Trim(f.TextBox1.Text) <> "" And Trim(f.TextBox2.Text) <> "" Then
            range &= " and code_s between @az and @ta"
            cmd.Parameters.AddWithValue("@az", Val(f.TextBox1.Text))
            cmd.Parameters.AddWithValue("@ta", Val(f.TextBox2.Text))
        End If
        If IsDate(set_data.SFrm_salmali.ShamsiToMiladi(f.TextBox3.Text)) And IsDate(set_data.SFrm_salmali.ShamsiToMiladi(f.TextBox4.Text)) Then
            range &= " and date_s between @tarikh_az and @tarikh_ta"
            cmd.Parameters.AddWithValue("@tarikh_az", Trim(f.TextBox3.Text))
            cmd.Parameters.AddWithValue("@tarikh_ta", Trim(f.TextBox4.Text))
        End If

        Dim budget As Decimal = 0
        Dim ledger As New DataTable("daftar_atabarat")
        Try
            cmd.CommandText = "select sum(sum_mande) from boje_kol where" & org & account
            budget = CDec(Val(cmd.ExecuteScalar().ToString))
        Catch ex As Exception
        End Try
        Try
            cmd.CommandText = "select * from daftar_atabarat where sabt_m=1 and" & org & account & range & " order by code_s, r"
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(ledger)
            End Using
        Catch ex As Exception
        End Try
        Dim sal As String = ""
        Try
            cmd.CommandText = "select shoro from sal_mali where code=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            sal = Mid(Trim(cmd.ExecuteScalar().ToString), 1, 4)
        Catch ex As Exception
        End Try

        chap_samat = True
        seting(rep)
        chap_samat = False
        rep.SetDataSource(ledger)
        rep.SetParameterValue("sal", sal)
        rep.SetParameterValue("tarikh_az", Trim(f.TextBox3.Text))
        rep.SetParameterValue("tarikh_ta", Trim(f.TextBox4.Text))
        rep.SetParameterValue("name_sh", Trim(name_shercat))
        rep.SetParameterValue("sanad_az", Val(f.TextBox1.Text))
        rep.SetParameterValue("sanad_ta", Val(f.TextBox2.Text))
        rep.SetParameterValue("code_hesab", Trim(f.TextBox5.Text))
        rep.SetParameterValue("name_hesab", Trim(f.TextBox6.Text))
        rep.SetParameterValue("boje_ersaliy", budget)
        rep.SetParameterValue("noe_daftar", "")
        rep.SetParameterValue("code", If(f.ComboBox1.Items.Count > 0 AndAlso Trim(f.ComboBox1.Text) = Trim(f.ComboBox1.Items(0).ToString), 10, 0))
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
    End Sub

End Class
