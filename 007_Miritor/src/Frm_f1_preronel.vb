''' <summary>
''' Staff for a mission decree (F1 on its person): the chosen person's code and name, and the
''' employment type of their latest decree, as the decree form reads them back for a saved mission.
''' </summary>
Public Class Frm_f1_preronel
    Inherits F1_Frm_Av_persnel_motabar_mahane

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        F_Frm_Ev_AhkamMaMoriyat.t2.Text = code
        F_Frm_Ev_AhkamMaMoriyat.t3.Text = name
        Dim cmd As New System.Data.SqlClient.SqlCommand("select top(1) code_estakhdam from p_Ev_Ahkam_Moshakhasat where code_p=@code_p and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by olaviat desc", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_p", code)
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        Dim found As New DataTable
        Dim da As New System.Data.SqlClient.SqlDataAdapter(cmd)
        da.Fill(found)
        F_Frm_Ev_AhkamMaMoriyat.code_estakhdam = If(found.Rows.Count > 0, CInt(Val(found.Rows(0)(0) & "")), 0)
    End Sub
End Class
