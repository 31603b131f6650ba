Imports System.Data.SqlClient

Partial Public Class Form_soratvazyat

    ''' <summary>
    ''' Saves the current line to soratVazyat2, found by the statement number (TextBox1) and the
    ''' line's r (cell 15): its kind (cell 1), account (code cell 2, levels cells 8 to 12, linked group
    ''' and sub-group cells 13 and 14, as an account picker writes them), description (4), percent
    ''' (5), debit (6), credit (7) and note (17).
    ''' </summary>
    Public Sub sabt2()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            Using cmd As New SqlCommand(" update soratVazyat2 set code_h=@code_h, code_g=@code_g, code_k=@code_k, code_m=@code_m, code_t=@code_t, code_t2=@code_t2," &
                                        " code_goroh=@code_goroh, code_zirgoroh=@code_zirgoroh, noe_hesab=@noe_hesab, sharh_articl=@sharh_articl," &
                                        " darsad=@darsad, mab_bad=@mab_bad, mab_bes=@mab_bes, tozih=@tozih where code_s=@code_s and r=@r and salmali=@salmali" &
                                        " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@code_h", Trim(row.Cells(2).Value & ""))
                Dim names() As String = {"@code_g", "@code_k", "@code_m", "@code_t", "@code_t2", "@code_goroh", "@code_zirgoroh"}
                For i As Integer = 0 To names.Length - 1
                    cmd.Parameters.AddWithValue(names(i), CInt(Val(row.Cells(8 + i).Value & "")))
                Next
                Dim num = Function(c As Integer) CDec(Val(Replace(row.Cells(c).Value & "", ",", "")))
                cmd.Parameters.AddWithValue("@noe_hesab", Trim(row.Cells(1).Value & ""))
                cmd.Parameters.AddWithValue("@sharh_articl", Trim(row.Cells(4).Value & ""))
                cmd.Parameters.AddWithValue("@darsad", num(5))
                cmd.Parameters.AddWithValue("@mab_bad", num(6))
                cmd.Parameters.AddWithValue("@mab_bes", num(7))
                cmd.Parameters.AddWithValue("@tozih", Trim(row.Cells(17).Value & ""))
                cmd.Parameters.AddWithValue("@code_s", CInt(Val(TextBox1.Text)))
                cmd.Parameters.AddWithValue("@r", CInt(Val(row.Cells(15).Value & "")))
                cmd.Parameters.AddWithValue("@salmali", CInt(Val(set_data.id_salmali)))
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
