Partial Public Class Form_sanad_ha1a

    ''' <summary>
    ''' Frees cheque sh_chek of the bank account on voucher row r (levels in cells 8 to 11 and 16)
    ''' in the cheque book, as Form_Kh_Pardakht1.sabt_chek2 does for a payment: amount, date and
    ''' payee are cleared and the cheque is unused again, unless it was voided (vazeat 2). Called by
    ''' the account picker before the row takes another account.
    ''' </summary>
    Public Sub sabt_chek2(ByVal sh_chek As String, ByVal r As Integer)
        Try
            Dim row As DataGridViewRow = DataGridView1.Rows(r)
            Using cmd As New SqlClient.SqlCommand(" update moror_dasta_chek set mablag=0, date_ch='', code_dar=0, name_dar='', vazeat=0" &
                    " where code_gb=@g and code_kb=@k and code_mb=@m and code_tb=@t and code_t2b=@t2 and sh_chek=@sh_chek" &
                    " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and vazeat <> 2 ", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@g", CInt(Val(row.Cells(8).Value & "")))
                cmd.Parameters.AddWithValue("@k", CInt(Val(row.Cells(9).Value & "")))
                cmd.Parameters.AddWithValue("@m", CInt(Val(row.Cells(10).Value & "")))
                cmd.Parameters.AddWithValue("@t", CInt(Val(row.Cells(11).Value & "")))
                cmd.Parameters.AddWithValue("@t2", CInt(Val(row.Cells(16).Value & "")))
                cmd.Parameters.AddWithValue("@sh_chek", CStr(Val(sh_chek)))
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
    End Sub

End Class
