''' <summary>
''' The leave-type code box, whose change reset_morakhasi and sabt_morakhasi raise but nothing
''' handled (shared/unhandled-events.md); as D_Frm_Av_Morakhasi1's code box.
''' </summary>
Partial Public Class D_Frm_Av_Morakhasi

    ''' <summary>The leave type with this code: its name, employment type, work item, kind and unit; then what may be changed.</summary>
    Private Sub TextboxX_chekadAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll1.TextChanged
        Dim cmd As New SqlClient.SqlCommand("select name_karkard, code_estekhdam, code_makhfi_karkard, noe_morakhasi, megyas from p_av_moarefi_morakhasi_show where code_morakhasi=@code", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code", Val(TextboxX_chekadAll1.Text))
        Dim datas As New DataTable
        Using adapter As New SqlClient.SqlDataAdapter(cmd)
            adapter.Fill(datas)
        End Using
        If datas.Rows.Count > 0 Then
            TextBoxX1.Text = Trim(datas.Rows(0)(0).ToString)
            code_estekhdam = CInt(Val(datas.Rows(0)(1).ToString))
            code_makhfi_karkard = CInt(Val(datas.Rows(0)(2).ToString))
            ComboBox2.Text = Trim(datas.Rows(0)(3).ToString)
            megyas.Text = Trim(datas.Rows(0)(4).ToString)
        Else
            TextBoxX1.Clear()
            code_estekhdam = 0
            code_makhfi_karkard = 0
            ComboBox2.SelectedItem = Nothing
            megyas.SelectedItem = Nothing
        End If
        set_sabt_morakhasi()
        If Val(TextboxX_chekadAll1.Text) < 1 And TextboxX_chekadAll1.Text <> "" Then TextboxX_chekadAll1.Clear()
    End Sub
End Class
