Imports System.Data.SqlClient

' The assets opening stock form's own routines, after the goods one (Form_mojode_aval_dorea_r1):
' the lines of document TextBox1 in mojode_aval_dore_amval, chosen like the form's other queries
' (shartsalmalideh, then the code).
Partial Public Class Form_mojode_aval_dore_amval

    ''' <summary>Shows the document's lines in r order, narrowed by the filter form, with their totals.</summary>
    Public Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As System.Exception
            Exit Sub
        End Try
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT r,code_k,name_k,sh_amval,vahad,tadad,mablag_v,mablag_k,code_k_g,code_k_k FROM mojode_aval_dore_amval where " & shartsalmalideh & " code=@code " & Form_filter_MojodiavaldoreAmval.s & " order by r", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.AutoGenerateColumns = False
        For i As Integer = 0 To Math.Min(dt.Columns.Count, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(i).DataPropertyName = dt.Columns(i).ColumnName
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

    ''' <summary>The next free document number.</summary>
    Private Function max_code() As Integer
        Dim cmd As New SqlCommand("SELECT max(code) FROM mojode_aval_dore_amval where " & shartsalmalideh & " 1=1", Form_voroda.con)
        Dim v As Object = cmd.ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return 1
        Return CInt(v) + 1
    End Function

    ''' <summary>Clears the form for a new document, unless the open one has unposted lines.</summary>
    Private Sub ne()
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Clear()
            TextBox22.Clear()
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox10.Text = "0"
            Form_filter_MojodiavaldoreAmval.s = ""
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            Me.ActiveControl = TextBox1
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>Writes the document's date and warehouse onto all its lines.</summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        Dim cmd As New SqlCommand(" update mojode_aval_dore_amval set date=@date,code_a=@code_a,name_a=@name_a where " & shartsalmalideh & " code=@code", Form_voroda.con)
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
        cmd.Parameters.AddWithValue("@name_a", Trim(TextBox7.Text))
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Removes the incomplete lines (no item, no asset number or no amount), as posting warns.</summary>
    Private Sub del_k()
        Dim cmd As New SqlCommand(" delete from mojode_aval_dore_amval where " & shartsalmalideh & " code=@code and (sh_amval=0 or mablag_k=0 or mablag_k is null or code_k='' or code_k is null)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Deletes the open document while it is not posted.</summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextBox10.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim cmd As New SqlCommand(" delete from mojode_aval_dore_amval where " & shartsalmalideh & " code=@code", Form_voroda.con)
            cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
            cmd.ExecuteNonQuery()
            TextBox1.Text = ""
            ne()
        End If
    End Sub
End Class
