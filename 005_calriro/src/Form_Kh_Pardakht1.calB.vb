Imports System.Data.SqlClient

Partial Public Class Form_Kh_Pardakht1

    ''' <summary>
    ''' Saves the current grid row to pardakht2 once a picker has written accounts into it, as
    ''' Form_Kh_Daryaft2.sabt2 does for a receipt: the row is found by the payment's key and the row
    ''' number r in cell 0; the amount is cell 2, the payer's account cells 11 to 17 (g, k, m, t,
    ''' t2, linked group and sub-group) and the other side's account cells 32 to 41 (the same
    ''' seven, then sub-group levels 1 to 3). A failed conversion or query leaves the row unsaved.
    ''' </summary>
    Public Sub sabt2()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            Dim cols() As String = {"code_g_h_a", "code_k_h_a", "code_m_h_a", "code_t_h_a", "code_t2_h_a", "code_gv_h_a", "code_zv_h_a",
                                    "code_g_t_a", "code_k_t_a", "code_m_t_a", "code_t_t_a", "code_t2_t_a", "code_gv_t_a", "code_zv_t_a", "code_m1_t_a", "code_m2_t_a", "code_m3_t_a"}
            Dim cells() As Integer = {11, 12, 13, 14, 15, 16, 17, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41}
            Dim sets As String = "mablag_chek=@mablag_chek"
            Using cmd As New SqlCommand("", ClsFunction.setcon())
                For i As Integer = 0 To cols.Length - 1
                    sets &= ", " & cols(i) & "=@" & cols(i)
                    If i = 0 Or i = 7 Then
                        cmd.Parameters.AddWithValue("@" & cols(i), CInt(Val(row.Cells(cells(i)).Value & "")))
                    Else
                        cmd.Parameters.AddWithValue("@" & cols(i), CStr(Val(row.Cells(cells(i)).Value & "")))
                    End If
                Next
                cmd.CommandText = " update pardakht2 set " & sets & " where code_d=@w_code_d and salmali=@w_salmali and code_a=@w_code_a and code_sh=@w_code_sh" &
                                  " and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy and noe=@w_noe and r=@w_r "
                cmd.Parameters.AddWithValue("@mablag_chek", CDec(Val(Replace(row.Cells(2).Value & "", ",", ""))))
                cmd.Parameters.AddWithValue("@w_code_d", CInt(Val(t1.Text)))
                cmd.Parameters.AddWithValue("@w_salmali", CInt(Val(set_data.id_salmali)))
                cmd.Parameters.AddWithValue("@w_code_a", set_data.code_a & "")
                cmd.Parameters.AddWithValue("@w_code_sh", set_data.code_sh & "")
                cmd.Parameters.AddWithValue("@w_code_b", set_data.code_b & "")
                cmd.Parameters.AddWithValue("@w_code_da", set_data.code_da & "")
                cmd.Parameters.AddWithValue("@w_code_dy", set_data.code_dy & "")
                cmd.Parameters.AddWithValue("@w_noe", noepay)
                cmd.Parameters.AddWithValue("@w_r", CInt(Val(row.Cells(0).Value & "")))
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
    End Sub

End Class
