Imports System.Data.SqlClient

' The per-unit assets opening balances' document life cycle, as the warehouse opening window has
' it (Form_mojode_aval_dorea_r1): a new document on opening and on New, the number TextBox1 opened
' and held (falag) as it is typed, the warehouse TextBox6 named in TextBox7, and Enter on the
' warehouse writing the first line (insert1) under the next number.
Partial Public Class Form_mojode_aval_dore_amval_vahedha

    Private Function cmd_n(ByVal sql As String, ByVal code As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@code", Val(code))
        Return cmd
    End Function

    ''' <summary>The next free document number.</summary>
    Private Function max_code() As Integer
        Return Val(cmd_n("SELECT max(code) FROM mojode_aval_dore_amval_vahedha where " & shartsalmalideh & " 1=1", "0").ExecuteScalar() & "") + 1
    End Function

    Private Sub Form_mojode_aval_dore_amval_vahedha_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then
            TextBox1.Text = ""
            ne()
        End If
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    ''' <summary>
    ''' Releases the document this form held (TextBox22) when another number is typed, then opens
    ''' the typed one unless another user holds it; a number past the next free one is refused.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) And Trim(TextBox22.Text) <> "" Then
            cmd_n(" update mojode_aval_dore_amval_vahedha set falag='0' where " & shartsalmalideh & " code=@code", TextBox22.Text).ExecuteNonQuery()
            TextBox22.Clear()
        End If
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then Exit Sub
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd_n("SELECT falag,Sabt,date,code_a,DateTahvil FROM mojode_aval_dore_amval_vahedha where " & shartsalmalideh & " code=@code", TextBox1.Text))
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If Trim(dt.Rows(0)("falag").ToString) = "1" And Trim(TextBox22.Text) <> Trim(TextBox1.Text) Then
                Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.DataSource = Nothing
                Exit Sub
            End If
            TextBox2.Text = Trim(dt.Rows(0)("date").ToString)
            TextBox3.Text = Trim(dt.Rows(0)("DateTahvil").ToString)
            TextBox6.Text = Trim(dt.Rows(0)("code_a").ToString)
            cmd_n(" update mojode_aval_dore_amval_vahedha set falag='1' where " & shartsalmalideh & " code=@code", TextBox1.Text).ExecuteNonQuery()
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

    ''' <summary>Names the warehouse typed in TextBox6 (anbar of the fiscal year) in TextBox7.</summary>
    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Dim cmd As SqlCommand = cmd_n("SELECT name FROM anbar where code=@code and salmali=@salmali", TextBox6.Text)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim name As Object = cmd.ExecuteScalar()
        TextBox7.Text = If(name Is Nothing OrElse IsDBNull(name), "", Trim(name.ToString))
    End Sub

    ''' <summary>
    ''' F1 picks the warehouse; Enter on a named warehouse opens the next number when TextBox1 is
    ''' blank and writes the document's first line when it has none.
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
        If Trim(TextBox1.Text) = "" Then
            TextBox22.Text = CStr(max_code())
            TextBox1.Text = TextBox22.Text
        End If
        If DataGridView1.Rows.Count < 1 Then insert1()
        sabt1()
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        End If
    End Sub
End Class
