Imports System.Data.SqlClient

' The asset issue's own routines, after its twin the goods issue (Form_Havale_Anbar_riyali:
' max_code, db_show, ne) and the issue by quantity (Form_Havale_Anbar_magdari: sabt1, sabt2,
' test_code_kala), on havale_a1/havale_a2 rows of kind noe='b'. Asset issues are numbered per
' warehouse over the years shartsalmalideh admits, as the form's other queries read them.
Partial Public Class Form_Havale_Anbar_riyali_amval

    ' A command on the shared connection whose text ends in this issue's warehouse (and number).
    Private Function havale_cmd(ByVal sql As String, Optional ByVal ba_code As Boolean = True) As SqlCommand
        Dim cmd As New SqlCommand(sql & " where noe='b' and " & shartsalmalideh & " code_a=@code_a" & If(ba_code, " and code_h=@code_h", ""), Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        If ba_code Then cmd.Parameters.AddWithValue("@code_h", CStr(Val(TextBox1.Text)))
        Return cmd
    End Function

    ''' <summary>The next free issue number of warehouse TextBox7; 1 when it has none.</summary>
    Private Function max_code() As Integer
        Dim v As Object = havale_cmd("SELECT max(cast(code_h as int)) FROM havale_a1", False).ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return 1
        Return CInt(Val(v.ToString)) + 1
    End Function

    ''' <summary>Shows the open issue's lines (view havale_a) in the grid and their totals.</summary>
    Public Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView1.DataSource = Nothing
        Dim dt As New DataTable
        Dim cmd As SqlCommand = havale_cmd("SELECT * FROM havale_a")
        cmd.CommandText &= " order by r"
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        Dim names() As String = {"r", "code_gKh", "rKh", "sh_amval", "code_h_k", "name_k", "code_m_m", "name_m", "code_m_t", "name_t", "vahad", "tadad", "mab_v", "mab_k", "code_k_k", "code_m_k", "code_k_m", "code_m_m", "code_k_t", "code_m_t", "sh_gabz_r", "salmaliKh"}
        For c As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(c).DataPropertyName = names(c)
        Next
        DataGridView1.Columns(11).DefaultCellStyle.Format = "N" & TadadAshar
        DataGridView1.Columns(12).DefaultCellStyle.Format = "N" & TadadMablagVahed
        If DataGridView1.Rows.Count > 0 Then DataGridView1.Rows(0).Cells(0).Selected = False
        Dim tadad As Double = 0, mab As Double = 0
        For Each row As DataRow In dt.Rows
            tadad += Val(row("tadad").ToString)
            mab += Val(row("mab_k").ToString)
        Next
        TextBox5.Text = CStr(tadad)
        TextBox4.Text = CStr(Math.Round(mab))
    End Sub

    ''' <summary>Clears the form for a new issue, unless the open one has lines and is not registered.</summary>
    Private Sub ne()
        If Trim(TextBox9.Text) = "" And Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count >= 1 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            TextBox1.Clear()
            TextBox22.Clear()
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox2.Enabled = True
            TextBox6.Text = ""
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox9.Clear()
            TextBox21.Clear()
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            j = -1
            k = -1
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        End If
        TextBox2.Focus()
    End Sub

    ''' <summary>Saves the header (date, description, total) of the open, unregistered issue.</summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or Trim(TextBox1.Text) = "" Or Val(TextBox9.Text) <> 0 Then Exit Sub
        Dim cmd As SqlCommand = havale_cmd(" update havale_a1 set date=@date,sharh=@sharh,sum_k=@sum_k")
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
        cmd.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Saves the current grid line of the open, unregistered issue (matched by its r); the asset
    ''' picker (Form_entakhab_amval1) calls it after filling a line.</summary>
    Public Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or Val(TextBox9.Text) <> 0 Then Exit Sub
        If DataGridView1.CurrentRow Is Nothing OrElse DataGridView1.DisplayedColumnCount(True) < 1 Then Exit Sub
        Dim row As DataGridViewRow = DataGridView1.CurrentRow
        Dim cmd As SqlCommand = havale_cmd(" update havale_a2 set sh_amval=@sh_amval,code_h_k=@code_h_k,tadad=@tadad,mab_v=@mab_v,code_k_k=@code_k_k,code_m_k=@code_m_k,code_k_m=@code_k_m,code_m_m=@code_m_m,code_k_t=@code_k_t,code_m_t=@code_m_t,sh_gabz=@sh_gabz")
        cmd.CommandText &= " and r=@r"
        cmd.Parameters.AddWithValue("@sh_amval", Val(row.Cells(3).Value & ""))
        cmd.Parameters.AddWithValue("@code_h_k", Trim(row.Cells(4).Value & ""))
        cmd.Parameters.AddWithValue("@tadad", Val(row.Cells(11).Value & ""))
        cmd.Parameters.AddWithValue("@mab_v", Val(row.Cells(12).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_k", Val(row.Cells(14).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_k", Val(row.Cells(15).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_m", Val(row.Cells(16).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_m", Val(row.Cells(17).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_t", Val(row.Cells(18).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_t", Val(row.Cells(19).Value & ""))
        cmd.Parameters.AddWithValue("@sh_gabz", Val(row.Cells(20).Value & ""))
        cmd.Parameters.AddWithValue("@r", Val(row.Cells(0).Value & ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the item code typed in column 4 against this year's items (kala, whose code is
    ''' code1 followed by code2, as Form_Havale_Anbar_magdari matches it): one match fills name,
    ''' unit and the group/item codes (columns 5, 10, 14, 15); none clears them and says so.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Dim cmd As New SqlCommand("SELECT code1,code2,name2,vahad FROM kala where salmali=@salmali and ltrim(rtrim(code1))+ltrim(rtrim(code2))=@code_h", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@code_h", Trim(DataGridView1.CurrentRow.Cells(4).Value & ""))
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        If dt.Rows.Count <> 1 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(5).Value = ""
            DataGridView1.CurrentRow.Cells(14).Value = 0
            DataGridView1.CurrentRow.Cells(15).Value = 0
            Return False
        End If
        DataGridView1.CurrentRow.Cells(5).Value = Trim(dt.Rows(0)("name2").ToString)
        DataGridView1.CurrentRow.Cells(10).Value = Trim(dt.Rows(0)("vahad").ToString)
        DataGridView1.CurrentRow.Cells(14).Value = Val(dt.Rows(0)("code1").ToString)
        DataGridView1.CurrentRow.Cells(15).Value = Val(dt.Rows(0)("code2").ToString)
        Return True
    End Function

    ''' <summary>
    ''' Whether the issue's date (TextBox2) may be registered, as the other vouchers check theirs
    ''' (Form_havala_masraf_dakhalia.data): a real date inside the fiscal year; a date out of order
    ''' with this warehouse's issues numbered before and after it is pointed out; a date after
    ''' today's (Form_main.data1) needs a Yes.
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
        Dim cmd As SqlCommand = havale_cmd("SELECT max(date) FROM havale_a1", False)
        cmd.CommandText &= " and cast(code_h as int)<@code"
        cmd.Parameters.AddWithValue("@code", If(Trim(TextBox1.Text) = "", max_code(), CInt(Val(TextBox1.Text))))
        Dim ghabl As Object = cmd.ExecuteScalar()
        cmd.CommandText = Replace(Replace(cmd.CommandText, "<@code", ">@code"), "max(date)", "min(date)")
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
