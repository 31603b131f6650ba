' Maintains the records that sanad1 holds for one code_s within the current salmali, together with
' their sanad2 line rows edited in DataGridView1. Every query runs on the shared Form_voroda.con
' connection and is filtered by codesalmali. Posting runs sabt_sanad, then sabt1 (writes the
' sanad1 row), then del_k (drops empty lines and orphaned sanad1 rows), then data_show2.
' bargasht_sabt clears the sabt flag again, and del removes a record outright. The check boxes act
' as state flags: CheckBox1 feeds the taraz column, CheckBox2 the sabt column, and CheckBox3
' blocks reverting. A karbar value of 1 blocks every write path.
Imports System.Data.SqlClient
Partial Public Class Form_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletion proceeds only when karbar is not 1 and CheckBox2 is unchecked, so a record showing
    ''' as sabt cannot be deleted from here.
    ''' </summary>
    Private Sub del()
        If karbar = 1 Then
            Pmsgbox.ShowMessage(1, " سند شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If CheckBox2.Checked <> True Then
            Dim da As SqlDataAdapter = New SqlDataAdapter()
            Dim dst As DataSet = New DataSet()
            da.SelectCommand = New SqlCommand()
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT * FROM  sanad1  where code_s=@code_s and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.Fill(dst, "sanad555")


            ' An empty result means there is no sanad1 row for this code_s in the current salmali,
            ' which leads to the "not present" message further down instead of a delete.
            If dst.Tables("sanad555").Rows.Count > 0 Then
                ' When atf() returns True, the record is kept and the user gets an error message
                ' before any confirmation is asked.
                If atf() = True Then
                    Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " دارای عطف می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                If Pmsgbox.ShowMessage(1, "آیا می خواهید سند شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As New SqlCommand()
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " delete from sanad1 where code_s=@code_s and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@code_s", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd.ExecuteNonQuery()

                    ' The same command object is reused, so the @code_s and @salmali parameters
                    ' added above stay attached and apply to this second statement unchanged.
                    cmd.CommandText = " delete from sanad2 where code_s=@code_s and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()

                    ' After both deletes, ne() clears every field and the grid so the form no
                    ' longer shows the removed record.
                    ne()
                End If

            Else
                Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            dst = Nothing
        Else
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", " پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Filters keystrokes in the code_s box so it only ever receives digits and Backspace.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not (e.KeyChar = Chr(Keys.Back)) Then      ' '  allow  only   number  
            ' Assigning Nothing turns the key into Chr(0), which the TextBox ignores, so the
            ' character is swallowed.
            e.KeyChar = Nothing
        End If
        ' When the whole text is selected and a digit is typed, the box is emptied first, so
        ' typing starts a new number. An empty box also satisfies this test, because both sides
        ' trim to "", and clearing it then has no effect.
        If (Trim(TextBox1.SelectedText) = Trim(TextBox1.Text)) And IsNumeric(e.KeyChar) Then
            TextBox1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Cleans up after posting: removes line rows that carry no amount or no account code, then
    ''' removes sanad1 rows left without any line rows.
    ''' </summary>
    Private Sub del_k()
        Dim cmd As New SqlCommand()
        cmd.Connection = Form_voroda.con
        ' code_s must equal both TextBox6 and TextBox1 after trimming, so nothing is deleted
        ' unless the two boxes hold the same number. A line goes when both amounts are zero, or
        ' when code_hasab is 0 or null.
        cmd.CommandText = " delete from  sanad2  where code_s=@code_s2 and code_s=@code_s and ((mablag_bad=0 and mablag_bas=0) or (code_hasab=0 or code_hasab is null )) and salmali=@salmali"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code_s2", Trim(TextBox6.Text))
        cmd.Parameters.AddWithValue("@code_s", Trim(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", codesalmali)
        cmd.ExecuteNonQuery()

        ' This second delete covers the whole salmali, not just the current code_s: any sanad1 row
        ' whose code_s has no sanad2 row in that salmali is removed.
        cmd.CommandText = " delete from  sanad1 where code_s not in (select  code_s from sanad2 where  salmali='" & codesalmali & "') and salmali='" & codesalmali & "'"
        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Returns the next free code_s for the salmali. For example, a highest existing code_s of 41
    ''' returns 42.
    ''' </summary>
    Private Function code_max() As Integer
        Dim da As SqlDataAdapter = New SqlDataAdapter()
        Dim dst As DataSet = New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT max(code_s) as [max] FROM  sanad1  where salmali='" & codesalmali & "'"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dst, "sanad1")
        ' MAX over zero rows still returns one row holding NULL, so Rows(0) always exists here,
        ' and the NULL case means the salmali has no records yet and numbering starts at 1.
        If Not (IsDBNull(dst.Tables("sanad1").Rows(0).Item(0))) Then
            code_max = dst.Tables("sanad1").Rows(0).Item(0) + 1
        Else
            code_max = 1
        End If
        dst = Nothing
    End Function
    ''' <summary>
    ''' Returns the lowest code_s in the salmali, or 1 when the salmali has no sanad1 rows, because
    ''' MIN then yields a single NULL row.
    ''' </summary>
    Private Function code_min() As Integer
        Dim da As SqlDataAdapter = New SqlDataAdapter()
        Dim dst As DataSet = New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT min(code_s) as [min] FROM  sanad1  where salmali='" & codesalmali & "'"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dst, "sanad1")
        If Not (IsDBNull(dst.Tables("sanad1").Rows(0).Item(0))) Then
            code_min = dst.Tables("sanad1").Rows(0).Item(0)
        Else
            code_min = 1
        End If
        dst = Nothing
    End Function
    ''' <summary>
    ''' Resets the form for a new entry: clears the text fields, the grid and the three flag boxes,
    ''' then puts focus on TextBox2, which is refilled from Form_main.data1.
    ''' </summary>
    Private Sub ne()

        TextBox1.Text = ""
        TextBox2.Text = RTrim(Form_main.data1)
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox11.Text = ""


        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""

        ' Rows.Clear throws when the grid is data-bound, and that exception is ignored here. The
        ' DataSource = Nothing line below then unbinds the grid in that case.
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        Me.ActiveControl = TextBox2
        TextBox2.SelectAll()
        ' TextBox2 is made editable again, and left selected, so the user can overwrite the value
        ' just loaded.
        TextBox2.ReadOnly = False
        copy = -1

        DataGridView1.DataSource = Nothing

    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ne()
    End Sub


    ''' <summary>
    ''' Reformats the amount with thousands separators on every change. For example, typing 1234567
    ''' shows "1,234,567". A zero value formats to an empty string. Writing Text back raises
    ''' TextChanged once more, but the already formatted text formats to itself, so the cycle stops.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###")
        ' Rewriting Text moves the caret to the start, so it is put back at the end to keep typing
        ' in place.
        TextBox5.SelectionStart = Len(TextBox5.Text)
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        TextBox11.Text = Format(Val(Replace(TextBox11.Text, ",", "")), "###,###,###,###,###,###")
        TextBox11.SelectionStart = Len(TextBox11.Text)
        ' Val stops at the first comma, so "1,250" reads as 1. The test therefore only tells zero
        ' from non-zero, which is all it needs. CheckBox1 is set only when the difference box is
        ' empty or zero and both TextBox5 and TextBox4 are non-zero.
        If Val(TextBox11.Text) = 0 And Val(TextBox5.Text) <> 0 And Val(TextBox4.Text) <> 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' Posts the record after several gates: karbar not 1, at least one grid row, not already
    ''' flagged in CheckBox2, chek_date() True, and CheckBox1 checked. The user must then confirm.
    ''' </summary>
    Private Sub sabt_sanad()
        Try
            ' EndEdit commits a cell that is still in edit mode, so the value the user is typing
            ' is not left out of what follows.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If karbar = 1 Then
            Pmsgbox.ShowMessage(1, " سند شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If DataGridView1.Rows.Count > 0 Then
            If CheckBox2.Checked <> True Then
                If chek_date() = True Then
                    If CheckBox1.Checked = True Then
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید سند شماره " & TextBox1.Text & " ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                            ' CheckBox2 is set before sabt1 runs, so sabt1 writes sabt as True and
                            ' rethrows its own errors to the catch below.
                            CheckBox2.Checked = True
                            Try
                                sabt1()
                            Catch ex As Exception
                                ' On failure the flag is unset again, so the form does not show a
                                ' record as posted when its write did not succeed.
                                CheckBox2.Checked = False
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End Try
                            ' Cleanup and reload happen only after sabt1 has succeeded.
                            del_k()
                            data_show2()
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " تراز نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reverses posting by writing sabt back as False. It is refused when karbar is 1, when
    ''' CheckBox3 is checked, or when the record is not flagged in CheckBox2.
    ''' </summary>
    Private Sub bargasht_sabt()
        If karbar = 1 Then
            Pmsgbox.ShowMessage(1, " سند شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If CheckBox3.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت قطعی شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If CheckBox2.Checked = True Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید سند شماره  " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                CheckBox2.Checked = False
                Dim cmd As New SqlCommand()
                cmd.Connection = Form_voroda.con
                ' Only the taraz and sabt flags change. The amounts and the line rows in sanad2
                ' stay as they are.
                cmd.CommandText = " update sanad1 set taraz=@taraz,sabt=@sabt where code_s=@code_s and salmali=@salmali"
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@code_s", TextBox1.Text)
                cmd.Parameters.AddWithValue("@salmali", codesalmali)

                ' Trim turns the Boolean into the text "True" or "False". SQL Server converts
                ' those strings to bit values 1 and 0.
                cmd.Parameters.AddWithValue("@taraz", Trim(CheckBox1.Checked))
                cmd.Parameters.AddWithValue("@sabt", Trim(CheckBox2.Checked))

                cmd.ExecuteNonQuery()

                ' Grid columns 1 to 4 become editable again, so the lines can be changed once the
                ' record is no longer posted.
                DataGridView1.Columns(1).ReadOnly = False
                DataGridView1.Columns(2).ReadOnly = False
                DataGridView1.Columns(3).ReadOnly = False
                DataGridView1.Columns(4).ReadOnly = False


            End If

        Else
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub



    ''' <summary>
    ''' Handles Enter navigation in the grid, shows the account code of the current row split into
    ''' TextBox7 and TextBox8, and calls insert2 when the cursor sits on column 4 of a row that has
    ''' an amount.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If DataGridView1.Rows.Count > 0 Then

                If e.KeyCode = Keys.Enter Then
                    ' Restores the selection colour that code_hasab sets to white when it rejects
                    ' an account code.
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' The test ColumnIndex + 1 < 5 keeps movement within columns 1 to 4, so column
                    ' 4 is the last cell reached by Enter.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 5 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' With i = 1 and a row other than the first, the cursor goes to the row above,
                    ' one column to the right. From column 4 it instead returns to column 1 of the
                    ' current row.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 5 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 5 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)

                    End If

                    ' A j value of -1 or more is set by code_hasab when it rejects a code. The
                    ' cursor returns to column 1 of that row, and j is reset to -1 so this happens
                    ' only once.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(1)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If


                End If

                If e.KeyCode = Keys.End Then

                End If
                ' Any key press on a non-empty grid sets i to -5, so neither i = 0 nor i = 1
                ' branch runs again until i is set back.
                i = -5


            End If
            If DataGridView1.CurrentCell.Selected = True Then
                If Not IsDBNull(DataGridView1.CurrentRow.Cells(1).Value) Then
                    TextBox7.Clear()
                    TextBox8.Clear()
                    ' The account code is split like in sabt2. For example, "101025" gives "101"
                    ' in TextBox7 and "025" in TextBox8.
                    TextBox7.Text = Mid(Trim(DataGridView1.CurrentRow.Cells(1).Value), 1, 3)
                    TextBox8.Text = Mid(Trim(DataGridView1.CurrentRow.Cells(1).Value), 4)
                Else
                    TextBox7.Text = ""
                    TextBox8.Text = ""

                End If
            Else
                TextBox7.Text = ""
                TextBox8.Text = ""

            End If
        Catch ex As Exception

        End Try
        Try
            ' If either amount cell holds Nothing, ToString throws and the catch below skips
            ' insert2 for that key press.
            If DataGridView1.CurrentCell.ColumnIndex = 4 And ((Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> 0) Or (Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> 0)) Then
                insert2()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes the sanad1 fields from the form. The taraz value comes from the database totals of
    ''' sanad2, not from CheckBox1.
    ''' </summary>
    Private Sub sabt1()
        Try
            Dim i As Integer
            ' The update runs only when TextBox1 and TextBox6 hold the same number. Otherwise
            ' sabt1 does nothing.
            If Trim(TextBox1.Text) = Trim(TextBox6.Text) Then
                Dim cmd As New SqlCommand()
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update sanad1 set date=@date,sharh=@sharh,taraz=@taraz,sabt=@sabt,bad=@bad,bas=@bas,ekhtlaf=@ekhtlaf where code_s=@code_s and salmali=@salmali"
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@code_s", TextBox1.Text)
                cmd.Parameters.AddWithValue("@salmali", codesalmali)
                cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                cmd.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                ' Debit total minus credit total of this record's lines. For example, 500 - 500 =
                ' 0, which stores taraz as True.
                i = Val(objDbfunctions.FunQry("SELECT sum(mablag_bad)-sum(mablag_bas)    FROM  sanad2  where salmali='" & codesalmali & "' and code_s=" & Val(TextBox1.Text) & "", ClsFunction.DataType.Int32).ToString)
                If i = 0 Then
                    cmd.Parameters.AddWithValue("@taraz", True)
                Else
                    cmd.Parameters.AddWithValue("@taraz", False)
                End If
                cmd.Parameters.AddWithValue("@sabt", Trim(CheckBox2.Checked))
                ' Commas are stripped before Val here, so "1,250,000" is stored as 1250000 rather
                ' than 1.
                cmd.Parameters.AddWithValue("@bad", Val(Replace(TextBox5.Text, ",", "")))
                cmd.Parameters.AddWithValue("@bas", Val(Replace(TextBox4.Text, ",", "")))
                cmd.Parameters.AddWithValue("@ekhtlaf", Val(Replace(TextBox11.Text, ",", "")))
                cmd.ExecuteNonQuery()

            End If
        Catch x As Exception
            ' Only posting (sabt_sanad) runs this with CheckBox2 checked; it is told of the failure.
            If CheckBox2.Checked Then Throw
        End Try
    End Sub
    ''' <summary>
    ''' Updates the sanad2 line for the current grid row, matched by code_s, salmali and the r value
    ''' held in cell 0.
    ''' </summary>
    Private Sub sabt2()
        Dim cmd As New SqlCommand()
        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update sanad2 set code_hasab=@code_hasab,code=@code,code2=@code2,sharh_artical=@sharh_artical,mablag_bad=@mablag_bad,mablag_bas=@mablag_bas " & _
                " where code_s=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "' and r=" & Val(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & ""
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code_hasab", Val(DataGridView1.CurrentRow.Cells(1).Value.ToString))
        ' The first three characters of the account code become code and the rest become code2.
        ' For example, "101025" gives code 101 and code2 25, since Val drops the leading zero,
        ' while code_hasab keeps 101025.
        cmd.Parameters.AddWithValue("@code", Val(Trim(Mid(DataGridView1.CurrentRow.Cells(1).Value.ToString, 1, 3))))
        cmd.Parameters.AddWithValue("@code2", Val(Trim(Mid(DataGridView1.CurrentRow.Cells(1).Value.ToString, 4))))
        cmd.Parameters.AddWithValue("@sharh_artical", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
        cmd.Parameters.AddWithValue("@mablag_bad", Val(DataGridView1.CurrentRow.Cells(3).Value.ToString))
        cmd.Parameters.AddWithValue("@mablag_bas", Val(DataGridView1.CurrentRow.Cells(4).Value.ToString))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Checks the account code in the current row's cell 1 against all hasab_moein rows of the
    ''' salmali and returns True when one matches.
    ''' </summary>
    Private Function code_hasab() As Boolean
        Dim cod As Integer = 0
        Dim dad As SqlDataAdapter = New SqlDataAdapter()
        Dim dstd As DataSet = New DataSet()
        Dim r As Integer
        Dim i As Integer
        dad.SelectCommand = New SqlCommand()
        dad.SelectCommand.Connection = Form_voroda.con
        dad.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali='" & codesalmali & "')"
        dad.SelectCommand.CommandType = CommandType.Text
        dad.Fill(dstd, "hasab_moein")

        For r = 0 To dstd.Tables("hasab_moein").Rows.Count - 1
            ' A row matches when its first two columns, trimmed and joined, equal the cell text.
            ' For example, "101" and "025" match "101025". The loop visits every row even after a
            ' match.
            If Trim(Trim(dstd.Tables("hasab_moein").Rows(r).Item(0).ToString) & Trim(dstd.Tables("hasab_moein").Rows(r).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                cod = 1
                i = r
            End If
        Next

        If cod = 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            ' On a miss the cell is reset to 0, and j keeps the row index so the next Enter in
            ' DataGridView1_KeyUp brings the cursor back to column 1 of this row.
            DataGridView1.CurrentRow.Cells(1).Value = 0
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            DataGridView1.CurrentCell.Selected = True
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""
            code_hasab = False
        Else
            code_hasab = True
        End If

        dstd = Nothing

    End Function

End Class
