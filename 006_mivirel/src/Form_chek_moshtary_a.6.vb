' Copies the picked rows of grids into tables and checks or toggles selections in other grids, all
' through the shared connection Form_voroda.con. Button41_Click first passes several gates:
' chek_sabt5, chek_sand2, the form-level flags flag_sand and sabt_sanad, test_chek4 and a Yes/No
' prompt. It then makes three passes over DataGridView5 and inserts each picked row into
' chek_nazde_sandog, chek_nazde_bank or chek_vagozarshode_moshtary according to cells 10 and 12,
' deleting the row's related sanad2 and chek_bargashty records. chek_sand1 shows how those two
' flags are set, by looking up sanad1 for the picked rows of DataGridView3. Button33_Click uses
' test_chek2 to confirm that every picked DataGridView4 row exists in chek_vagozarshode_moshtary
' before it opens Form_sabt_sanada, and Button32_Click checks or unchecks all of DataGridView4 at
' once.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The gates run in a fixed order, and any failing gate ends the handler. chek_sabt5 comes
    ''' first, and its failure shows the message at the bottom. Next come the flags left by
    ''' chek_sand2, with flag_sand tested before sabt_sanad. Then comes test_chek4, which has no
    ''' Else, so a False result ends the handler silently. Last is the confirmation prompt. No
    ''' database write happens until all of them pass.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        If chek_sabt5() = True Then
            chek_sand2()
            ' flag_sand and sabt_sanad are form-level fields read right after chek_sand2 returns.
            ' In chek_sand1 these same fields start True and can only turn False.
            If flag_sand = False Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی به وسیله کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If sabt_sanad = False Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی قبلا ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If test_chek4() = True Then
                ' i is shared by all three passes below, and each For resets it to 0.
                Dim i As Integer
                ' Any answer other than Yes leaves through the Else, and nothing is written.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای انتخابی حذف شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    ' One adapter and DataSet serve all three max(r) lookups. Each Fill adds a new
                    ' table named after its source table, and the @salmali parameter added here
                    ' stays on the SelectCommand for the two later queries.
                    Dim da As New SqlDataAdapter
                    Dim ds As New DataSet
                    da.SelectCommand = New SqlCommand()
                    da.SelectCommand.Connection = Form_voroda.con
                    ' max(r) is read once, before any insert, so every r below is an offset from
                    ' this snapshot. An aggregate without GROUP BY returns one row even when
                    ' nothing matches, with NULL as its value. NULL gives empty text and Val("")
                    ' is 0, so r then starts at 1.
                    da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_nazde_sandog  where   salmali=@salmali"
                    da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "chek_nazde_sandog")

                    ' This first pass writes to chek_nazde_sandog. Each pass tests cells 10 and 12
                    ' on its own, so a picked row with both cells set is inserted by both the
                    ' second and third passes. Every picked row is inserted by at least one pass.
                    For i = 0 To DataGridView5.Rows.Count - 1
                        ' And binds tighter than Or. The row must be picked and have cells 10 and
                        ' 12 each blank or "0", meaning neither a receiving party nor a bank.
                        If DataGridView5.Rows(i).Cells(7).Value = "true" And (Trim(DataGridView5.Rows(i).Cells(10).Value.ToString) = "" Or Trim(DataGridView5.Rows(i).Cells(10).Value.ToString) = "0") And (Trim(DataGridView5.Rows(i).Cells(12).Value.ToString) = "" Or Trim(DataGridView5.Rows(i).Cells(12).Value.ToString) = "0") Then
                            Dim cmd As New SqlCommand
                            cmd.Connection = Form_voroda.con
                            cmd.CommandText = "insert into chek_nazde_sandog(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,daryaft,sanad_daryaft,code_chek,code_daryaft,name_daryaft)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@daryaft,@sanad_daryaft,@code_chek,@code_daryaft,@name_daryaft)"
                            ' salmali for the new row comes from Form_main.TextBox5.Text, while
                            ' the max(r) lookup and the deletes filter by codesalmali.
                            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)

                            ' r is the snapshot maximum plus the grid index plus one, not a count
                            ' of inserted rows, so unpicked rows leave gaps. For example, with
                            ' max(r) = 40 and rows 0 and 3 matching, they get r = 41 and 44. The
                            ' Else branch is reached only if the lookup returns no row at all.
                            If ds.Tables("chek_nazde_sandog").Rows.Count > 0 Then
                                ' The inner Val turns the text of max(r) into a number, with empty
                                ' text from NULL becoming 0.
                                cmd.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_nazde_sandog").Rows(0).Item(0).ToString) + i + 1))
                            Else
                                cmd.Parameters.AddWithValue("@r", i + 1)
                            End If
                            ' The amount is Val of the cell text, which reads leading digits and
                            ' stops at the first character it cannot parse, so "1500abc" gives
                            ' 1500.
                            cmd.Parameters.AddWithValue("@mablag", Val(DataGridView5.Rows(i).Cells(1).Value.ToString))
                            cmd.Parameters.AddWithValue("@sh_chek", Trim(DataGridView5.Rows(i).Cells(2).Value.ToString))
                            cmd.Parameters.AddWithValue("@date_chek", DataGridView5.Rows(i).Cells(3).Value.ToString)
                            cmd.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView5.Rows(i).Cells(4).Value.ToString))
                            cmd.Parameters.AddWithValue("@sh_jari", Trim(DataGridView5.Rows(i).Cells(5).Value.ToString))
                            cmd.Parameters.AddWithValue("@name_bang", Trim(DataGridView5.Rows(i).Cells(6).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_pay", Trim(DataGridView5.Rows(i).Cells(8).Value.ToString))
                            cmd.Parameters.AddWithValue("@name_pay", Trim(DataGridView5.Rows(i).Cells(9).Value.ToString))
                            cmd.Parameters.AddWithValue("@daryaft", Trim(DataGridView5.Rows(i).Cells(14).Value.ToString))
                            cmd.Parameters.AddWithValue("@sanad_daryaft", Trim(DataGridView5.Rows(i).Cells(15).Value.ToString))
                            ' code_chek is inserted as a number here but bound as text in the
                            ' deletes that follow. For example, cell text "0012" becomes 12 here
                            ' and "12" there.
                            cmd.Parameters.AddWithValue("@code_chek", Val(DataGridView5.Rows(i).Cells(20).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_daryaft", Trim(DataGridView5.Rows(i).Cells(10).Value.ToString))
                            cmd.Parameters.AddWithValue("@name_daryaft", Trim(DataGridView5.Rows(i).Cells(11).Value.ToString))
                            ' Nothing in this handler catches exceptions, so a failing command
                            ' stops the remaining rows and passes. Rows already written stay in
                            ' place.
                            cmd.ExecuteNonQuery()
                            Dim cmd0 As New SqlCommand
                            cmd0.Connection = Form_voroda.con
                            ' Removes the sanad2 rows whose noe_atf equals the literal shown, for
                            ' this code_chek and codesalmali.
                            cmd0.CommandText = " delete from sanad2 where noe_atf='برگشت چک' and  code_chek=@code_chek and salmali=@salmali"
                            cmd0.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView5.Rows(i).Cells(20).Value.ToString)))
                            cmd0.Parameters.AddWithValue("@salmali", codesalmali)
                            cmd0.CommandType = CommandType.Text
                            cmd0.ExecuteNonQuery()
                            cmd0.Connection = Form_voroda.con
                            ' cmd0 is reused with its @code_chek and @salmali parameters still
                            ' attached, so this second delete targets the same code_chek; only the
                            ' command text changes.
                            cmd0.CommandText = " delete from chek_bargashty where code_chek=@code_chek and salmali=@salmali"
                            cmd0.CommandType = CommandType.Text
                            cmd0.ExecuteNonQuery()

                        End If

                    Next
                    ' The second pass sends picked rows whose cell 12 is neither blank nor "0" to
                    ' chek_nazde_bank, numbered from that table's own max(r). Fill puts the result
                    ' in a separate table of the same DataSet, so the first snapshot is untouched.
                    da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_nazde_bank  where   salmali=@salmali"
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "chek_nazde_bank")


                    For i = 0 To DataGridView5.Rows.Count - 1
                        ' Cell 10 is not looked at here, so a row qualifies whatever its cell 10
                        ' holds.
                        If DataGridView5.Rows(i).Cells(7).Value = "true" And Trim(DataGridView5.Rows(i).Cells(12).Value.ToString) <> "" And Trim(DataGridView5.Rows(i).Cells(12).Value.ToString) <> "0" Then
                            Dim cmd As New SqlCommand
                            cmd.Connection = Form_voroda.con
                            ' Rows here also carry code_bank and name_bank from cells 12 and 13
                            ' and sanad_darjaryan from cell 18, but no code_daryaft or
                            ' name_daryaft.
                            cmd.CommandText = "insert into chek_nazde_bank(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,code_bank,name_bank,daryaft,sanad_daryaft,sanad_darjaryan,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_bank,@name_bank,@daryaft,@sanad_daryaft,@sanad_darjaryan,@code_chek)"
                            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            If ds.Tables("chek_nazde_bank").Rows.Count > 0 Then
                                cmd.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_nazde_bank").Rows(0).Item(0).ToString) + i + 1))
                            Else
                                cmd.Parameters.AddWithValue("@r", i + 1)
                            End If
                            cmd.Parameters.AddWithValue("@mablag", Val(DataGridView5.Rows(i).Cells(1).Value.ToString))
                            cmd.Parameters.AddWithValue("@sh_chek", Trim(DataGridView5.Rows(i).Cells(2).Value.ToString))
                            cmd.Parameters.AddWithValue("@date_chek", Trim(DataGridView5.Rows(i).Cells(3).Value.ToString))
                            cmd.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView5.Rows(i).Cells(4).Value.ToString))
                            cmd.Parameters.AddWithValue("@sh_jari", Trim(DataGridView5.Rows(i).Cells(5).Value.ToString))
                            cmd.Parameters.AddWithValue("@name_bang", Trim(DataGridView5.Rows(i).Cells(6).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_pay", Trim(DataGridView5.Rows(i).Cells(8).Value.ToString))
                            cmd.Parameters.AddWithValue("@name_pay", Trim(DataGridView5.Rows(i).Cells(9).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_bank", Trim(DataGridView5.Rows(i).Cells(12).Value.ToString))
                            cmd.Parameters.AddWithValue("@name_bank", Trim(DataGridView5.Rows(i).Cells(13).Value.ToString))
                            cmd.Parameters.AddWithValue("@daryaft", Trim(DataGridView5.Rows(i).Cells(14).Value.ToString))
                            cmd.Parameters.AddWithValue("@sanad_daryaft", Trim(DataGridView5.Rows(i).Cells(15).Value.ToString))
                            cmd.Parameters.AddWithValue("@sanad_darjaryan", Trim(DataGridView5.Rows(i).Cells(18).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_chek", Val(DataGridView5.Rows(i).Cells(20).Value.ToString))
                            cmd.ExecuteNonQuery()
                            ' These are the same two deletes as in the first pass, keyed on the
                            ' numeric value of cell 20.
                            Dim cmd0 As New SqlCommand
                            cmd0.Connection = Form_voroda.con
                            cmd0.CommandText = " delete from sanad2 where noe_atf='برگشت چک' and  code_chek=@code_chek and salmali=@salmali"
                            cmd0.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView5.Rows(i).Cells(20).Value.ToString)))
                            cmd0.Parameters.AddWithValue("@salmali", codesalmali)
                            cmd0.CommandType = CommandType.Text
                            cmd0.ExecuteNonQuery()
                            cmd0.Connection = Form_voroda.con
                            cmd0.CommandText = " delete from chek_bargashty where code_chek=@code_chek and salmali=@salmali"
                            cmd0.CommandType = CommandType.Text
                            cmd0.ExecuteNonQuery()

                        End If


                    Next
                    ' The third pass sends picked rows whose cell 10 is neither blank nor "0" to
                    ' chek_vagozarshode_moshtary. This is the table that test_chek2 searches for
                    ' code_chek values.
                    da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_vagozarshode_moshtary  where   salmali=@salmali"
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "chek_vagozarshode_moshtary")
                    For i = 0 To DataGridView5.Rows.Count - 1
                        If DataGridView5.Rows(i).Cells(7).Value = "true" And Trim(DataGridView5.Rows(i).Cells(10).Value.ToString) <> "" And Trim(DataGridView5.Rows(i).Cells(10).Value.ToString) <> "0" Then
                            Dim cmd As New SqlCommand
                            cmd.Connection = Form_voroda.con
                            ' Rows here add pay and sanad_pay from cells 16 and 17 alongside
                            ' code_daryaft and name_daryaft, and carry no bank columns.
                            cmd.CommandText = "insert into chek_vagozarshode_moshtary(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,code_daryaft,name_daryaft,daryaft,sanad_daryaft,pay,sanad_pay,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_daryaft,@name_daryaft,@daryaft,@sanad_daryaft,@pay,@sanad_pay,@code_chek)"
                            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            If ds.Tables("chek_vagozarshode_moshtary").Rows.Count > 0 Then
                                cmd.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_vagozarshode_moshtary").Rows(0).Item(0).ToString) + i + 1))
                            Else
                                cmd.Parameters.AddWithValue("@r", i + 1)
                            End If
                            cmd.Parameters.AddWithValue("@mablag", Val(DataGridView5.Rows(i).Cells(1).Value.ToString))
                            cmd.Parameters.AddWithValue("@sh_chek", Trim(DataGridView5.Rows(i).Cells(2).Value.ToString))
                            cmd.Parameters.AddWithValue("@date_chek", Trim(DataGridView5.Rows(i).Cells(3).Value.ToString))
                            cmd.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView5.Rows(i).Cells(4).Value.ToString))
                            cmd.Parameters.AddWithValue("@sh_jari", Trim(DataGridView5.Rows(i).Cells(5).Value.ToString))
                            cmd.Parameters.AddWithValue("@name_bang", Trim(DataGridView5.Rows(i).Cells(6).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_pay", Trim(DataGridView5.Rows(i).Cells(8).Value.ToString))
                            cmd.Parameters.AddWithValue("@name_pay", Trim(DataGridView5.Rows(i).Cells(9).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_daryaft", Trim(DataGridView5.Rows(i).Cells(10).Value.ToString))
                            cmd.Parameters.AddWithValue("@name_daryaft", Trim(DataGridView5.Rows(i).Cells(11).Value.ToString))

                            cmd.Parameters.AddWithValue("@daryaft", Trim(DataGridView5.Rows(i).Cells(14).Value.ToString))
                            cmd.Parameters.AddWithValue("@sanad_daryaft", Trim(DataGridView5.Rows(i).Cells(15).Value.ToString))
                            cmd.Parameters.AddWithValue("@pay", Trim(DataGridView5.Rows(i).Cells(16).Value.ToString))
                            cmd.Parameters.AddWithValue("@sanad_pay", Trim(DataGridView5.Rows(i).Cells(17).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_chek", Val(DataGridView5.Rows(i).Cells(20).Value.ToString))
                            cmd.ExecuteNonQuery()

                            Dim cmd0 As New SqlCommand
                            cmd0.Connection = Form_voroda.con
                            cmd0.CommandText = " delete from sanad2 where noe_atf='برگشت چک' and  code_chek=@code_chek and salmali=@salmali"
                            cmd0.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView5.Rows(i).Cells(20).Value.ToString)))
                            cmd0.Parameters.AddWithValue("@salmali", codesalmali)
                            cmd0.CommandType = CommandType.Text
                            cmd0.ExecuteNonQuery()
                            cmd0.Connection = Form_voroda.con
                            cmd0.CommandText = " delete from chek_bargashty where code_chek=@code_chek and salmali=@salmali"
                            cmd0.CommandType = CommandType.Text
                            cmd0.ExecuteNonQuery()

                        End If
                    Next
                    ds = Nothing
                    ' TextBox13 is set to 1 only after all three passes finish; an exception in
                    ' any pass skips this step.
                    TextBox13.Clear()
                    TextBox13.Text = 1
                Else
                    Exit Sub
                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Works only when TextBox14 holds "1" after trimming. Row 0 decides the direction for the
    ''' check cell in column 7: if row 0 is unchecked, every row becomes checked, otherwise every
    ''' row becomes unchecked, so a mixed selection ends in one state. On an empty grid Rows(0)
    ''' throws, the empty Catch absorbs it, and nothing changes.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If Trim(TextBox14.Text) = "1" Then
            Try

                Dim i As Integer
                If DataGridView4.Rows(0).Cells(7).Value = False Then
                    For i = 0 To DataGridView4.Rows.Count - 1
                        DataGridView4.Rows(i).Cells(7).Value = True
                    Next
                Else
                    For i = 0 To DataGridView4.Rows.Count - 1
                        DataGridView4.Rows(i).Cells(7).Value = False
                    Next
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns True unless some checked DataGridView4 row has a code_chek (cell 16) with no match
    ''' in chek_vagozarshode_moshtary for codesalmali. It shows the error itself and stops at the
    ''' first missing row. An empty grid, or one with no checked row, returns True.
    ''' </summary>
    Private Function test_chek2() As Boolean
        Dim i As Integer
        Dim flag1 As Boolean = True

        If DataGridView4.Rows.Count > 0 Then
            For i = 0 To DataGridView4.Rows.Count - 1
                Dim dtm As New DataTable
                If DataGridView4.Rows(i).Cells(7).Value = True Then
                    ' The query text is built by concatenation, with codesalmali inside quotes and
                    ' code_chek as Val of cell 16. So "12" gives code_chek=12, and an empty cell
                    ' gives code_chek=0.
                    dtm = CType(objDbfunctions.FunQry("select (code_chek) from chek_vagozarshode_moshtary where   salmali='" & codesalmali & "' and code_chek=" & Val(DataGridView4.Rows(i).Cells(16).Value.ToString) & "", ClsFunction.DataType.DataTable), DataTable)
                    If dtm.Rows.Count < 1 Then
                        flag1 = False
                        Pmsgbox.ShowMessage(1, "از چکهای فوق نزد چکهای واگذار شده موجود نمی باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit For
                    End If

                End If
            Next
        End If
        Return flag1
    End Function
    ''' <summary>
    ''' Form_sabt_sanada opens only after chek_sabt3 succeeds and test_chek2 finds every checked
    ''' row. When test_chek2 fails it has already shown its own message, so no Else is needed for
    ''' that case.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If chek_sabt3() = True Then
            If test_chek2() = True Then
                ' TextBox13 is set before ShowDialog, so the value 6 is in place for the whole
                ' time the modal dialog is open.
                TextBox13.Text = 6
                Form_sabt_sanada.ShowDialog()
            End If

        Else
            Pmsgbox.ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Sets flag_sand and sabt_sanad from sanad1 for the checked DataGridView3 rows that have a
    ''' value in cell 18. Both start True and can only turn False, so a flag tripped by any row
    ''' stays False for the caller. For example, one row with falag 0 and sabt True plus another
    ''' with falag 1 leave both flags False.
    ''' </summary>
    Private Sub chek_sand1()
        sabt_sanad = True
        flag_sand = True
        For i As Integer = 0 To DataGridView3.RowCount - 1
            ' A new adapter and DataSet for each row make Rows(0) below the result for this row
            ' only.
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand()
            da.SelectCommand.Connection = Form_voroda.con
            If DataGridView3.Rows(i).Cells(7).Value = True And Trim(DataGridView3.Rows(i).Cells(18).Value.ToString) <> "" Then
                ' Column 0 is sabt and column 1 is falag, which matches the Item indexes read
                ' below.
                da.SelectCommand.CommandText = "SELECT sabt,falag FROM sanad1 where code_s=@code_s and   salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView3.Rows(i).Cells(18).Value.ToString))
                da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad1")


                ' A missing sanad1 row makes Rows(0) throw, and the empty Catch skips that row
                ' without changing either flag. Because of the ElseIf, a row whose falag is 1
                ' never has its sabt tested. falag is read through Val, so empty text counts as 0.
                Try
                    If Val(ds.Tables("sanad1").Rows(0).Item(1).ToString) = 1 Then
                        flag_sand = False
                    ElseIf ds.Tables("sanad1").Rows(0).Item(0) = True Then
                        sabt_sanad = False
                    End If
                Catch ex As Exception
                End Try

            End If
            ds = Nothing
        Next
    End Sub

End Class
