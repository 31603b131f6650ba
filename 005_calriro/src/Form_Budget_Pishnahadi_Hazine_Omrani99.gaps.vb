Option Compare Text
' form_show, whose body was missing, after form_show on the twin Form_Budget_Pishnahadi_Hazine_Omrani1.
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the selection, reads the stage date (the budje_date column date_form names) into t1,
    ''' creating the unit's budje_date row when there is none, and reloads the totals.
    ''' </summary>
    Private Sub form_show()
        code_g = 0 : code_k = 0 : code_m = 0 : code_t = 0 : code_t2 = 0
        Me.t2.Clear()
        Me.t3.Clear()
        Me.t2.Focus()
        Dim cmd As New SqlClient.SqlCommand("select " & date_form & " from budje_date where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        Dim dt As New DataTable
        Call New SqlClient.SqlDataAdapter(cmd).Fill(dt)
        If dt.Rows.Count > 0 Then
            Me.t1.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            cmd.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_motamem) values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_motamem)"
            cmd.Parameters.AddWithValue("@date_motamem", date_roze)
            cmd.ExecuteNonQuery()
        End If
        If Me.t1.Text = "" Then Me.t1.Text = date_roze
        Me.t1.Enabled = False
        set_jammablag()
    End Sub
End Class
