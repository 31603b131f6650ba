Imports System.Data.SqlClient

Partial Public Class Form_Kh_Aval_Bank_Bargashti_Sandog1

    ''' <summary>
    ''' Saves the accounts an account picker wrote into the current cheque row, found by its id
    ''' (cell 39), in the cheque table (table_name, else daryaft2): payer cells 19 to 25
    ''' (code_*_h_a), other side cells 26 to 32 (code_*_t_a), branch cell 33 and bank account cells
    ''' 34 to 38 (code_*_bank). The income account (cells 14 to 18, linked group and sub-group
    ''' cells 44 and 45) goes to the cheque's share in daryaft_daramad when the cheque has a single
    ''' share. A failed conversion or query leaves the row unsaved.
    ''' </summary>
    Public Sub sabt2()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            Dim id As Integer = CInt(Val(row.Cells(39).Value & ""))
            If id = 0 Then Exit Sub
            Dim table As String = If(Trim(table_name & "") = "", "daryaft2", Trim(table_name))
            Dim cols() As String = {"code_g_h_a", "code_k_h_a", "code_m_h_a", "code_t_h_a", "code_t2_h_a", "code_gv_h_a", "code_zv_h_a",
                                    "code_g_t_a", "code_k_t_a", "code_m_t_a", "code_t_t_a", "code_t2_t_a", "code_gv_t_a", "code_zv_t_a",
                                    "code_bank_shobe", "code_g_bank", "code_k_bank", "code_m_bank", "code_t_bank", "code_t2_bank"}
            Dim sets As String = ""
            Using cmd As New SqlCommand("", ClsFunction.setcon())
                For i As Integer = 0 To cols.Length - 1
                    sets &= If(i = 0, "", ", ") & cols(i) & "=@" & cols(i)
                    cmd.Parameters.AddWithValue("@" & cols(i), CInt(Val(row.Cells(19 + i).Value & "")))
                Next
                cmd.CommandText = " update " & table & " set " & sets & " where id=@id and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                AddKey(cmd, id)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand(" update daryaft_daramad set code_g_daramad=@g, code_k_daramad=@k, code_m_daramad=@m, code_t_daramad=@t, code_t2_daramad=@t2," &
                                        " code_gv_daramad=@gv, code_zv_daramad=@zv where id=@id and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b" &
                                        " and code_da=@code_da and code_dy=@code_dy and (select count(*) from daryaft_daramad as x where x.id=@id and x.salmali=@salmali" &
                                        " and x.code_a=@code_a and x.code_sh=@code_sh and x.code_b=@code_b and x.code_da=@code_da and x.code_dy=@code_dy)=1 ", ClsFunction.setcon())
                Dim names() As String = {"@g", "@k", "@m", "@t", "@t2"}
                For i As Integer = 0 To 4
                    cmd.Parameters.AddWithValue(names(i), CInt(Val(row.Cells(14 + i).Value & "")))
                Next
                cmd.Parameters.AddWithValue("@gv", CInt(Val(row.Cells(44).Value & "")))
                cmd.Parameters.AddWithValue("@zv", CInt(Val(row.Cells(45).Value & "")))
                AddKey(cmd, id)
                If Val(row.Cells(14).Value & "") > 0 Then cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AddKey(ByVal cmd As SqlCommand, ByVal id As Integer)
        cmd.Parameters.AddWithValue("@id", id)
        cmd.Parameters.AddWithValue("@salmali", CInt(Val(set_data.id_salmali)))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
    End Sub

End Class
