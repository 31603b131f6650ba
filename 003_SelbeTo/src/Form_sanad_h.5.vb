' This partial form class drives a document-entry grid (DataGridView1) against the sanad and
' sanad1 tables. enter_moshkhat reacts to the current grid row: it fills ListBox1 with the four
' account levels, fills TextBoxX1 with the group and subgroup names, and shows a running balance
' in TextBoxX3. Every query here gets its account codes from QueryCurrentRow, which reads cells 7,
' 8, 9, 10 and 15 of the current row, and its fiscal-year and five scope codes from
' AddFilterParameters. The four navigation buttons look up a neighbouring or boundary code_s in
' sanad1 and write it into TextBox1. The copy button marks the shown document number in
' copy_code_s.
Partial Public Class Form_sanad_h
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

    End Sub
    ''' <summary>
    ''' Each of the four Try blocks swallows its own exceptions, so a failure partway through leaves
    ''' whatever was already written to ListBox1, TextBoxX1 or TextBoxX3. If there is no current row
    ''' or cell, QueryCurrentRow throws and the balance falls back to 0.
    ''' </summary>
    Sub enter_moshkhat()
        Try

            ' Reset first so a row with no match does not keep the previous account's name.
            NameHesab = ""
            ListBox1.Items.Clear()
            TextBoxX1.Clear()
            ' code_g and name_g come back as the constants '0' and '', so item indexes 2 to 9 are
            ' the four code/name pairs read below. Rows with code_g 6 or 7 match whatever the five
            ' scope codes are.
            dtab2 = QueryCurrentRow(New SqlClient.SqlCommand(" select '0' as code_g,'' as name_g,code_hk,name_k,code_hm,name_m,code_ht,name_t,code_h_t2,name_t2,name_h from serch_hasab where salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and(( code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy) or (code_g='6' or code_g='7'))"))
            If dtab2.Rows.Count > 0 Then
                ListBox1.Items.Clear()
                ListBox1.Items.Add("کل : " & Trim(dtab2.Rows(0).Item(2).ToString) & " - " & Trim(dtab2.Rows(0).Item(3).ToString))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("معین : " & Trim(dtab2.Rows(0).Item(4).ToString) & " - " & Trim(dtab2.Rows(0).Item(5).ToString))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("تفصیل1: " & Trim(dtab2.Rows(0).Item(6).ToString) & " - " & Trim(dtab2.Rows(0).Item(7).ToString))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("تفصیل2: " & Trim(dtab2.Rows(0).Item(8).ToString) & " - " & Trim(dtab2.Rows(0).Item(9).ToString))
                ' This can be overwritten at the subgroup step, which takes priority when a
                ' subgroup row is found.
                NameHesab = Trim(dtab2.Rows(0).Item("name_h").ToString)
            Else
                ListBox1.Items.Clear()
            End If
            TextBoxX1.Clear()
            Dim grohCommand As New SqlClient.SqlCommand(" select code_m,name_m from ertabat_groh_vabaste_show where salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_groh=@code_groh  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
            ' Val then CStr turns the cell text into a plain number string, e.g. " 05" becomes
            ' "5", and non-numeric text becomes "0".
            grohCommand.Parameters.AddWithValue("@code_groh", CStr(Val(DataGridView1.CurrentRow.Cells(13).Value.ToString)))
            dtab3 = QueryCurrentRow(grohCommand)
            If dtab3.Rows.Count > 0 Then
                ' The group label is only set on a match; otherwise TextBoxX1 stays empty from the
                ' Clear above.
                TextBoxX1.Text = "گروه :" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
            End If
            Dim zirgrohCommand As New SqlClient.SqlCommand(" select code_zirgroh,name_m from ertabat_zirgroh_vabaste_show where salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_groh=@code_groh and code_zirgroh=@code_zirgroh   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
            zirgrohCommand.Parameters.AddWithValue("@code_groh", CStr(Val(DataGridView1.CurrentRow.Cells(13).Value.ToString)))
            zirgrohCommand.Parameters.AddWithValue("@code_zirgroh", CStr(Val(DataGridView1.CurrentRow.Cells(14).Value.ToString)))
            ' dtab3 is reused, so the group result is dropped here; only the subgroup row is read
            ' after this point.
            dtab3 = QueryCurrentRow(zirgrohCommand)
            If dtab3.Rows.Count > 0 Then
                TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "زیر گروه :" & Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                NameHesab = Trim(dtab3.Rows(0).Item("name_m").ToString)
            End If
        Catch ex As Exception
        End Try
        Dim dtab As DataTable = New DataTable()
        Try
            ' Column 1 shows the balance of the whole account up to the date in TextBox2. Exit Sub
            ' keeps the later blocks from overwriting or clearing TextBoxX3.
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                Dim hesabCommand As New SqlClient.SqlCommand(" select mab_bad,mab_bas from sanad where date_s<=@date_s and  salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
                ' The date is passed as the trimmed text of TextBox2, so the <= comparison uses
                ' whatever ordering the date_s column has.
                hesabCommand.Parameters.AddWithValue("@date_s", Trim(TextBox2.Text))
                dtab = QueryCurrentRow(hesabCommand)
                If dtab.Rows.Count > 0 Then
                    Dim mandeh As Double = 0
                    ' Each row adds mab_bad and subtracts mab_bas; Val turns empty or non-numeric
                    ' values into 0. Example: rows (100, 30) and (0, 50) give 100 - 30 + 0 - 50 =
                    ' 20.
                    For i As Integer = 0 To dtab.Rows.Count - 1
                        mandeh = mandeh + Val(dtab.Rows(i).Item(0).ToString) - Val(dtab.Rows(i).Item(1).ToString)
                    Next
                    TextBoxX3.Text = mandeh
                Else
                    TextBoxX3.Text = 0
                End If
                Exit Sub
            End If
        Catch ex As Exception
            ' Any failure, such as no current cell, shows a balance of 0 instead of leaving a
            ' stale one.
            TextBoxX3.Text = 0
        End Try
        Try
            ' Column 2 with a positive value narrows the balance to the group and subgroup in
            ' cells 13 and 14.
            If (DataGridView1.CurrentCell.ColumnIndex = 2) AndAlso (Val(DataGridView1.CurrentCell.Value.ToString) > 0) Then
                Dim gorohCommand As New SqlClient.SqlCommand(" select mab_bad,mab_bas from sanad where date_s<=@date_s and salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_goroh=@code_goroh and code_zirgoroh=@code_zirgoroh and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
                gorohCommand.Parameters.AddWithValue("@date_s", Trim(TextBox2.Text))
                ' Unlike the name lookups above, these codes are only trimmed, not normalized
                ' through Val, so " 05" and "5" are not treated the same here.
                gorohCommand.Parameters.AddWithValue("@code_goroh", Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString))
                gorohCommand.Parameters.AddWithValue("@code_zirgoroh", Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString))
                dtab = QueryCurrentRow(gorohCommand)
                If dtab.Rows.Count > 0 Then
                    Dim mandeh As Double = 0
                    For i As Integer = 0 To dtab.Rows.Count - 1
                        mandeh = mandeh + Val(dtab.Rows(i).Item(0).ToString) - Val(dtab.Rows(i).Item(1).ToString)
                    Next
                    TextBoxX3.Text = mandeh
                Else
                    TextBoxX3.Text = 0
                End If
                Exit Sub
            End If
        Catch ex As Exception
            TextBoxX3.Text = 0
        End Try
        Try
            ' For any other column, or a zero value, the balance box is cleared.
            If ((DataGridView1.CurrentCell.ColumnIndex <> 1) And (DataGridView1.CurrentCell.ColumnIndex <> 2)) OrElse Val(DataGridView1.CurrentCell.Value.ToString) = 0 Then
                TextBoxX3.Text = ""
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Function test_code_hasab() As Boolean
        Dim result As Boolean
        Return result
    End Function

    ''' <summary>
    ''' Sends focus on to CheckBox1 so the rich text box is skipped when tabbing.
    ''' </summary>
    Private Sub RichTextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ActiveControl = CheckBox1
    End Sub
    Private Sub test_m_h()

    End Sub


    ''' <summary>
    ''' These display-only controls hand focus straight back to the grid, so keyboard entry stays in
    ''' DataGridView1.
    ''' </summary>
    Private Sub TextBox11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Enter, TextBox11.Enter, TextBox4.Enter, ListBox1.Enter, TextBoxX1.Enter
        Me.ActiveControl = DataGridView1
    End Sub

    ''' <summary>
    ''' Every query in this class filters on these six parameters. If(x, "") substitutes an empty
    ''' string for Nothing, so each parameter always has a value when the command runs.
    ''' </summary>
    Private Sub AddFilterParameters(ByVal command As SqlClient.SqlCommand)
        command.Parameters.AddWithValue("@salmali", If(id_salmali, ""))
        command.Parameters.AddWithValue("@code_a", If(code_a, ""))
        command.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        command.Parameters.AddWithValue("@code_b", If(code_b, ""))
        command.Parameters.AddWithValue("@code_da", If(code_da, ""))
        command.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    ''' <summary>
    ''' The caller adds any extra parameters before calling. This adds the five account codes from
    ''' the current row, then the shared filters, and fills a new table. A cell whose Value is
    ''' Nothing makes ToString throw, and enter_moshkhat catches that.
    ''' </summary>
    Private Function QueryCurrentRow(ByVal command As SqlClient.SqlCommand) As DataTable
        Dim row As DataGridViewRow = DataGridView1.CurrentRow
        command.Connection = con
        command.CommandType = CommandType.Text
        command.Parameters.AddWithValue("@code_g", Trim(row.Cells(7).Value.ToString))
        command.Parameters.AddWithValue("@code_k", Trim(row.Cells(8).Value.ToString))
        command.Parameters.AddWithValue("@code_m", Trim(row.Cells(9).Value.ToString))
        command.Parameters.AddWithValue("@code_t", Trim(row.Cells(10).Value.ToString))
        ' code_t2 is taken from cell 15, not cell 11, because the grid columns are not in code
        ' order.
        command.Parameters.AddWithValue("@code_t2", Trim(row.Cells(15).Value.ToString))
        AddFilterParameters(command)
        Dim table As New DataTable()
        Using adapter As New SqlClient.SqlDataAdapter(command)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Moves to the previous document: the largest code_s below the one in TextBox1. When TextBox1
    ''' is empty, the search starts below the value returned by max_cod.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Dim Cmd As New SqlClient.SqlDataAdapter()
        Dim ds As New DataSet
        Cmd.SelectCommand = New SqlClient.SqlCommand
        Cmd.SelectCommand.Connection = con
        If Trim(TextBox1.Text) = "" Then
            Cmd.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where  code_s < @code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Cmd.SelectCommand.Parameters.AddWithValue("@code_s", CStr(max_cod()))
        Else
            Cmd.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where  code_s < @code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Cmd.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        End If
        AddFilterParameters(Cmd.SelectCommand)
        Cmd.SelectCommand.CommandType = CommandType.Text
        Cmd.Fill(ds, "sanad")
        ' An aggregate query returns one row even when nothing matches, so Rows(0) exists. A NULL
        ' there means no match, and TextBox1 is left unchanged.
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Moves to the next document: the smallest code_s above the one in TextBox1; if there is none,
    ''' TextBox1 is unchanged.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dim Cmd As New SqlClient.SqlDataAdapter()
        Dim ds As New DataSet
        Cmd.SelectCommand = New SqlClient.SqlCommand
        Cmd.SelectCommand.Connection = con
        Cmd.SelectCommand.CommandText = "SELECT min(code_s)  FROM  sanad1  where  code_s > @code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        AddFilterParameters(Cmd.SelectCommand)
        Cmd.SelectCommand.CommandType = CommandType.Text
        Cmd.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If

    End Sub

    ''' <summary>
    ''' Jumps to the first document number within the current fiscal year and scope codes.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Dim Cmd As New SqlClient.SqlDataAdapter()
        Dim ds As New DataSet
        Cmd.SelectCommand = New SqlClient.SqlCommand
        Cmd.SelectCommand.Connection = con
        Cmd.SelectCommand.CommandText = "SELECT min(code_s)  FROM  sanad1  where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        AddFilterParameters(Cmd.SelectCommand)
        Cmd.SelectCommand.CommandType = CommandType.Text
        Cmd.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If

    End Sub

    ''' <summary>
    ''' Jumps to the last document number within the current fiscal year and scope codes.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Dim Cmd As New SqlClient.SqlDataAdapter()
        Dim ds As New DataSet
        Cmd.SelectCommand = New SqlClient.SqlCommand
        Cmd.SelectCommand.Connection = con
        Cmd.SelectCommand.CommandText = "SELECT max(code_s)  FROM  sanad1  where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        AddFilterParameters(Cmd.SelectCommand)
        Cmd.SelectCommand.CommandType = CommandType.Text
        Cmd.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If

    End Sub

    ''' <summary>
    ''' While CheckBox2 is checked, TextBox2 and TextBox3 are disabled. The copy button treats the
    ''' same state as a document that is already registered.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            TextBox2.Enabled = False
            TextBox3.Enabled = False
        Else
            TextBox2.Enabled = True
            TextBox3.Enabled = True
        End If
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged

    End Sub

    Private Sub جایگذاریسطرToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Setting CurrentCell to Nothing ends the current cell; the Try absorbs the exception raised
    ''' if the grid refuses to leave the cell.
    ''' </summary>
    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        ' Cleared before any check, so every refused attempt leaves nothing marked for copying.
        copy_code_s = 0
        copy_r = -1
        If CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Then
            Exit Sub
        End If
        Dim t As Integer = 0
        ' A document is refused if any row has text in cell 11. A row whose cell throws, for
        ' example one with a Nothing value, is skipped and treated as blank.
        For t = 0 To DataGridView1.Rows.Count - 1
            Try
                If Trim(DataGridView1.Rows(t).Cells(11).Value.ToString) <> "" Then
                    Pmsgbox.ShowMessage(1, " سند مورد نظر قابل کپی نمی باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
        Next
        ' Val keeps the leading number, e.g. "125" gives 125. This is only reached when every
        ' check above has passed.
        copy_code_s = Val(TextBox1.Text)

    End Sub

End Class
