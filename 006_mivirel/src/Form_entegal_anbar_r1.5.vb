Partial Public Class Form_entegal_anbar_r1

    ''' <summary>
    ''' Works out, through the stock card, how much of the current line's item the sending warehouse
    ''' (TextBox6) holds, keeps it in mojode and says whether it covers the line's quantity; as
    ''' the transfer by quantity (Form_entegal_anbar_m.check_tadad) does.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.TextBox6.Text = Val(TextBox6.Text)
            Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
            Form_kardaks_kalaa1.kardaks()
            mojode = CLng(Form_kardaks_kalaa1.t_m)
            Form_kardaks_kalaa1.new1()
            Return mojode >= Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
