Imports System.Data.SqlClient

' The receipt by quantity's own routines, after its twin the issue by quantity
' (Form_Havale_Anbar_magdari: db_show, insert_aval, insert1, sabt1) on g_anbar_m1/g_anbar_m2.
Partial Public Class Form_Gabz_Anbar_magdari1

    ''' <summary>Shows the receipt's lines in r order.</summary>
    Public Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As System.Exception
            Exit Sub
        End Try
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT * FROM g_anbar_m2 where code_a=@code_a and code_g=@code_g and salmali=@salmali", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        da.SelectCommand.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        da.Fill(dt)
        Dim dv As New DataView(dt)
        dv.Sort = "r"
        DataGridView1.DataSource = dv
    End Sub

    ''' <summary>
    ''' Loads receipt TextBox1 of warehouse TextBox7 when it exists; else writes its header with the
    ''' date in TextBox2. Either way TextBox22 then holds the number this form has open.
    ''' </summary>
    Private Sub insertaval()
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT * FROM g_anbar_m1 where code_a=@code_a and code_g=@code_g and salmali=@salmali", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        da.SelectCommand.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                TextBox2.Text = Trim(dt.Rows(0)("Date").ToString)
                TextBox11.Text = Trim(dt.Rows(0)("code_mf").ToString)
                TextBox15.Text = Trim(dt.Rows(0)("sharh").ToString)
                TextBox10.Text = Trim(dt.Rows(0)("Sabt").ToString)
            Else
                Dim cmd As New SqlCommand("insert into g_anbar_m1 (salmali,code_a,code_g,date,falag,code_kf,code_mf,sharh) values (@salmali,@code_a,@code_g,@date,@falag,@code_kf,@code_mf,@sharh)", Form_voroda.con)
                cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
                cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                cmd.Parameters.AddWithValue("@falag", 1)
                cmd.Parameters.AddWithValue("@code_kf", 101)
                cmd.Parameters.AddWithValue("@code_mf", Val(TextBox11.Text))
                cmd.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
                cmd.ExecuteNonQuery()
                TextBox10.Text = ""
            End If
            TextBox22.Text = Trim(TextBox1.Text)
            db_show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Writes the header's date, account and description while this form holds the receipt.</summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Then Exit Sub
        Dim cmd As New SqlCommand(" update g_anbar_m1 set date=@date,code_kf=@code_kf,code_mf=@code_mf,sharh=@sharh where code_a=@code_a and code_g=@code_g and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@code_kf", 101)
        cmd.Parameters.AddWithValue("@code_mf", Val(TextBox11.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Adds an empty line after the last one while the receipt is not yet registered.</summary>
    Private Sub insert1()
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Then Exit Sub
        Dim cmd As New SqlCommand("insert into g_anbar_m2 (salmali,code_g,r,tadad,code_a) values (@salmali,@code_g,@r,@tadad,@code_a)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
        cmd.Parameters.AddWithValue("@tadad", 0)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.ExecuteNonQuery()
        db_show()
    End Sub
End Class
