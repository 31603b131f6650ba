' Adds rows to sanad2 for the record selected in DataGridView2, using values from the open
' Form_daryaft_a, and then writes that record's number into daryaft1. sabt6 first runs five reads
' through one adapter whose command and parameters are reused. The reads give the highest existing
' r, the sanad1 date, the sabt_asnad row, the daryaft2 mab_chek amounts and a pish_farz code.
' Inserts happen only when the sanad1 date equals Form_daryaft_a.TextBox2. All writes run in one
' transaction on the shared connection Form_voroda.con. A flag in sabt_asnad chooses between a
' fixed set of lines built from form totals and a layout with one line per positive mab_chek
' amount.
Imports Janus.Windows.GridEX
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar
Imports calriro.Fensaro

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing when DataGridView2 has no rows. Otherwise it takes the record number from cell
    ''' 0 of the current row, so a current row must exist. Its only outputs are database writes and
    ''' Form_daryaft_a.TextBox10.
    ''' </summary>
    Private Sub sabt6()
        If DataGridView2.Rows.Count > 0 Then

            ' One adapter and one DataSet serve all five reads. Each Fill puts its result in a
            ' separate named table, so later code reads every result by table name.
            Dim da As New SqlDataAdapter

            Dim dsa As New DataSet

            da.SelectCommand = New SqlCommand

            da.SelectCommand.Connection = Form_voroda.con

            ' These three parameters are added once and stay on the command for every query below.
            ' SQL Server ignores parameters a query text does not use, so the sabt_asnad and
            ' pish_farz reads work with them attached.
            da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString()))
            da.SelectCommand.Parameters.AddWithValue("@salmali", [codesalmali])
            da.SelectCommand.Parameters.AddWithValue("@code_d", Form_daryaft_a.TextBox1.Text)

            ' MAX(r) returns one row even when the record has no lines yet, and in that case the
            ' value is NULL. ToString then gives an empty string and Val turns it into 0, so new
            ' lines start at r = 1.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2 " &
                " where code_s=@code_s" & _
                 " and  salmali=@salmali"

            da.SelectCommand.CommandType = CommandType.Text

            da.Fill(dsa, "sanad2")

            ' Only the date in the first returned row is compared below, so this query must return
            ' at least one row.
            da.SelectCommand.CommandText = "SELECT date FROM  sanad1 " &
               " where code_s=@code_s" & _
                " and  salmali=@salmali"

            da.SelectCommand.CommandType = CommandType.Text

            da.Fill(dsa, "sanad1")

            ' All rows are loaded, but only column 3 of the first row is read. It acts as a
            ' Boolean that selects the posting layout.
            da.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "

            da.SelectCommand.CommandType = CommandType.Text

            da.Fill(dsa, "sabt_asnad")

            ' Returns one row per mab_chek value for the code in Form_daryaft_a.TextBox1. The
            ' second layout posts one line on each side for every positive value.
            da.SelectCommand.CommandText = "SELECT mab_chek FROM daryaft2 " &
               "where code_d=@code_d" & _
            " and  salmali=@salmali"

            da.SelectCommand.CommandType = CommandType.Text

            da.Fill(dsa, "daryaft2")

            ' The code2 from the pish_farz row with r = 2 is appended to the fixed prefix "104" to
            ' build the account code of the 104 lines.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz " & _
                 " where r=2  and   salmali=@salmali"

            da.SelectCommand.CommandType = CommandType.Text

            da.Fill(dsa, "pish_farz1")

            ' Both sides are trimmed before the dates are compared as text. Dates that look the
            ' same but are formatted differently will not match, and then the error branch below
            ' runs.
            If Trim(dsa.Tables("sanad1").Rows(0).Item(0)) = Trim(Form_daryaft_a.TextBox2.Text) Then
                ' The transaction is opened on the shared connection. Every command that runs on
                ' it must have Transaction set to tr, or ExecuteNonQuery throws.
                Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
                Try


                ' The True branch uses fixed offsets of +1, +2 and +3 from the highest r. A line
                ' that is skipped leaves its number unused.
                If dsa.Tables("sabt_asnad").Rows(0).Item(3) = True Then


                    ' The first line uses the amount in TextBox12 and is written only when that
                    ' box is not blank. Its code_hasab joins TextBox11 and TextBox8 with no
                    ' separator, for example "110" & "05" gives "11005".
                    If Trim(Form_daryaft_a.TextBox12.Text) <> "" Then
                        Dim cmd1 As New SqlCommand
                        cmd1.Connection = Form_voroda.con
                        cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)" _
                                    & "values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' If the highest r is 7, this line gets r = 8, the TextBox5 line gets 9
                        ' and the TextBox4 line gets 10.
                        cmd1.Parameters.AddWithValue("@r", Val(dsa.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                        cmd1.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox11.Text) & Trim(Form_daryaft_a.TextBox8.Text)))
                        cmd1.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox11.Text))
                        cmd1.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox8.Text))
                        cmd1.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)

                        ' Thousands separators are removed, but the amount is passed as a string.
                        ' The server converts it to the column type, so non-numeric text fails and
                        ' causes a rollback.
                        cmd1.Parameters.AddWithValue("@mablag_bad", Trim(Replace(Form_daryaft_a.TextBox12.Text, ",", "")))

                        cmd1.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd1.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                        cmd1.Parameters.AddWithValue("@noe_atf", "دریافت")
                        ' All inserts and the final update share one transaction. If a later
                        ' insert fails, the lines already written are rolled back.
                        cmd1.Transaction = tr
                        cmd1.ExecuteNonQuery()
                    End If


                    Dim cmd As New SqlCommand
                    ' Val reads the text after the commas are removed, so "1,500" becomes 1500 and
                    ' passes the test. Blank or zero text skips the 104 line.
                    If Val(Replace(Form_daryaft_a.TextBox5.Text, ",", "")) > 0 Then
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)" _
                                    & "values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' Trim here wraps a number, so the sum is computed from its string form
                        ' through VB conversion. The result is the highest r plus 2.
                        cmd.Parameters.AddWithValue("@r", Trim(Val(dsa.Tables("sanad2").Rows(0).Item(0).ToString)) + 2)
                        cmd.Parameters.AddWithValue("@code_hasab", "104" & Trim(dsa.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmd.Parameters.AddWithValue("@code", 104)
                        cmd.Parameters.AddWithValue("@code2", Trim(dsa.Tables("pish_farz1").Rows(0).Item(0).ToString))

                        cmd.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)

                        cmd.Parameters.AddWithValue("@mablag_bad", Trim(Replace(Form_daryaft_a.TextBox5.Text, ",", "")))
                        cmd.Transaction = tr

                        cmd.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                        cmd.Parameters.AddWithValue("@noe_atf", "دریافت")
                        cmd.ExecuteNonQuery()
                    End If


                    ' The line with the TextBox4 amount on the mab_chek... (see next)
                    Dim cmd2 As New SqlCommand
                    cmd2.Connection = Form_voroda.con
                    cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)" _
                                & "values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd2.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    ' With the highest r at 7 this line gets r = 10, whatever happened to the two
                    ' conditional lines before it.
                    cmd2.Parameters.AddWithValue("@r", Val(dsa.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                    cmd2.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox9.Text) & Trim(Form_daryaft_a.TextBox7.Text)))
                    cmd2.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox9.Text))
                    cmd2.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox7.Text))
                    cmd2.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)
                    cmd2.Parameters.AddWithValue("@mablag_bad", 0)

                    ' This value goes in mablag_bas, while the lines above put their amounts in
                    ' mablag_bad with 0 in the other column.
                    cmd2.Parameters.AddWithValue("@mablag_bas", Trim(Replace(Form_daryaft_a.TextBox4.Text, ",", "")))
                    cmd2.Transaction = tr


                    cmd2.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                    cmd2.Parameters.AddWithValue("@noe_atf", "دریافت")
                    cmd2.ExecuteNonQuery()


                Else

                    ' The False branch first writes the same TextBox12 line at r = highest + 1.
                    ' Here the amount is passed through Val, so text that is not a number becomes
                    ' 0 and does not throw.
                    If Trim(Form_daryaft_a.TextBox12.Text) <> "" Then

                        Dim cmd1 As New SqlCommand
                        cmd1.Connection = Form_voroda.con
                        cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)" _
                                    & "values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd1.Parameters.AddWithValue("@r", Val(dsa.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                        cmd1.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox11.Text) & Trim(Form_daryaft_a.TextBox8.Text)))
                        cmd1.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox11.Text))
                        cmd1.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox8.Text))
                        cmd1.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)

                        cmd1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_daryaft_a.TextBox12.Text, ",", "")))
                        cmd1.Transaction = tr

                        cmd1.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd1.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                        cmd1.Parameters.AddWithValue("@noe_atf", "دریافت")
                        cmd1.ExecuteNonQuery()
                    End If

                    ' d and i are declared outside the loops because their values after the loops
                    ' are reused to number the lines that follow.
                    Dim d As Integer = 0
                    Dim i As Integer = 0
                    ' Row i of daryaft2 is given r = highest + 2 + i, and rows whose mab_chek is
                    ' not above 0 are skipped without being renumbered. With a highest r of 7 and
                    ' two rows, this gives r = 9 and 10.
                    For i = 0 To dsa.Tables("daryaft2").Rows.Count - 1
                        Dim cmd As New SqlCommand
                        If Val(dsa.Tables("daryaft2").Rows(i).Item(0).ToString) > 0 Then
                            cmd.Connection = Form_voroda.con
                            cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)" _
                                        & "values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' The number comes from the loop index and not from a count of rows
                            ' written, so a skipped row leaves its r unused.
                            cmd.Parameters.AddWithValue("@r", Val(dsa.Tables("sanad2").Rows(0).Item(0).ToString) + 2 + i)
                            cmd.Parameters.AddWithValue("@code_hasab", "104" & Trim(dsa.Tables("pish_farz1").Rows(0).Item(0).ToString))
                            cmd.Parameters.AddWithValue("@code", 104)
                            cmd.Parameters.AddWithValue("@code2", Trim(dsa.Tables("pish_farz1").Rows(0).Item(0).ToString))

                            cmd.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)


                            cmd.Parameters.AddWithValue("@mablag_bad", Val(dsa.Tables("daryaft2").Rows(i).Item(0).ToString))
                            cmd.Transaction = tr

                            cmd.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                            cmd.Parameters.AddWithValue("@noe_atf", "دریافت")

                            cmd.ExecuteNonQuery()
                        End If
                    Next
                    ' After the loop finishes, i equals the row count of daryaft2, or 0 when there
                    ' are no rows. With two rows and a highest r of 7, the TextBox12 line on the
                    ' mablag_bas side gets r = 7 + 3 + 2 = 12.
                    If Trim(Form_daryaft_a.TextBox12.Text) <> "" Then

                        Dim cmd2 As New SqlCommand
                        cmd2.Connection = Form_voroda.con
                        cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)" _
                                    & "values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd2.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' This relies on the value of i left by the loop above, so reordering
                        ' these blocks or reusing i would change the numbering.
                        cmd2.Parameters.AddWithValue("@r", Val(dsa.Tables("sanad2").Rows(0).Item(0).ToString) + 3 + i)
                        cmd2.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox9.Text) & Trim(Form_daryaft_a.TextBox7.Text)))
                        cmd2.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox9.Text))
                        cmd2.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox7.Text))

                        cmd2.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)

                        cmd2.Parameters.AddWithValue("@mablag_bad", 0)

                        ' This is the same TextBox12 amount as the first line, now in mablag_bas
                        ' with account TextBox9 & TextBox7.
                        cmd2.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_daryaft_a.TextBox12.Text, ",", "")))
                        cmd2.Transaction = tr

                        cmd2.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                        cmd2.Parameters.AddWithValue("@noe_atf", "دریافت")
                        cmd2.ExecuteNonQuery()
                    End If


                    ' One mablag_bas line is written for each positive mab_chek, mirroring the
                    ' loop above under account TextBox9 & TextBox7.
                    For d = 0 To dsa.Tables("daryaft2").Rows.Count - 1
                        Dim cmd As New SqlCommand
                        If Val(dsa.Tables("daryaft2").Rows(d).Item(0).ToString) > 0 Then
                            cmd.Connection = Form_voroda.con
                            cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)" _
                                        & "values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' r = highest + 4 + i + d. With a highest r of 7 and two rows (i = 2),
                            ' d = 0 and d = 1 give r = 13 and 14.
                            cmd.Parameters.AddWithValue("@r", Val(dsa.Tables("sanad2").Rows(0).Item(0).ToString) + 4 + i + d)
                            cmd.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox9.Text) & Trim(Form_daryaft_a.TextBox7.Text)))
                            cmd.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox9.Text))
                            cmd.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox7.Text))
                            cmd.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)
                            cmd.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd.Parameters.AddWithValue("@mablag_bas", Val(dsa.Tables("daryaft2").Rows(d).Item(0).ToString))
                            cmd.Transaction = tr
                            cmd.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                            cmd.Parameters.AddWithValue("@noe_atf", "دریافت")
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If

                ' This runs in both branches, after all sanad2 inserts and inside the same
                ' transaction. The daryaft1 row is therefore marked only when all of its lines
                ' were written.
                Dim cmd5 As New SqlCommand
                cmd5.Connection = Form_voroda.con
                cmd5.CommandText = " update daryaft1 set sanad=@sanad" _
                       & " where code_d=@code_d" & _
                             " and salmali=@salmali"

                cmd5.CommandType = CommandType.Text
                cmd5.Transaction = tr
                ' The document number is stored as the untrimmed text of cell 0. The label copied
                ' to TextBox10 later is the trimmed text.
                cmd5.Parameters.AddWithValue("@sanad", DataGridView2.CurrentRow.Cells(0).Value.ToString)
                cmd5.Parameters.AddWithValue("@code_d", Trim(Form_daryaft_a.TextBox1.Text))
                ' The filter uses [codesalmali], as the reads did. The inserted lines take salmali
                ' from Form_main.TextBox5 instead.
                cmd5.Parameters.AddWithValue("@salmali", [codesalmali])
                cmd5.ExecuteNonQuery()
                ' Commit makes every insert and the update visible together. Nothing is written if
                ' any earlier step threw.
                tr.Commit()
                Catch ex As Exception
                    ' Any exception from an insert, a conversion or a missing row inside the Try
                    ' undoes every statement on tr. The sub then shows the message and exits
                    ' before TextBox10 is changed.
                    tr.Rollback()
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' This is reached only after a successful commit, and it shows the posted record
                ' number on Form_daryaft_a.
                Form_daryaft_a.TextBox10.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Else
                ' Reached when the dates differ. No transaction is opened and nothing is written.
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ' Releases the local DataSet reference. The adapter and commands are not explicitly
            ' disposed.
            dsa = Nothing

        End If
    End Sub
End Class
