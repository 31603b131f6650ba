Imports System.Data.SqlClient

' The assets opening balances' document life cycle, as the warehouse opening window has it
' (Form_mojode_aval_dorea_r1): a new document on opening and on New, Delete, the number TextBox1
' opened and held (falag) as it is typed, Enter on the warehouse writing the first line, and Enter
' in the grid naming the item and adding the next line, each line with its asset number (max_shamval).
Partial Public Class Form_mojode_aval_dore_amval

    Private Function cmd_n(ByVal sql As String, ByVal code As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@code", Val(code))
        Return cmd
    End Function

    Private Sub Form_mojode_aval_dore_amval_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then
            TextBox1.Text = ""
            ne()
        End If
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    ''' <summary>
    ''' Releases the document this form held (TextBox22) when another number is typed, then opens
    ''' the typed one unless another user holds it; a number past the next free one is refused.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) And Trim(TextBox22.Text) <> "" Then
            cmd_n(" update mojode_aval_dore_amval set falag='0' where " & shartsalmalideh & " code=@code", TextBox22.Text).ExecuteNonQuery()
            TextBox22.Clear()
        End If
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then Exit Sub
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd_n("SELECT falag,Sabt,date,code_a FROM mojode_aval_dore_amval where " & shartsalmalideh & " code=@code", TextBox1.Text))
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If Trim(dt.Rows(0)("falag").ToString) = "1" And Trim(TextBox22.Text) <> Trim(TextBox1.Text) Then
                Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.DataSource = Nothing
                Exit Sub
            End If
            TextBox2.Text = Trim(dt.Rows(0)("date").ToString)
            TextBox6.Text = Trim(dt.Rows(0)("code_a").ToString)
            cmd_n(" update mojode_aval_dore_amval set falag='1' where " & shartsalmalideh & " code=@code", TextBox1.Text).ExecuteNonQuery()
            TextBox22.Text = Trim(TextBox1.Text)
            Dim sabt As String = dt.Rows(0)("Sabt").ToString
            TextBox10.Text = If(sabt = "True" Or sabt = "1", "1", "0")
            db_show()
        Else
            DataGridView1.DataSource = Nothing
            TextBox10.Text = "0"
            If Val(TextBox1.Text) > max_code() Then
                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' F1 picks the warehouse; Enter on a named warehouse writes the document (number max_code()
    ''' when TextBox1 is blank) with its first line, or its first line when it has none.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F1 Then Form_entakhab_anbar_a1.ShowDialog()
        If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down Then Exit Sub
        If Trim(TextBox7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد انبار موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox6.Clear()
            Exit Sub
        End If
        If Val(TextBox10.Text) <> 0 Then Exit Sub
        If Trim(TextBox1.Text) <> "" And Trim(TextBox1.Text) <> Trim(TextBox22.Text) And DataGridView1.Rows.Count > 0 Then Exit Sub
        If DataGridView1.Rows.Count < 1 Then insert1()
        sabt1()
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        End If
    End Sub

    ''' <summary>Writes line r (one asset, its next asset number) of document TextBox1 (a new number when it is blank) and opens it.</summary>
    Private Sub insert1(Optional ByVal r As Integer = 1)
        Dim code As String = If(Trim(TextBox1.Text) = "", CStr(max_code()), Trim(TextBox1.Text))
        Dim cmd As SqlCommand = cmd_n("insert into mojode_aval_dore_amval (salmali,code,date,code_a,name_a,r,tadad,sh_amval,falag,Sabt) values (@salmali,@code,@date,@code_a,@name_a,@r,1,@sh_amval,'1',0)", code)
        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
        cmd.Parameters.AddWithValue("@name_a", Trim(TextBox7.Text))
        cmd.Parameters.AddWithValue("@r", r)
        cmd.Parameters.AddWithValue("@sh_amval", max_shamval())
        cmd.ExecuteNonQuery()
        TextBox22.Text = code
        If Trim(TextBox1.Text) <> code Then TextBox1.Text = code
        db_show()
    End Sub

    ''' <summary>
    ''' Enter in the grid: on the item code it names the item (code1 followed by code2 in kala) with
    ''' its unit and codes and its asset number (max_shamvalKala); the line is saved and the totals
    ''' shown; on the unit amount of a last line that has an item the next is added.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode <> Keys.Enter OrElse DataGridView1.CurrentRow Is Nothing OrElse Val(TextBox10.Text) <> 0 Then Exit Sub
        Dim satr As Integer = DataGridView1.CurrentCell.RowIndex, sotun As Integer = DataGridView1.CurrentCell.ColumnIndex
        If sotun = 1 AndAlso Not kala_satr(DataGridView1.CurrentRow.Cells) Then Exit Sub
        sabt2()
        Dim akhar As Boolean = sotun = 6 And satr = DataGridView1.Rows.Count - 1 And Trim(DataGridView1.CurrentRow.Cells(1).Value & "") <> ""
        If akhar Then insert1(DataGridView1.Rows.Count + 1) Else db_show()
        e.Handled = True
        If akhar Then satr += 1 : sotun = 0
        DataGridView1.CurrentCell = DataGridView1.Rows(Math.Min(satr, DataGridView1.Rows.Count - 1)).Cells(Math.Min(sotun + 1, 6))
    End Sub

    ''' <summary>Fills a line's name, unit, group/item codes and asset number from the item code in its cell 1.</summary>
    Private Function kala_satr(ByVal c As DataGridViewCellCollection) As Boolean
        Dim cmd As New SqlCommand("SELECT name2,vahad,code1,code2 FROM kala where salmali=@salmali and ltrim(rtrim(code1))+ltrim(rtrim(code2))=@code", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@code", Trim(c(1).Value & ""))
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        If dt.Rows.Count <> 1 Then
            Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        c(2).Value = Trim(dt.Rows(0)("name2").ToString)
        c(4).Value = Trim(dt.Rows(0)("vahad").ToString)
        c(8).Value = Val(dt.Rows(0)("code1").ToString)
        c(9).Value = Val(dt.Rows(0)("code2").ToString)
        max_shamvalKala()
        Return True
    End Function

    ''' <summary>Writes the current grid line, its total being quantity times unit amount.</summary>
    Private Sub sabt2()
        If DataGridView1.CurrentRow Is Nothing OrElse Val(TextBox10.Text) <> 0 Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        If c.Count < 10 Then Exit Sub
        Dim tadad As Double = Val(Replace(c(5).Value & "", ",", ""))
        Dim mablag_v As Double = Val(Replace(c(6).Value & "", ",", ""))
        Dim cmd As SqlCommand = cmd_n(" update mojode_aval_dore_amval set code_k=@code_k,name_k=@name_k,sh_amval=@sh_amval,vahad=@vahad,tadad=@tadad,mablag_v=@mablag_v,mablag_k=@mablag_k,code_k_g=@code_k_g,code_k_k=@code_k_k where " & shartsalmalideh & " code=@code and r=@r", TextBox1.Text)
        cmd.Parameters.AddWithValue("@code_k", Val(c(1).Value & ""))
        cmd.Parameters.AddWithValue("@name_k", Trim(c(2).Value & ""))
        cmd.Parameters.AddWithValue("@sh_amval", Val(c(3).Value & ""))
        cmd.Parameters.AddWithValue("@vahad", Trim(c(4).Value & ""))
        cmd.Parameters.AddWithValue("@tadad", tadad)
        cmd.Parameters.AddWithValue("@mablag_v", CStr(mablag_v))
        cmd.Parameters.AddWithValue("@mablag_k", CStr(tadad * mablag_v))
        cmd.Parameters.AddWithValue("@code_k_g", Val(c(8).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_k", Val(c(9).Value & ""))
        cmd.Parameters.AddWithValue("@r", Val(c(0).Value & ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub
End Class
