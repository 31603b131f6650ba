Imports System.Data.SqlClient

' The per-unit assets opening stock form's own routines, after the assets one
' (Form_mojode_aval_dore_amval: db_show, ne, sabt1) and the asset issue (Form_Havale_Anbar_riyali_amval:
' code_hasab_m/t on ledgers 102 and 101): the lines of document TextBox1 in
' mojode_aval_dore_amval_vahedha, chosen like the form's other queries (shartsalmalideh, then the code).
Partial Public Class Form_mojode_aval_dore_amval_vahedha

    ''' <summary>
    ''' Shows the document's lines in r order (view mojode_aval_dore_amval_vahedha_show, with the
    ''' account names), narrowed by Form_filter_MojodiavaldoreAmvalVahed.s, and their totals.
    ''' </summary>
    Public Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As System.Exception
            Exit Sub
        End Try
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT * FROM mojode_aval_dore_amval_vahedha_show where " & shartsalmalideh & " code=@code " & Form_filter_MojodiavaldoreAmvalVahed.s & " order by r", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.AutoGenerateColumns = False
        Dim names As String() = {"r", "code_k", "name_k", "sh_amval", "code_m_m", "name_m", "code_m_t", "name_t", "vahad", "tadad", "mablag_v", "mablag_k", "code_k_g", "code_k_k", "code_k_m", "code_m_m", "code_k_t", "code_m_t"}
        For c As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(c).DataPropertyName = names(c)
        Next
        DataGridView1.DataSource = dt
        Dim tadad As Double = 0, mablag As Double = 0
        For Each row As DataRow In dt.Rows
            tadad += Val(row("tadad").ToString)
            mablag += Val(row("mablag_k").ToString)
        Next
        TextBox5.Text = tadad.ToString
        TextBox4.Text = mablag.ToString
    End Sub

    ''' <summary>Clears the form for a new document, unless the open one has unposted lines.</summary>
    Private Sub ne()
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Clear()
            TextBox22.Clear()
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox10.Text = "0"
            Form_filter_MojodiavaldoreAmvalVahed.s = ""
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            j = -1
            k = -1
            Me.ActiveControl = TextBox1
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>Writes the document's date and warehouse onto all its lines.</summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        Dim cmd As New SqlCommand(" update mojode_aval_dore_amval_vahedha set date=@date,code_a=@code_a,name_a=@name_a where " & shartsalmalideh & " code=@code", Form_voroda.con)
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
        cmd.Parameters.AddWithValue("@name_a", Trim(TextBox7.Text))
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Writes the current grid line of the unposted document, matched by its r.</summary>
    Private Sub sabt2()
        If DataGridView1.CurrentRow Is Nothing OrElse Val(TextBox10.Text) <> 0 Then Exit Sub
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        If c.Count < 18 Then Exit Sub
        Dim cmd As New SqlCommand(" update mojode_aval_dore_amval_vahedha set code_k=@code_k,name_k=@name_k,sh_amval=@sh_amval,vahad=@vahad,tadad=@tadad,mablag_v=@mablag_v,mablag_k=@mablag_k,code_k_g=@code_k_g,code_k_k=@code_k_k,code_k_m=@code_k_m,code_m_m=@code_m_m,code_k_t=@code_k_t,code_m_t=@code_m_t where " & shartsalmalideh & " code=@code and r=@r", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_k", Val(c(1).Value & ""))
        cmd.Parameters.AddWithValue("@name_k", Trim(c(2).Value & ""))
        cmd.Parameters.AddWithValue("@sh_amval", Val(c(3).Value & ""))
        cmd.Parameters.AddWithValue("@vahad", Trim(c(8).Value & ""))
        cmd.Parameters.AddWithValue("@tadad", Val(Replace(c(9).Value & "", ",", "")))
        cmd.Parameters.AddWithValue("@mablag_v", CStr(Val(Replace(c(10).Value & "", ",", ""))))
        cmd.Parameters.AddWithValue("@mablag_k", Val(Replace(c(11).Value & "", ",", "")))
        cmd.Parameters.AddWithValue("@code_k_g", Val(c(12).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_k", Val(c(13).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_m", Val(c(14).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_m", Val(c(15).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_t", Val(c(16).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_t", Val(c(17).Value & ""))
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@r", Val(c(0).Value & ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Adds an empty line after the last one of the open, unposted document and shows it.</summary>
    Private Sub insert1()
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or Val(TextBox10.Text) <> 0 Then Exit Sub
        Dim cmd As New SqlCommand("insert into mojode_aval_dore_amval_vahedha(salmali,code,date,code_a,name_a,r,tadad)values(@salmali,@code,@date,@code_a,@name_a,@r,@tadad)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
        cmd.Parameters.AddWithValue("@name_a", Trim(TextBox7.Text))
        cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
        cmd.Parameters.AddWithValue("@tadad", 0)
        cmd.ExecuteNonQuery()
        db_show()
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
    ''' codes (columns 2, 8, 12, 13); none clears them, says so and keeps the cell to return to.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Dim dt As DataTable = kala_satr()
        If dt.Rows.Count <> 1 Then Return kala_nist()
        DataGridView1.CurrentRow.Cells(2).Value = Trim(dt.Rows(0)("name2").ToString)
        DataGridView1.CurrentRow.Cells(8).Value = Trim(dt.Rows(0)("vahad").ToString)
        DataGridView1.CurrentRow.Cells(12).Value = Val(dt.Rows(0)("code1").ToString)
        DataGridView1.CurrentRow.Cells(13).Value = Val(dt.Rows(0)("code2").ToString)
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
        DataGridView1.CurrentRow.Cells(12).Value = 0
        DataGridView1.CurrentRow.Cells(13).Value = 0
        Return False
    End Function

    ''' <summary>The place of use in column 4: an account of ledger 102; its name to column 5, its codes to 14 and 15.</summary>
    Private Function code_hasab_m() As Boolean
        Return hasab(102, 4, 5, 14, 15)
    End Function

    ''' <summary>The receiver in column 6: an account of ledger 101; its name to column 7, its codes to 16 and 17.</summary>
    Private Function code_hasab_t() As Boolean
        Return hasab(101, 6, 7, 16, 17)
    End Function

    ' As Form_Havale_Anbar_riyali_amval.code_hasab_m/t: the account code2 in column sotun of ledger
    ' code1 of this year; a miss zeroes the row's cells and says so.
    Private Function hasab(ByVal code1 As Integer, ByVal sotun As Integer, ByVal sotun_name As Integer, ByVal sotun_k As Integer, ByVal sotun_m As Integer) As Boolean
        Dim cmd As New SqlCommand("SELECT name2 FROM hasab_moein where salmali=@salmali and code1=@code1 and code2=@code2", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@code1", code1)
        cmd.Parameters.AddWithValue("@code2", Val(DataGridView1.CurrentRow.Cells(sotun).Value & ""))
        Dim name As Object = cmd.ExecuteScalar()
        If name Is Nothing OrElse IsDBNull(name) Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            DataGridView1.CurrentRow.Cells(sotun).Value = 0
            DataGridView1.CurrentRow.Cells(sotun_name).Value = ""
            DataGridView1.CurrentRow.Cells(sotun_k).Value = 0
            DataGridView1.CurrentRow.Cells(sotun_m).Value = 0
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Return False
        End If
        DataGridView1.CurrentRow.Cells(sotun_name).Value = Trim(name.ToString)
        DataGridView1.CurrentRow.Cells(sotun_k).Value = code1
        DataGridView1.CurrentRow.Cells(sotun_m).Value = Val(DataGridView1.CurrentRow.Cells(sotun).Value & "")
        Return True
    End Function
End Class
