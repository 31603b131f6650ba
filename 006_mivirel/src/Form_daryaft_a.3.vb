' Runs a receipt-entry form: a header row in daryaft1 and cheque rows in daryaft2 are keyed by the
' receipt code in TextBox1 and by codesalmali. Two timers keep looking up the names of the two
' account codes, and the first also recomputes the cheque sum and the total. Key handlers move
' focus from field to field. Pressing Enter in TextBox13 saves the header through insert, adds a
' first cheque row when the grid is empty, and then calls sabt1. db_show reloads and renumbers the
' grid, sabt2 writes the current grid row back, and every query runs on the shared connection
' Form_voroda.con.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Partial Public Class Form_daryaft_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the trimmed account name that sum_show last found for TextBox9/TextBox7, or an empty
    ''' string when the lookup returns no row.
    ''' </summary>
    Dim s As String
    ''' <summary>
    ''' Holds the account name that Timer2 last found for TextBox11/TextBox8, not trimmed, or an
    ''' empty string when the lookup returns no row.
    ''' </summary>
    Dim s1 As String

    ''' <summary>
    ''' Writes the grid's current row back to its daryaft2 record, which is matched by receipt code,
    ''' codesalmali and the row number r in column 0.
    ''' </summary>
    Private Sub sabt2()

        If DataGridView1.DisplayedColumnCount(True) > 0 Then
            ' The update runs only when the amount is non-zero, the cheque number is not blank and
            ' the date in column 3 still gives a valid date after ShamsiToMiladi. The stored
            ' date_chek is the text as typed, not the converted value.
            If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> 0 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And IsDate(ShamsiToMiladi(DataGridView1.CurrentRow.Cells(3).Value.ToString)) Then
                Dim cmd As New SqlCommand()
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update daryaft2 set mab_chek=@mab_chek,sh_chek=@sh_chek,date_chek=@date_chek,sh_jari=@sh_jari,name_bank=@name_bank   where code_d=@code_d and salmali=@salmali and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "'"
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@mab_chek", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                cmd.Parameters.AddWithValue("@sh_chek", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                cmd.Parameters.AddWithValue("@date_chek", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                cmd.Parameters.AddWithValue("@sh_jari", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                cmd.Parameters.AddWithValue("@name_bank", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cmd.Parameters.AddWithValue("@code_d", TextBox1.Text)
                cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

                cmd.ExecuteNonQuery()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the largest code_chek stored for the current codesalmali, and never less than 1.
    ''' </summary>
    Private Function max_code_chek() As Double
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT max(code_chek) FROM  daryaft2  where   salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "max_code_chek")
        ' An aggregate query always returns one row, so on an empty table the row holds NULL. Val
        ' turns that into 0, and the clamp below raises it to 1.
        If ds.Tables("max_code_chek").Rows.Count > 0 Then
            max_code_chek = Val(ds.Tables("max_code_chek").Rows(0).Item(0).ToString)
        Else
            max_code_chek = 1
        End If
        If max_code_chek < 1 Then max_code_chek = 1


        ds = Nothing
    End Function
    ''' <summary>
    ''' Enter saves the receipt and moves the user into the cheque grid. Up goes back to TextBox21.
    ''' </summary>
    Private Sub TextBox13_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' A receipt code that no longer matches TextBox22 stops the save with an error message
            ' before anything is written.
            If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
                Pmsgbox.ShowMessage(1, " کد شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            insert()
            ' A failed header insert leaves a new receipt's code empty, and nothing more is saved.
            If Trim(TextBox1.Text) = "" Then Exit Sub


            ' An empty grid gets a first cheque row from insert1, so the user always lands on an
            ' editable row.
            If DataGridView1.Rows.Count < 1 Then
                insert1()
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.Rows(0).Cells(0).Selected = False
                    DataGridView1.Rows(0).Cells(1).Selected = True

                End If
                DataGridView1.Focus()
            End If
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                ' The current cell is put on column 0, then column 1 (the amount) is shown as
                ' selected, so the highlight lands where input starts.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Cells(0).Selected = False
                DataGridView1.Rows(0).Cells(1).Selected = True
            End If
            sabt1()
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox21

        End If
    End Sub

    ''' <summary>
    ''' Enter or Down accepts the first account code only when Timer1 has found a name for it in
    ''' TextBox6; otherwise the code is cleared and an error is shown.
    ''' </summary>
    Private Sub TextBox9_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Not Trim(TextBox6.Text) = "" Then
                TextBox7.Focus()
            Else
                TextBox9.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2

        End If
        ' TextBox19 is given 1 here and 2 in TextBox11's F1 handler before the same modal account
        ' list opens.
        If e.KeyCode = Keys.F1 Then
            TextBox19.Text = 1
            Form_list_hasab_kola.ShowDialog()

        End If
    End Sub
    ''' <summary>
    ''' Works like TextBox9's handler for the second account, but checks the name in TextBox3 that
    ''' Timer2 fills, and accepts only Enter, not Down.
    ''' </summary>
    Private Sub TextBox11_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Not Trim(TextBox3.Text) = "" Then
                TextBox8.Focus()
            Else
                TextBox11.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox7

        End If
        If e.KeyCode = Keys.F1 Then
            TextBox19.Text = 2
            Form_list_hasab_kola.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Strips the slashes, keeps the numeric value and reformats it as a date mask, then moves the
    ''' caret to the end, so that "14020115" becomes "1402/01/15".
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    ''' <summary>
    ''' Runs only while TextBox1 still equals TextBox22. It looks up the first account's name and
    ''' recomputes the cheque total.
    ''' </summary>
    Private Sub sum_show()
        If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.Parameters.AddWithValue("@code_d", TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            ' A zero sub-code in TextBox7 means a top-level account from hasab_kol, where rows
            ' with id=1 match in any codesalmali. Otherwise the name comes from hasab_moein by
            ' both codes.
            If Val(TextBox7.Text) = 0 Then
                da.SelectCommand.CommandText = "SELECT name FROM hasab_kol where code=" & Val(TextBox9.Text) & "   and (salmali=@salmali or id=1 )"
            Else
                da.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1=" & Val(TextBox9.Text) & " and code2=@code2  and salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code2", TextBox7.Text)
            End If
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "hasab_moein")
            If ds.Tables("hasab_moein").Rows.Count > 0 Then
                TextBox6.Text = ds.Tables("hasab_moein").Rows(0).Item(0)

                s = Trim(ds.Tables("hasab_moein").Rows(0).Item(0).ToString)
            Else
                TextBox6.Text = ""

                s = ""
            End If

            ' The sum goes into the same DataSet under a new table name, so the name lookup above
            ' is left unchanged. SUM over no rows gives NULL, which Val shows as 0.
            da.SelectCommand.CommandText = "SELECT sum(mab_chek) FROM  daryaft2 where code_d=@code_d and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh92")
            If ds.Tables("factor_kh92").Rows.Count > 0 Then
                TextBox5.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(0).ToString)
            Else
                TextBox5.Text = ""
            End If

            ' The grand total is the cheque sum plus TextBox12, with commas removed, so 1500000
            ' and "200,000" give 1700000.
            TextBox4.Text = Val(Replace(TextBox5.Text, ",", "")) + Val(Replace(TextBox12.Text, ",", ""))
            ds = Nothing
        End If

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        sum_show()

        ' TextBox1 stays editable while TextBox10 has text, the code is blank or no total exists
        ' yet. Once a code has a total and TextBox10 is empty, it is locked.
        If Not Trim(TextBox10.Text) = "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox4.Text) = "" Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Repeats sum_show's name lookup for the second account (TextBox11 and TextBox8) on its own
    ''' timer, filling TextBox3 and s1.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As System.EventArgs) Handles Timer2.Tick
        If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then

            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            If Val(TextBox8.Text) = 0 Then
                da.SelectCommand.CommandText = "SELECT name FROM hasab_kol where code=" & Val(TextBox11.Text) & "   and (salmali=@salmali or id=1 )"

            Else
                da.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1=" & Val(TextBox11.Text) & " and code2=@code2  and salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code2", Val(TextBox8.Text))

            End If
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "hasab_moein1")
            If ds.Tables("hasab_moein1").Rows.Count > 0 Then
                TextBox3.Text = ds.Tables("hasab_moein1").Rows(0).Item(0)
                s1 = ds.Tables("hasab_moein1").Rows(0).Item(0).ToString
            Else
                TextBox3.Text = ""
                s1 = ""
            End If
            ds = Nothing
        End If
    End Sub


    ''' <summary>
    ''' One handler serves both ButtonX1 and ButtonX2 and opens the account-definition form modally.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As System.EventArgs) Handles ButtonX1.Click, ButtonX2.Click
        Form_tarif_hasab_a.ShowDialog()

    End Sub
    ''' <summary>
    ''' Loads the receipt header from daryaft1 into the form's fields, or calls ne1 when no header
    ''' exists for this code and codesalmali.
    ''' </summary>
    Private Sub factor_forosh1_show()

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM  daryaft1 where code_d=@code_d and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_d", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_forosh1")

        If ds.Tables("factor_forosh1").Rows.Count > 0 Then
            ' TextBox7 and TextBox6 are cleared before the new values arrive. The fields are then
            ' filled by column position, so a change in daryaft1's column order would fill the
            ' wrong boxes.
            TextBox7.Clear()
            TextBox6.Clear()
            TextBox2.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(2).ToString)
            TextBox9.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(3).ToString)
            TextBox7.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(4).ToString)
            TextBox11.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(6).ToString)
            TextBox8.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(7).ToString)
            TextBox12.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(9).ToString)
            TextBox13.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(11).ToString)
            TextBox10.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(12).ToString)
            TextBox21.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(19).ToString)

        Else


            ne1()

        End If

        ds = Nothing

    End Sub
    ''' <summary>
    ''' Reloads the cheque grid, renumbers the rows in the database and refreshes the sum and the
    ''' total.
    ''' </summary>
    Private Sub db_show()
        ' A pending cell edit that cannot be committed aborts the whole reload, so the grid keeps
        ' what the user typed.
        Try
            DataGridView1.EndEdit()

        Catch ex As Exception
            Exit Sub

        End Try
        DataGridView1.DataSource = Nothing

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@code_d", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandText = "SELECT * FROM  daryaft2 where code_d=@code_d and salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh22")
        DataGridView1.AutoGenerateColumns = False
        Dim views As DataView = New DataView(ds.Tables("factor_kh22"))
        views.Sort = "r"
        DataGridView1.DataSource = views
        DataGridView1.Columns(0).DataPropertyName = "r"
        If DataGridView1.Rows.Count > 0 Then
            ' Rows are renumbered 1..n in r order, for example 2, 5, 9 become 1, 2, 3. Each
            ' update sets one row to the negative of its new number, so it never lands on a row
            ' still waiting to be renumbered and rows that share an r value get separate numbers.
            ' The signs are turned back after the loop.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1

                Dim cmd As New SqlCommand()
                cmd.Connection = Form_voroda.con
                ' The old r values are read from the grid, which the updates do not change, so
                ' each pass still finds its row by the number it had before renumbering.
                cmd.CommandText = " update top (1) daryaft2 set r=@r  where code_d=@code_d and salmali=@salmali and r=" & Val(DataGridView1.Rows(i).Cells(0).Value.ToString)

                cmd.CommandType = CommandType.Text

                cmd.Parameters.AddWithValue("@r", -(i + 1))
                cmd.Parameters.AddWithValue("@code_d", TextBox1.Text)
                cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cmd.ExecuteNonQuery()

            Next
            Dim cmd2 As New SqlCommand()
            cmd2.Connection = Form_voroda.con
            cmd2.CommandText = " update daryaft2 set r=-r  where code_d=@code_d and salmali=@salmali and r<0"
            cmd2.CommandType = CommandType.Text
            cmd2.Parameters.AddWithValue("@code_d", TextBox1.Text)
            cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd2.ExecuteNonQuery()
        End If


        ' The grid is filled again into a new table name, because the first table still holds the
        ' r values from before the renumbering.
        da.SelectCommand.CommandText = "SELECT * FROM  daryaft2 where code_d=@code_d and salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_forosh2")
        DataGridView1.AutoGenerateColumns = False
        Dim views1 As DataView = New DataView(ds.Tables("factor_forosh2"))
        views1.Sort = "r"
        DataGridView1.DataSource = views1
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "mab_chek"
        DataGridView1.Columns(2).DataPropertyName = "sh_chek"
        DataGridView1.Columns(3).DataPropertyName = "date_chek"
        DataGridView1.Columns(4).DataPropertyName = "sh_jari"
        DataGridView1.Columns(5).DataPropertyName = "name_bank"
        DataGridView1.Columns(6).DataPropertyName = "code_chek"
        da.SelectCommand.CommandText = "SELECT sum(mab_chek) FROM  daryaft2 where code_d=@code_d and salmali=@salmali"

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh92")
        If ds.Tables("factor_kh92").Rows.Count > 0 Then
            TextBox5.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(0).ToString)
            ' This total is computed the same way as in sum_show, so the boxes are correct at
            ' once, before the next Timer1 tick.
            TextBox4.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(0).ToString) + Val(Replace(TextBox12.Text, ",", ""))
        End If

        ds = Nothing

        ' Clears the highlight on the row-number cell of the first row after the grid is rebuilt.
        If DataGridView1.RowCount > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False

        End If
    End Sub

End Class
