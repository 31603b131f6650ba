Imports System.Data.SqlClient

' The older asset receipt's own routines, after its successor Form_Gabz_Anbar_riyali_amvalSanad1
' (db_show, sabt1, sabt2, check_tadad, data, ne) and the goods receipt (Form_Gabz_Anbar_riyali1:
' insert2), on g_anbar1/g_anbar2 rows of kind noe='b'. Its grid is the successor's without the two
' request columns: r, code_k, name2, sh_darkhast, sh_amval, havale_moshatgim, vahad, tadad, mab_v,
' mab_k, code_g_k, code_m_k.
Partial Public Class Form_Gabz_Anbar_riyali_amval1

    ' A command on the shared connection whose text ends in this receipt's warehouse and number.
    Private Function gabz_cmd(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql & " where noe='b' and " & shartsalmalideh & " code_a=@code_a and code_g=@code_g", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        Return cmd
    End Function

    ''' <summary>Shows the open receipt's lines (view g_anbar) and their totals.</summary>
    Public Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView1.DataSource = Nothing
        Dim cmd As SqlCommand = gabz_cmd("SELECT * FROM g_anbar")
        cmd.CommandText &= " order by r"
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        Dim names As String() = {"r", "code_k", "name2", "sh_darkhast", "sh_amval", "havale_moshatgim", "vahad", "tadad", "mab_v", "mab_k", "code_g_k", "code_m_k"}
        For c As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(c).DataPropertyName = names(c)
        Next
        Dim tadad As Double = 0, mab As Double = 0
        For Each row As DataRow In dt.Rows
            tadad += Val(row("tadad").ToString)
            mab += Val(row("mab_k").ToString)
        Next
        TextBox5.Text = CStr(Math.Round(tadad, 2))
        TextBox4.Text = CStr(Math.Round(mab))
    End Sub

    ''' <summary>Clears the form for a new receipt, unless the open one has lines and is not registered.</summary>
    Private Sub ne()
        If Val(TextBox10.Text) = 0 And Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count >= 1 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        TextBox1.Clear()
        TextBox22.Clear()
        TextBox2.Text = RTrim(Form_main.data1)
        TextBox2.Enabled = True
        For Each t As TextBox In {TextBox3, TextBox4, TextBox5, TextBox6, TextBox10, TextBox15}
            t.Clear()
        Next
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        j = -1
        k = -1
        Me.ActiveControl = TextBox2
    End Sub

    ''' <summary>Writes the header of a receipt number typed in TextBox1 when it has none yet, and takes it as the open one.</summary>
    Private Sub insert1_aval()
        If Val(TextBox1.Text) <= 0 Then Exit Sub
        If Val(gabz_cmd("SELECT count(*) FROM g_anbar1").ExecuteScalar() & "") > 0 Then Exit Sub
        Dim cmd As New SqlCommand("insert into g_anbar1(salmali,code_g,code_a,date,sharh,noe,falag)values(@salmali,@code_g,@code_a,@date,@sharh,@noe,@falag)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
        cmd.Parameters.AddWithValue("@noe", "b")
        cmd.Parameters.AddWithValue("@falag", "1")
        Try
            cmd.ExecuteNonQuery()
            TextBox22.Text = Trim(TextBox1.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Saves the header (date, description, total) of the open receipt.</summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or Trim(TextBox1.Text) = "" Then Exit Sub
        Dim cmd As SqlCommand = gabz_cmd(" update g_anbar1 set date=@date,sum_k=@sum_k,sharh=@sharh")
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Saves the current grid line of the open, unregistered receipt (matched by its r).</summary>
    Private Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or Val(TextBox10.Text) <> 0 Then Exit Sub
        If DataGridView1.CurrentRow Is Nothing OrElse DataGridView1.Columns.Count < 12 Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        Dim cmd As SqlCommand = gabz_cmd(" update g_anbar2 set code_k=@code_k,sh_darkhast=@sh_darkhast,sh_amval=@sh_amval,havale_moshatgim=@havale_moshatgim,tadad=@tadad,mab_v=@mab_v,code_g_k=@code_g_k,code_m_k=@code_m_k")
        cmd.CommandText &= " and r=@r"
        cmd.Parameters.AddWithValue("@code_k", Val(c(1).Value & ""))
        cmd.Parameters.AddWithValue("@sh_darkhast", Val(c(3).Value & ""))
        cmd.Parameters.AddWithValue("@sh_amval", Val(c(4).Value & ""))
        cmd.Parameters.AddWithValue("@havale_moshatgim", (c(5).Value & "").ToString.ToLower = "true")
        cmd.Parameters.AddWithValue("@tadad", Val(Replace(c(7).Value & "", ",", "")))
        cmd.Parameters.AddWithValue("@mab_v", Val(Replace(c(8).Value & "", ",", "")))
        cmd.Parameters.AddWithValue("@code_g_k", Val(c(10).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_k", Val(c(11).Value & ""))
        cmd.Parameters.AddWithValue("@r", Val(c(0).Value & ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds an empty line after the last one of the open, unregistered receipt once the last line
    ''' has an item, a quantity and a unit amount; its asset number is the next free one.
    ''' </summary>
    Private Sub insert2()
        If Val(TextBox10.Text) <> 0 Or DataGridView1.CurrentRow Is Nothing Then Exit Sub
        If DataGridView1.CurrentCell.RowIndex <> DataGridView1.Rows.Count - 1 Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        If Trim(c(1).Value & "") = "" Or Val(c(7).Value & "") = 0 Or Val(c(8).Value & "") = 0 Then Exit Sub
        Dim shamval As Integer = 0
        For Each sql As String In {"select max(sh_amval) from sh_amval", "select max(sh_amval) from mojode_aval_dore_amval_vahedha"}
            shamval = Math.Max(shamval, CInt(Val(New SqlCommand(sql, Form_voroda.con).ExecuteScalar() & "")))
        Next
        Dim cmd As New SqlCommand("insert into g_anbar2(salmali,code_g,code_a,r,tadad,mab_v,noe,sh_amval)values(@salmali,@code_g,@code_a,@r,@tadad,@mab_v,@noe,@sh_amval)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
        cmd.Parameters.AddWithValue("@tadad", 1)
        cmd.Parameters.AddWithValue("@mab_v", 0)
        cmd.Parameters.AddWithValue("@noe", "b")
        cmd.Parameters.AddWithValue("@sh_amval", shamval + 1)
        cmd.ExecuteNonQuery()
        db_show()
        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
    End Sub

    ' This year's item whose code (code1 followed by code2) is the one typed in column 1.
    Private Function kala_satr() As DataTable
        Dim cmd As New SqlCommand("SELECT code1,code2,name2,vahad FROM kala where salmali=@salmali and ltrim(rtrim(code1))+ltrim(rtrim(code2))=@code", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@code", Trim(DataGridView1.CurrentRow.Cells(1).Value & ""))
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Checks the item code of the current line: one match fills name, unit and the group/item
    ''' codes (columns 2, 6, 10, 11); none clears them, says so and keeps the cell to return to.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Dim dt As DataTable = kala_satr()
        If dt.Rows.Count <> 1 Then Return kala_nist()
        DataGridView1.CurrentRow.Cells(2).Value = Trim(dt.Rows(0)("name2").ToString)
        DataGridView1.CurrentRow.Cells(6).Value = Trim(dt.Rows(0)("vahad").ToString)
        DataGridView1.CurrentRow.Cells(10).Value = Val(dt.Rows(0)("code1").ToString)
        DataGridView1.CurrentRow.Cells(11).Value = Val(dt.Rows(0)("code2").ToString)
        Return True
    End Function

    ''' <summary>Only says whether the current line's item code is a known item (see test_code_kala).</summary>
    Private Function test_code_kala1() As Boolean
        If kala_satr().Rows.Count = 1 Then Return True
        Return kala_nist()
    End Function

    Private Function kala_nist() As Boolean
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        j = DataGridView1.CurrentCell.RowIndex
        k = DataGridView1.CurrentCell.ColumnIndex
        Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        DataGridView1.CurrentRow.Cells(2).Value = ""
        DataGridView1.CurrentRow.Cells(10).Value = 0
        DataGridView1.CurrentRow.Cells(11).Value = 0
        Return False
    End Function

    ''' <summary>
    ''' Shows in TextBox3 the stock of the current line's item in warehouse TextBox7 up to the
    ''' receipt's date, from the stock card as the goods receipt reads it (Form_Gabz_Anbar_riyali1.check_tadad).
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try
            If DataGridView1.CurrentRow Is Nothing Then Return False
            Dim cmd As New SqlCommand("SELECT sum(case when Expr2 in (1,2,4) then tadad when Expr2 in (8,10) then -tadad else 0 end) FROM kardaks_kala where salmali=@salmali and code_a=@code_a and code_k_g=@code_k_g and code_k_k=@code_k_k and date<=@date", Form_voroda.con)
            cmd.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
            cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
            cmd.Parameters.AddWithValue("@code_k_g", Val(DataGridView1.CurrentRow.Cells(10).Value & ""))
            cmd.Parameters.AddWithValue("@code_k_k", Val(DataGridView1.CurrentRow.Cells(11).Value & ""))
            cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
            Dim mojodi As Double = Val(cmd.ExecuteScalar() & "")
            TextBox3.Text = CStr(mojodi)
            Return mojodi >= 0
        Catch ex As Exception
            TextBox3.Text = ""
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Whether the receipt's date (TextBox2) may be registered, as the other vouchers check theirs
    ''' (Form_havala_masraf_dakhalia.data): a real date inside the fiscal year; a date out of order
    ''' with this warehouse's asset receipts numbered before and after it is pointed out; a date
    ''' after today's (Form_main.data1) needs a Yes.
    ''' </summary>
    Private Function data() As Boolean
        Dim tarikh As String = Form_salmalia.ShamsiToMiladi(Trim(TextBox2.Text))
        If Not IsDate(tarikh) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim sal As New SqlCommand("SELECT shoro,payan FROM sal_mali where name=@name", Form_voroda.con)
        sal.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sal)
            da.Fill(dt)
        End Using
        If dt.Rows.Count < 1 OrElse Trim(TextBox2.Text) < Trim(dt.Rows(0)(0).ToString) OrElse Trim(TextBox2.Text) > Trim(dt.Rows(0)(1).ToString) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim cmd As New SqlCommand("SELECT max(date) FROM g_anbar1 where noe='b' and " & shartsalmalideh & " code_a=@code_a and code_g<@code", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        Dim ghabl As Object = cmd.ExecuteScalar()
        cmd.CommandText = Replace(Replace(cmd.CommandText, "code_g<@code", "code_g>@code"), "max(date)", "min(date)")
        Dim baad As Object = cmd.ExecuteScalar()
        If ghabl IsNot Nothing AndAlso Not IsDBNull(ghabl) AndAlso IsDate(Form_salmalia.ShamsiToMiladi(Trim(ghabl.ToString))) AndAlso CDate(tarikh) < CDate(Form_salmalia.ShamsiToMiladi(Trim(ghabl.ToString))) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ElseIf baad IsNot Nothing AndAlso Not IsDBNull(baad) AndAlso IsDate(Form_salmalia.ShamsiToMiladi(Trim(baad.ToString))) AndAlso CDate(tarikh) > CDate(Form_salmalia.ShamsiToMiladi(Trim(baad.ToString))) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        If IsDate(Form_salmalia.ShamsiToMiladi(RTrim(Form_main.data1))) AndAlso CDate(tarikh) > CDate(Form_salmalia.ShamsiToMiladi(RTrim(Form_main.data1))) Then
            Return Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes
        End If
        Return True
    End Function
End Class
