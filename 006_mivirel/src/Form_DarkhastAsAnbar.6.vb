Imports System.Data.SqlClient

' The goods request's own routines (new form, header and line inserts, the date check) on
' DarkastAnbar1/DarkastAnbar2, after its twins Form_SoratjalaseTahvil and Form_Havale_Anbar_magdari.
Partial Public Class Form_DarkhastAsAnbar

    ''' <summary>The next request number of warehouse TextBox7 in this fiscal year (1 when none).</summary>
    Private Function max_code() As Integer
        Dim cmd As New SqlCommand("SELECT max(code_g) FROM DarkastAnbar1 where code_a=@code_a and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Try
            Return Val(cmd.ExecuteScalar() & "") + 1
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>The next line number of request TextBox1.</summary>
    Private Function max_r() As Integer
        Dim cmd As New SqlCommand("SELECT max(r) FROM DarkastAnbar2 where code_a=@code_a and code_g=@code_g and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Try
            Return Val(cmd.ExecuteScalar() & "") + 1
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>Clears the form for a new request, unless the open one has unregistered lines.</summary>
    Private Sub ne()
        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Clear()
            TextBox22.Clear()
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox2.Enabled = True
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox6.Clear()
            TextBox11.Clear()
            TextBox15.Clear()
            t3.Text = ""
            t5.Text = ""
            TextBox10.Text = ""
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            j = -1
            k = -1
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>True when the date in TextBox2 is a date inside the fiscal year shown.</summary>
    Private Function data() As Boolean
        If Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Return False
        End If
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT shoro,payan FROM sal_mali where code=@code", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@code", Val(codesalmali))
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If Trim(TextBox2.Text) < Trim(dt.Rows(0)(0).ToString) Or Trim(TextBox2.Text) > Trim(dt.Rows(0)(1).ToString) Then
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در سال مالی جاری نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens request TextBox1 of warehouse TextBox7 when it exists: header fields, registration
    ''' state and lines; else the number stands for a new request. TextBox22 then holds the number
    ''' this form has open.
    ''' </summary>
    Private Sub insertaval()
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT * FROM DarkastAnbar1 where code_a=@code_a and code_g=@code_g and salmali=@salmali", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        da.SelectCommand.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            Exit Sub
        End Try
        If dt.Rows.Count = 0 Then
            ' A number not written yet is a new request under that number: insert1 writes it.
            TextBox22.Text = Trim(TextBox1.Text)
            TextBox10.Text = ""
            DataGridView1.DataSource = Nothing
            Exit Sub
        End If
        Dim row As DataRow = dt.Rows(0)
        TextBox22.Text = Trim(TextBox1.Text)
        TextBox2.Text = Trim(row("date").ToString)
        TextBox11.Text = Trim(row("code_mf").ToString)
        TextBox15.Text = Trim(row("sharh").ToString)
        TextBox4.Text = Trim(row("ShAndikator").ToString)
        TextBox6.Text = Trim(row("DateAndikator").ToString)
        t3.Text = Val(row("Code1D").ToString.Trim & row("Code2D").ToString.Trim)
        t5.Text = Val(row("Code1M").ToString.Trim & row("Code2M").ToString.Trim)
        TextBox10.Text = Trim(row("sabt").ToString)
        db_show()
    End Sub

    ''' <summary>
    ''' Writes the header (number max_code() when TextBox1 is blank) and its first line while the
    ''' grid is empty; TextBox22 then holds the number.
    ''' </summary>
    Private Sub insert1()
        If DataGridView1.Rows.Count > 0 Or Trim(TextBox10.Text) <> "" Then Exit Sub
        If Trim(TextBox1.Text) = "" Then TextBox1.Text = max_code()
        Dim cmd As New SqlCommand("insert into DarkastAnbar1 (salmali,code_a,code_g,date,falag,code_kf,code_mf,sharh,Code1D,Code2D,Code1M,Code2M,ShAndikator,DateAndikator) values (@salmali,@code_a,@code_g,@date,@falag,@code_kf,@code_mf,@sharh,@Code1D,@Code2D,@Code1M,@Code2M,@ShAndikator,@DateAndikator)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@falag", 0)
        cmd.Parameters.AddWithValue("@code_kf", 101)
        cmd.Parameters.AddWithValue("@code_mf", Val(TextBox11.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
        cmd.Parameters.AddWithValue("@Code1D", Code1D)
        cmd.Parameters.AddWithValue("@Code2D", Code2D)
        cmd.Parameters.AddWithValue("@Code1M", Code1M)
        cmd.Parameters.AddWithValue("@Code2M", Code2M)
        cmd.Parameters.AddWithValue("@ShAndikator", Trim(TextBox4.Text))
        cmd.Parameters.AddWithValue("@DateAndikator", Trim(TextBox6.Text))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        TextBox22.Text = Trim(TextBox1.Text)
        insert_line(1)
    End Sub

    ''' <summary>
    ''' Adds an empty line after the last one when Enter leaves the quantity of a last line that has
    ''' an item and a quantity.
    ''' </summary>
    Private Sub insert2()
        If Trim(TextBox10.Text) = "" And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(1).Value & "") > 0 And Val(DataGridView1.CurrentRow.Cells(4).Value & "") > 0 Then
            insert_line(max_r())
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
        End If
    End Sub

    Private Sub insert_line(ByVal r As Integer)
        Dim cmd As New SqlCommand("insert into DarkastAnbar2 (salmali,code_a,code_g,r,code_k,code_g_k,code_m_k,tadad,tozihat) values (@salmali,@code_a,@code_g,@r,0,0,0,0,'')", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@r", r)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        db_show()
    End Sub
End Class
