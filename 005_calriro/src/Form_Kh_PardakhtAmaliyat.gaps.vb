Option Compare Text
Imports System.Data.SqlClient
' Routines of Form_Kh_PardakhtAmaliyat that its handlers call but no file held.
Partial Public Class Form_Kh_PardakhtAmaliyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' False (with a message when ralrator is 1 for one cheque, 2 for a batch) when the cheque of
    ''' grid row r (pardakht2 id in column 10) was carried into a later fiscal year as an opening
    ''' cheque (code_d 0, same number and amount), so this operation may no longer change it.
    ''' </summary>
    Private Function chek_in_sandog(ByVal r As Integer, ByVal ralrator As Integer) As Boolean
        Try
            Dim cmd As New SqlCommand("select count(*) from pardakht2 as n where n.salmali>@salmali and n.code_d=0 and exists (select 1 from pardakht2 as o where o.id=@id and o.sh_chek=n.sh_chek and o.mablag_chek=n.mablag_chek) and n.code_a=@code_a and n.code_sh=@code_sh and n.code_b=@code_b and n.code_da=@code_da", ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@id", Val(DataGridView1.Rows(r).Cells(10).Value & ""))
            cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
            cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
            cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
            cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
            cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
            If Val(cmd.ExecuteScalar().ToString) = 0 Then Return True
            If ralrator = 1 Then Pmsgbox.ShowMessage(1, "چک مورد نظر به سال بعد منتقل شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            If ralrator = 2 Then Pmsgbox.ShowMessage(1, "برخی از چکها به سال بعد منتقل شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' F6: shows document t1 (its grid rows, number, date and company) in the report viewer;
    ''' nothing while printing is off for it.
    ''' </summary>
    Private Sub print()
        If Not PrintToolStripButton.Enabled Then Exit Sub
        Dim src As Object = DataGridView1.DataSource
        Dim dt As DataTable = Nothing
        If TypeOf src Is DataTable Then dt = DirectCast(src, DataTable)
        If TypeOf src Is DataView Then dt = DirectCast(src, DataView).ToTable()
        If dt Is Nothing Then Exit Sub
        Dim r As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        r.SetDataSource(dt)
        r.SetParameterValue("code_d", Trim(t1.Text))
        r.SetParameterValue("tarikh", Trim(t2.Text))
        r.SetParameterValue("name_sh", set_data.name_shercat)
        Form_gozaresh.CrystalReportViewer1.ReportSource = r
        Form_gozaresh.ShowDialog()
    End Sub

End Class
