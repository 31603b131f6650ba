Option Compare Text
' print_asli, the job SplashScreen1 runs for print (noe 15), which the form lacked; after
' Form_Show_Amare_mahane.print, the village form's twin, over this form's own report.
Partial Public Class Form_Amare_Mahane
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The monthly statistics report (amare_daramad_va_hazineye_mahaneh) of the period date_s set
    ''' (min_date to max_date) and of the account range picked with ButtonX5 and ButtonX1
    ''' (code_g1/k1 to code_g2/k2; @noe 1 only when a starting account was picked), with the
    ''' signatures, shown in Form_gozaresh.
    ''' </summary>
    Sub print_asli()
        Dim cmd As New SqlClient.SqlCommand("SELECT shoro FROM sal_mali where code=@code and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code", set_data.id_salmali & "")
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Dim shoro As String = If(dt.Rows.Count > 0, Trim(dt.Rows(0).Item(0).ToString), "")

        Dim ress As New amare_daramad_va_hazineye_mahaneh
        chap_samat = True
        seting(ress)
        chap_samat = False
        ress.SetParameterValue("sal", RTrim(Mid(shoro, 1, 4)))
        ress.SetParameterValue("tarikh", set_data.date_roze)
        ress.SetParameterValue("date_s_min", Trim(min_date))
        ress.SetParameterValue("date_s_max", Trim(max_date))
        ress.SetParameterValue("@date_s_min", Trim(min_date))
        ress.SetParameterValue("@date_s_max", Trim(max_date))
        ress.SetParameterValue("@noe", If(code_g1 > 0, 1, 0))
        ress.SetParameterValue("@sal", Val(set_data.id_salmali))
        ress.SetParameterValue("@code_g1", code_g1)
        ress.SetParameterValue("@code_k1", code_k1)
        ress.SetParameterValue("@code_g2", code_g2)
        ress.SetParameterValue("@code_k2", code_k2)
        ress.SetParameterValue("@code_a", Trim(set_data.code_a))
        ress.SetParameterValue("@code_sh", Trim(set_data.code_sh))
        ress.SetParameterValue("@code_b", Trim(set_data.code_b))
        ress.SetParameterValue("@code_da", Trim(set_data.code_da))
        ress.SetParameterValue("@code_dy", Trim(set_data.code_dy))
        ress.SetParameterValue("name_sh", Trim(set_data.name_shercat))
        ress.SetParameterValue("name_hesab_az", Trim(TextBoxX5.Text))
        ress.SetParameterValue("name_hesab_ta", Trim(TextBoxX2.Text))
        ress.SetParameterValue("az_hesabe", Trim(TextBoxX7.Text))
        ress.SetParameterValue("ta_hesabe", Trim(TextBoxX3.Text))
        ress.SetParameterValue("noe_gozaresh", Trim(ComboBox3.Text))
        ress.SetParameterValue("DateDarGozaresh", False)
        ress.SetParameterValue("ArgaBe", ArgaBe)
        Form_gozaresh.CrystalReportViewer1.ReportSource = ress
        Form_gozaresh.ShowDialog()
    End Sub
End Class
