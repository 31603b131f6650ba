Imports System.Data.SqlClient

' The work request's header save on DarkastKar1, after its twin Form_DarkhastAsAnbar.sabt1.
Partial Public Class Form_DarkhastKar1

    ''' <summary>
    ''' Writes the header's date, account, description and the requester (t3) and consumer (t5)
    ''' accounts while this form holds request TextBox1.
    ''' </summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        Dim cmd As New SqlCommand(" update DarkastKar1 set date=@date,code_kf=@code_kf,code_mf=@code_mf,sharh=@sharh,Code1D=@Code1D,Code2D=@Code2D,Code1M=@Code1M,Code2M=@Code2M where code_g=@code_g and code_a=@code_a and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@code_kf", 101)
        cmd.Parameters.AddWithValue("@code_mf", Val(TextBox11.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
        cmd.Parameters.AddWithValue("@Code1D", Code1D)
        cmd.Parameters.AddWithValue("@Code2D", Code2D)
        cmd.Parameters.AddWithValue("@Code1M", Code1M)
        cmd.Parameters.AddWithValue("@Code2M", Code2M)
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub
End Class
