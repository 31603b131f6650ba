' Event handlers for a form that edits a numbered document whose detail lines live in
' factor_forosh2. The lines are keyed by code_f_f (TextBox1), salmali and a row number r. Most
' handlers act only when TextBox1 matches TextBox27, the number the form has claimed, and row
' changes also need TextBox9 to be zero. Function keys on many controls go to ne (F2), sabt_a
' (F4), del (F5), print (F6) and bargasht_sabt (F8). Amount boxes are redrawn with thousands
' separators, so every reading strips commas before Val. Row inserts and deletes renumber r in the
' database and then reload the grid through db_show.
Imports mivirel.modPublic

Partial Public Class Form_factor_forosh_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes TextBox24 as a percentage of TextBox11 and calls sabt1 on every key release, but
    ''' only while TextBox4 holds a positive amount.
    ''' </summary>
    Private Sub TextBox23_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox23.KeyUp


        ' Commas are removed first because Val stops at the first non-digit, so "1,500" would read
        ' as 1 instead of 1500.
        If Val(Replace(TextBox4.Text, ",", "")) > 0 Then

            If Val(TextBox23.Text) > 0 Then
                ' For example, TextBox11 "1,000,000" and TextBox23 "9" give 90000. Math.Round on a
                ' Double rounds halves to even, so 12.5 becomes 12.
                TextBox24.Text = Math.Round(Val(Replace(TextBox11.Text, ",", "")) * (Val(TextBox23.Text)) / 100)
            End If
            ' sabt1 runs even when TextBox23 is zero or blank, as long as TextBox4 is positive.
            sabt1()

        End If

        If e.KeyCode = Keys.Down Then
            TextBox24.Focus()

        End If

        ' This check runs after the calculation, so a blank percentage always leaves TextBox24
        ' empty, whatever was computed above.
        If Trim(TextBox23.Text) = "" Then
            TextBox24.Clear()
        End If

    End Sub


    'sabt(F4)
    Private Sub Button9_KeyUp_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        ' Same hotkey routing as the shared handler below, kept separate because TextBox1 also
        ' needs the insert_avl call at the end.
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        'del(F5)
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        'new(F2)
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F8 Then
            bargasht_sabt()
        End If
        'Print(F6)
        If e.KeyCode = Keys.F6 Then
            print()
        End If

        ' insert_avl runs on every key release while TextBox1 is non-blank, including right after
        ' a hotkey action has run.
        If Trim(TextBox1.Text) <> "" Then
            insert_avl()
        End If

    End Sub
    'sabt(F4)
    Private Sub Button9_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
               TextBox5.KeyUp, _
               TextBox4.KeyUp, _
               TextBox9.KeyUp, _
               CheckBox1.KeyUp, _
               TextBox8.KeyUp, _
               TextBox2.KeyUp, _
               TextBox17.KeyUp, _
               TextBox22.KeyUp, _
              TextBox25.KeyUp, _
              TextBox26.KeyUp, _
               TextBox27.KeyUp, _
               TextBox11.KeyUp, _
              Button7.KeyUp, _
              ButtonX1.KeyUp, ButtonX3.KeyUp
        ' Each key is tested independently, and a KeyUp carries one KeyCode, so at most one action
        ' runs per release.
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        'del(F5)
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        'new(F2)
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F8 Then
            bargasht_sabt()
        End If
        'Print(F6)
        If e.KeyCode = Keys.F6 Then
            print()
        End If

    End Sub

    ''' <summary>
    ''' Inserts an empty detail line above the current grid row and shifts the current and later
    ''' rows down by one.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' TextBox27 holds the number the form has claimed; if TextBox1 was changed to another
        ' number, editing is refused.
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If


        If Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count > 0 Then
            ' A nonzero TextBox9 blocks structural edits; the Else branch reports the document as
            ' already recorded.
            If Val(TextBox9.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    ' The renumbering assumes r runs 1..Count without gaps, so the grid row count
                    ' equals the highest r.
                    Dim radif_akhar As Integer = DataGridView1.Rows.Count
                    Dim k As Integer = DataGridView1.CurrentRow.Cells(0).Value
                    ' The loop walks downward so that each r=i moves to i+1 only after the old i+1
                    ' has already moved. For example, with 5 rows and current r=3 it updates 5→6,
                    ' 4→5, 3→4, freeing r=3.
                    For i = radif_akhar To k Step -1
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update factor_forosh2 set r=@r " & _
                        " where code_f_f=@code_f_f and salmali=@salmali" & _
                        " and r=@r_old"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@r", i + 1)
                        cmd.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
                        cmd.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                        ' The old row number is passed as a string, and the database converts it
                        ' for the comparison with r.
                        cmd.Parameters.AddWithValue("@r_old", CStr(i))
                        cmd.ExecuteNonQuery()
                    Next


                    Dim cmd1 As New SqlClient.SqlCommand
                    cmd1.Connection = Form_voroda.con
                    cmd1.CommandText = "insert into factor_forosh2(salmali,code_f_f,code_k,code_a,r,tadad,mablag_v)" & _
                    "values(@salmali,@code_f_f,@code_k,@code_a,@r,@tadad,@mablag_v)"
                    ' The new row takes salmali from Form_main.TextBox5 while the updates use
                    ' codesalmali, so both must hold the same value for the row to join the same
                    ' set.
                    cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd1.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
                    cmd1.Parameters.AddWithValue("@code_k", 0)
                    cmd1.Parameters.AddWithValue("@code_a", 0)
                    ' The new line takes the freed number, which is the current row's r, with zero
                    ' codes, quantity and amount.
                    cmd1.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmd1.Parameters.AddWithValue("@tadad", 0)
                    cmd1.Parameters.AddWithValue("@mablag_v", 0)
                    cmd1.ExecuteNonQuery()
                Else
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = "insert into factor_forosh2(salmali,code_f_f,code_k,code_a,r,tadad,mablag_v)" & _
                    "values(@salmali,@code_f_f,@code_k,@code_a,@r,@tadad,@mablag_v)"
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@code_k", 0)
                    cmd.Parameters.AddWithValue("@code_a", 0)
                    cmd.Parameters.AddWithValue("@r", 1)
                    cmd.Parameters.AddWithValue("@tadad", 0)
                    cmd.Parameters.AddWithValue("@mablag_v", 0)
                    cmd.ExecuteNonQuery()
                End If
                Dim r As Integer
                Try
                    ' The index is read before db_show reloads the grid, because reloading resets
                    ' the current cell. The Try leaves r at 0 when there is no current cell.
                    r = DataGridView1.CurrentCell.RowIndex
                Catch ex As Exception
                End Try

                db_show()
                ' Column 1 of the saved index is now the newly inserted blank line, so the cursor
                ' lands on it ready for input.
                DataGridView1.CurrentCell = DataGridView1.Rows(r).Cells(1)

            Else
                Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Deletes the current detail line after confirmation and closes the gap in r numbering.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If


        If Val(TextBox9.Text) = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " delete from factor_forosh2" & _
                       " where r=@r and code_f_f=@code_f_f and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    ' The delete matches on the grid's r value, not the grid index, so grid column
                    ' 0 must hold r.
                    cmd.Parameters.AddWithValue("@r", DataGridView1.CurrentRow.Cells(0).Value)
                    cmd.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                    cmd.ExecuteNonQuery()

                    Dim da1 As New SqlClient.SqlDataAdapter
                    Dim ds1 As New DataSet
                    Dim radif_aval As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1
                    ' The count is taken from the grid before reload, so it still includes the
                    ' deleted row and equals the old highest r.
                    Dim radif_akhar As Integer = DataGridView1.Rows.Count
                    ' The loop walks upward so each target number is already free. Deleting r=2 of
                    ' 5 gives 3→2, 4→3, 5→4.
                    For i = radif_aval To radif_akhar
                        Dim cmd1 As SqlClient.SqlCommand
                        cmd1 = New SqlClient.SqlCommand
                        cmd1.Connection = Form_voroda.con
                        cmd1.CommandText = " update factor_forosh2 set r=@r " & _
                        " where code_f_f=@code_f_f and salmali=@salmali" & _
                        " and r=@r_old"
                        cmd1.CommandType = CommandType.Text
                        cmd1.Parameters.AddWithValue("@r", i - 1)
                        cmd1.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
                        cmd1.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                        cmd1.Parameters.AddWithValue("@r_old", CStr(i))
                        cmd1.ExecuteNonQuery()
                    Next
                    ' Chooses the row to reselect after reload. If the last row was deleted it
                    ' moves up one; otherwise the same index now shows the following line.
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                        k = DataGridView1.CurrentCell.RowIndex - 1
                    Else
                        k = DataGridView1.CurrentCell.RowIndex
                    End If
                    db_show()

                    Try
                        ' k can be -1 when the only row was deleted, and that exception is
                        ' swallowed so the form stays usable.
                        DataGridView1.CurrentCell = DataGridView1.Rows(k).Cells(1)
                    Catch ex As Exception
                    End Try
                End If
            End If

        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

        ' With no number in TextBox1 the grid is emptied. Any exception from Rows.Clear, such as
        ' on a data-bound grid, is ignored.
        If Trim(TextBox1.Text) = "" Then
            Try
                DataGridView1.Rows.Clear()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down commits the header through insert_a and then insert2, and moves the user into
    ''' the grid.
    ''' </summary>
    Private Sub TextBox17_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox27.Text) = Trim(TextBox1.Text) Then
                insert_a()
                insert2()

                ' Only a non-empty grid gets its current cell set, to (0,0), and the selection is
                ' then shifted to column 1 of the first row.
                If DataGridView1.Rows.Count > 0 Then
                    Me.ActiveControl = DataGridView1
                    sabt1()
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                    DataGridView1.Rows(0).Cells(0).Selected = False
                    DataGridView1.Rows(0).Cells(1).Selected = True
                End If
                DataGridView1.Focus()

                ' Reasserts the claim; the branch already requires TextBox27 to equal TextBox1.
                TextBox27.Text = TextBox1.Text
            Else
                Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        ' Up arrow moves focus back to TextBox7, whatever the claim state.
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox7
        End If
    End Sub

    Private Sub HToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem1.Click
        Me.ActiveControl = TextBox2
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' The "#" pattern renders zero as an empty string, so clearing or typing only non-digits
        ' blanks the box. Assigning the same text again does not raise TextChanged, which stops
        ' the handler from re-entering forever.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        ' Rewriting Text moves the caret to the start, so it is put back at the end to let typing
        ' continue.
        TextBox4.SelectionStart = Len(TextBox4.Text)
        ' TextBox11 gets the plain difference without separators. For example, "1,234,567" minus
        ' TextBox10 "200,000" gives 1034567.
        TextBox11.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox10.Text, ",", ""))
        ' A blank amount clears the dependent boxes after the subtraction above has written to
        ' TextBox11.
        If Trim(TextBox4.Text) = "" Then
            TextBox10.Clear()
            TextBox11.Clear()
            TextBox24.Clear()
        End If
    End Sub

    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        ' The tab is selected before ShowDialog so the dialog opens on that page. ShowDialog
        ' blocks until it closes.
        With Form_tarif_kala_a
            .TabControl1.SelectedTab = .TabItem2
            .ShowDialog()
        End With

    End Sub

    Private Sub واحدکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles واحدکالاToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        ' Opens the dialog modally, and only while the form's claim on the number holds.
        Form_vahad_kala_a.ShowDialog()
    End Sub


    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged
        ' Same separator formatting as TextBox4, with the same stop on re-entry.
        TextBox28.Text = Format(Val(Replace(TextBox28.Text, ",", "")), "###,###,###,###,###,###")
        TextBox28.SelectionStart = Len(TextBox28.Text)
        ' TextBox28 is kept empty whenever TextBox4 is blank, so it only carries a value alongside
        ' an amount.
        If Trim(TextBox4.Text) = "" Then
            TextBox28.Clear()
        End If
    End Sub

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' Copies cells 6, 3 and 1 of the row into form-level fields before editing begins, so they
        ' keep the values from before the edit.
        val_mojod = DataGridView1.CurrentRow.Cells(6).Value.ToString
        anbar = DataGridView1.CurrentRow.Cells(3).Value.ToString
        kala = DataGridView1.CurrentRow.Cells(1).Value.ToString
    End Sub


    ''' <summary>
    ''' After any hotkey action, sabt1 runs on every key release in TextBox21.
    ''' </summary>
    Private Sub TextBox21_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox21.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        'del(F5)
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        'new(F2)
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F8 Then
            bargasht_sabt()
        End If
        'Print(F6)
        If e.KeyCode = Keys.F6 Then
            print()
        End If

        sabt1()

    End Sub


    Private Sub TextBox7_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyUp
        Dim ma As Double
        Dim ma_bedehi As Double
        ' Runs on every key release. It computes the account's net debit from sanad2 as total
        ' mablag_bad minus total mablag_bas for code TextBox6 and code2 TextBox7.
        ma_bedehi = Val(objDbfunctions.FunQry("SELECT sum(mablag_bad)-sum(mablag_bas) " & _
                                              "FROM sanad2 where code=" & Val(TextBox6.Text) & " and code2=" & Val(TextBox7.Text) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.Int64).ToString)
        'chek vojod dar sandog
        Dim chek_sandog As Double
        Dim chek_bank As Double
        Dim chek_nazde As Double


        ' code_pay is the two codes joined as text and read as one number. For example, "12" and
        ' "345" give 12345.
        chek_sandog = Val(objDbfunctions.FunQry("SELECT sum(mablag) FROM chek_nazde_sandog where code_pay=" & Val(Trim(TextBox6.Text) & Trim(TextBox7.Text)) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.Int64).ToString)
        chek_bank = Val(objDbfunctions.FunQry("SELECT sum(mablag) FROM chek_nazde_bank where code_pay=" & Val(Trim(TextBox6.Text) & Trim(TextBox7.Text)) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.Int64).ToString)

        chek_nazde = chek_sandog + chek_bank

        ' ma adds cheques from both cheque tables to the third table's cheques dated on or after
        ' Form_main.data1.
        ma = chek_nazde + Val(objDbfunctions.FunQry("SELECT sum(mablag) FROM chek_vagozarshode_moshtary where code_pay=" & Val(Trim(TextBox6.Text) & Trim(TextBox7.Text)) & " and salmali='" & codesalmali & "' and  date_chek >='" & RTrim(Form_main.data1) & "'", ClsFunction.DataType.Int64).ToString)

        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet


        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Column order in this SELECT fixes the Item indexes used below: 0 name2, 1 gofl, 3 gimat,
        ' 4 code_bazaryab, 5 mablage_at, 6 mablage_as.
        da.SelectCommand.CommandText = "SELECT name2,gofl,darsad,gimat,code_bazaryab,mablage_at,mablage_as FROM hasab_moein where code1=" & Val(TextBox6.Text) & " and code2=@code2  and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code2", TextBox7.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        If ds.Tables("hasab_moein").Rows.Count > 0 Then
            TextBox8.Text = Trim(ds.Tables("hasab_moein").Rows(0).Item(0).ToString)
            TextBox21.Text = Trim(ds.Tables("hasab_moein").Rows(0).Item(4).ToString)
            ' A gofl of "True" refuses the account and clears TextBox7; the limit checks are then
            ' skipped.
            If Trim(ds.Tables("hasab_moein").Rows(0).Item(1).ToString) = "True" Then
                Pmsgbox.ShowMessage(1, "خریدار فوق دارای قفل فروش بوده و نمی توان فاکتور صادر  کرد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBox7.Clear()
            Else

                ' A limit of zero or less means no limit is checked.
                If Val(ds.Tables("hasab_moein").Rows(0).Item(5).ToString) > 0 Then
                    ' The balance must exceed the limit strictly. With a limit of 5,000,000 a
                    ' balance of exactly 5,000,000 passes.
                    If ma_bedehi > Val(Replace(ds.Tables("hasab_moein").Rows(0).Item(5).ToString, ",", "")) Then
                        Pmsgbox.ShowMessage(1, "مبلغ فاکتور بیشتر از مبلغ اعتباری می باشد و نمی توان فاکتور صادر  کرد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBox7.Clear()
                    End If
                End If

                If Val(ds.Tables("hasab_moein").Rows(0).Item(6).ToString) > 0 Then
                    ' This check uses >=, so cheques totalling exactly the limit are already
                    ' refused.
                    If ma >= Val(Replace(ds.Tables("hasab_moein").Rows(0).Item(6).ToString, ",", "")) Then
                        Pmsgbox.ShowMessage(1, "مبلغ فاکتور بیشتر از مبلغ اسنادی می باشد و نمی توان فاکتور صادر  کرد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBox7.Clear()
                    End If
                End If
            End If

            ' Clearing TextBox7 does not stop this step, so TextBox25 is still set from the
            ' looked-up row. The four fixed labels map to "5" through "8", a blank maps to blank,
            ' and any other value leaves TextBox25 unchanged.
            If Trim(ds.Tables("hasab_moein").Rows(0).Item(3).ToString) = "قيمت اول" Then
                TextBox25.Text = "5"
            ElseIf Trim(ds.Tables("hasab_moein").Rows(0).Item(3).ToString) = "قيمت دوم" Then
                TextBox25.Text = "6"
            ElseIf Trim(ds.Tables("hasab_moein").Rows(0).Item(3).ToString) = "قيمت سوم" Then
                TextBox25.Text = "7"
            ElseIf Trim(ds.Tables("hasab_moein").Rows(0).Item(3).ToString) = "قيمت چهارم" Then
                TextBox25.Text = "8"
            ElseIf Trim(ds.Tables("hasab_moein").Rows(0).Item(3).ToString) = "" Then
                TextBox25.Text = ""
            End If


        Else
            ' With no matching account, the dependent boxes are emptied so no data from an earlier
            ' account remains.
            TextBox8.Text = ""
            TextBox21.Text = ""
            TextBox25.Text = ""
        End If

        ds = Nothing
        'sabt(F4)
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        'del(F5)
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        'new(F2)
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F8 Then
            bargasht_sabt()
        End If
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        ' While CheckBox1 is checked, any change to TextBox8 disables the code boxes and empties
        ' all three. Clearing TextBox8 re-raises this handler once with no further effect.
        If CheckBox1.Checked = True Then
            TextBox6.Enabled = False
            TextBox7.Enabled = False
            TextBox6.Clear()
            TextBox7.Clear()
            TextBox8.Clear()
        End If
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        ' An emptied TextBox22 also empties the percentage and the amount derived from it.
        If Trim(TextBox22.Text) = "" Then
            TextBox23.Clear()
            TextBox24.Clear()

        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' chek_box_chang runs first, and the code boxes are cleared only when the box ends up
        ' checked.
        chek_box_chang()
        If CheckBox1.Checked = True Then
            TextBox6.Clear()
            TextBox7.Clear()
        End If

    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
