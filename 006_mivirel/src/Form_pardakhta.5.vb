' Saves a payment header and its check rows to SQL Server through the shared connection
' Form_voroda.con, and keeps the on-screen totals current. The text boxes supply the header and
' the two grids supply the check rows. Saves are guarded by TextBox1 (the code being edited)
' matching TextBox22, which the TextBox13 and CheckBox handlers fill with a new code from max_code
' before insert runs. Every query except the inserts filters by modPublic.codesalmali, and sum_k
' re-reads the sums after DataGridView2 cells change.
Imports System.Data.SqlClient
Partial Public Class Form_pardakhta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates the pardakht1 row keyed by TextBox1 and the current salmali. Nothing is written, and
    ''' no message is shown, unless TextBox1 and TextBox22 match after trimming and TextBox2,
    ''' TextBox1 and TextBox8 all hold text.
    ''' </summary>
    Private Sub sabt1()
        ' A mismatch between the two codes leads into this empty branch, so the save is skipped
        ' silently.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

        Else
            If Trim(TextBox2.Text) <> "" Then
                If Trim(TextBox1.Text) <> "" And Trim(TextBox8.Text) <> "" Then
                    Dim com As New SqlCommand
                    com.Connection = Form_voroda.con
                    ' code_p goes through Val, so leading digits are kept and anything after them
                    ' is dropped: "12abc" becomes 12, and text with no digits becomes 0.
                    com.CommandText = " update pardakht1 set date=@date,code_k_d=@code_k_d,code_m_d=@code_m_d,code_k_p=@code_k_p,code_m_p=@code_m_p,vaghe_nagde=@vaghe_nagde,chek_shercat=@chek_shercat,chek_moshtary=@chek_moshtary,sharh=@sharh,sum=@sum,code_dar=@code_dar,code_pay=@code_pay,vagh=@vagh,sh_fish=@sh_fish,sum_ch_sh=@sum_ch_sh,sum_ch_mo=@sum_ch_mo where code_p=" & Val(TextBox1.Text) & " and salmali=@salmali"
                    com.CommandType = CommandType.Text
                    com.Parameters.AddWithValue("@salmali", modPublic.codesalmali)

                    com.Parameters.AddWithValue("@date", TextBox2.Text)
                    com.Parameters.AddWithValue("@code_k_d", Val(TextBox9.Text))
                    com.Parameters.AddWithValue("@code_m_d", Val(TextBox7.Text))
                    com.Parameters.AddWithValue("@code_k_p", Val(TextBox11.Text))
                    com.Parameters.AddWithValue("@code_m_p", Val(TextBox8.Text))

                    ' Commas are removed before Val because Val stops at the first comma.
                    ' "1,250,000" becomes 1250000, while Val("1,250,000") alone would give 1.
                    com.Parameters.AddWithValue("@vaghe_nagde", Val(Replace(TextBox12.Text, ",", "")))
                    ' Both check flags are written as True on every save, whatever the form shows.
                    com.Parameters.AddWithValue("@chek_shercat", True)
                    com.Parameters.AddWithValue("@chek_moshtary", True)
                    com.Parameters.AddWithValue("@sharh", TextBox13.Text)
                    com.Parameters.AddWithValue("@sum", Val(Replace(TextBox4.Text, ",", "")))
                    ' The + joins two strings here rather than adding numbers: "12" and "34" give
                    ' "1234". code_pay below is built the same way.
                    com.Parameters.AddWithValue("@code_dar", Trim(TextBox9.Text) + Trim(TextBox7.Text))
                    com.Parameters.AddWithValue("@code_pay", Trim(TextBox11.Text) + Trim(TextBox8.Text))
                    com.Parameters.AddWithValue("@vagh", Trim(TextBox18.Text))
                    com.Parameters.AddWithValue("@sh_fish", Val(TextBox24.Text))
                    com.Parameters.AddWithValue("@sum_ch_sh", Val(Replace(TextBox17.Text, ",", "")))
                    com.Parameters.AddWithValue("@sum_ch_mo", Val(Replace(TextBox5.Text, ",", "")))
                    com.ExecuteNonQuery()

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves only the current row of DataGridView2 into pardakht2. The row must have text in cell
    ''' 2, and cell 5 must become a date that IsDate accepts after ShamsiToMiladi.
    ''' </summary>
    Private Sub sabt2()
        If DataGridView2.DisplayedColumnCount(True) > 0 Then
            If Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString) <> "" And IsDate(ShamsiToMiladi(DataGridView2.CurrentRow.Cells(5).Value.ToString)) Then
                Dim com As New SqlCommand
                com.Connection = Form_voroda.con
                ' The row is matched by code_p from TextBox1 and r from cell 0. Both pass through
                ' Val and are quoted as text in the SQL.
                com.CommandText = " update pardakht2 set mab_chek=@mab_chek,sh_chek=@sh_chek,date_chek=@date_chek,code_bank=@code_bank,name_bank=@name_bank   where code_p='" & Val(TextBox1.Text) & "' and salmali=@salmali and r='" & Val(DataGridView2.CurrentRow.Cells(0).Value) & "'"
                com.CommandType = CommandType.Text
                com.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                com.Parameters.AddWithValue("@mab_chek", Val(DataGridView2.CurrentRow.Cells(3).Value.ToString))
                ' CDec raises an exception for cell text that is not a number, whereas Val on the
                ' amount in cell 3 just yields 0.
                com.Parameters.AddWithValue("@sh_chek", CDec(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                ' The date is stored as typed. The converted date is used only for the check
                ' above.
                com.Parameters.AddWithValue("@date_chek", Trim(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                com.Parameters.AddWithValue("@code_bank", Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString))
                com.Parameters.AddWithValue("@name_bank", Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                com.ExecuteNonQuery()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the cell 8 value of every DataGridView1 row into pardakht3.entakhab. Rows are keyed
    ''' by TextBox22 rather than TextBox1, and by r from cell 0.
    ''' </summary>
    Private Sub sabt3()

        Try
            Try
                ' Setting CurrentCell to Nothing makes the grid leave the cell being edited, so a
                ' checkbox value still in edit is committed before cell 8 is read. A failure here
                ' is ignored.
                DataGridView1.CurrentCell = Nothing
            Catch ex As System.Exception
            End Try
            ' An exception skips only that row. The loop goes on with the next one.
            Dim i As Integer
            For i = 0 To DataGridView1.Rows.Count - 1
              Try
                Dim com2 As New SqlCommand
                com2.Connection = Form_voroda.con
                com2.CommandText = " update pardakht3 set entakhab=@entakhab  where code_p='" & Val(TextBox22.Text) & "' and salmali=@salmali and r='" & Val(DataGridView1.Rows(i).Cells(0).Value) & "'"
                com2.CommandType = CommandType.Text
                com2.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                ' Converting cell 8 to Boolean throws for an empty or non-boolean cell. That row
                ' then skips its update through the inner Catch.
                Dim cl As Boolean = DataGridView1.Rows(i).Cells(8).Value
                com2.Parameters.AddWithValue("@entakhab", DataGridView1.Rows(i).Cells(8).Value)
                com2.ExecuteNonQuery()
              Catch ex As System.Exception
              End Try
            Next
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets entakhab to False for every DataGridView1 row under TextBox22's code. A single Try
    ''' surrounds the whole loop, so the first failing row stops the rest, unlike sabt3.
    ''' </summary>
    Private Sub sabt5()

        Try

            Dim i As Integer
            For i = 0 To DataGridView1.Rows.Count - 1
                Dim com2 As New SqlCommand
                com2.Connection = Form_voroda.con
                com2.CommandText = " update pardakht3 set entakhab=@entakhab  where code_p='" & Val(TextBox22.Text) & "' and salmali=@salmali and r='" & Val(DataGridView1.Rows(i).Cells(0).Value) & "'"
                com2.CommandType = CommandType.Text
                com2.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                com2.Parameters.AddWithValue("@entakhab", False)
                com2.ExecuteNonQuery()
            Next
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies each DataGridView1 row whose cell 8 equals "true" into chek_vagozarshode_moshtary. It
    ''' then deletes the same code_chek from chek_nazde_sandog, so each selected check moves from
    ''' one table to the other.
    ''' </summary>
    Private Sub sabt4()
        Try
            Dim i As Integer
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet

            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con

            ' max(r) is read once, before any insert. New r values are then derived from it and
            ' the grid index.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_vagozarshode_moshtary  where   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
            da.Fill(ds, "chek_vagozarshode_moshtary")

            For i = 0 To DataGridView1.Rows.Count - 1
                ' Only rows flagged in cell 8 are copied. The index i still counts every row, so
                ' gaps in r follow the gaps in the selection.
                If DataGridView1.Rows(i).Cells(8).Value = "true" Then
                    Dim com4 As New SqlCommand
                    com4.Connection = Form_voroda.con

                    com4.CommandText = "insert into chek_vagozarshode_moshtary(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,code_daryaft,name_daryaft,daryaft,sanad_daryaft,pay,sanad_pay,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_daryaft,@name_daryaft,@daryaft,@sanad_daryaft,@pay,@sanad_pay,@code_chek)"


                    ' salmali here comes from Form_main.TextBox5, while the max query and the
                    ' delete filter by modPublic.codesalmali.
                    com4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ' MAX without GROUP BY returns one row even for an empty table, with NULL in
                    ' it. NULL's ToString is "" and Val("") is 0, so r starts at i+1. For example,
                    ' with max 40 and rows 0 and 2 flagged, the new r values are 41 and 43.
                    If ds.Tables("chek_vagozarshode_moshtary").Rows.Count > 0 Then
                        com4.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_vagozarshode_moshtary").Rows(0).Item(0).ToString) + i + 1))
                    Else
                        com4.Parameters.AddWithValue("@r", i + 1)
                    End If
                    com4.Parameters.AddWithValue("@mablag", Val(DataGridView1.Rows(i).Cells(1).Value.ToString))
                    com4.Parameters.AddWithValue("@sh_chek", Trim(DataGridView1.Rows(i).Cells(2).Value.ToString))
                    com4.Parameters.AddWithValue("@date_chek", Trim(DataGridView1.Rows(i).Cells(3).Value.ToString))
                    com4.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView1.Rows(i).Cells(10).Value.ToString))
                    com4.Parameters.AddWithValue("@sh_jari", Trim(DataGridView1.Rows(i).Cells(4).Value.ToString))
                    com4.Parameters.AddWithValue("@name_bang", Trim(DataGridView1.Rows(i).Cells(5).Value.ToString))
                    com4.Parameters.AddWithValue("@code_pay", Trim(DataGridView1.Rows(i).Cells(6).Value.ToString))
                    com4.Parameters.AddWithValue("@name_pay", Trim(DataGridView1.Rows(i).Cells(7).Value.ToString))
                    ' The receiver code is the same string join of TextBox9 and TextBox7 that
                    ' sabt1 stores as code_dar.
                    com4.Parameters.AddWithValue("@code_daryaft", Trim(TextBox9.Text) + Trim(TextBox7.Text))
                    com4.Parameters.AddWithValue("@name_daryaft", s)
                    com4.Parameters.AddWithValue("@daryaft", Trim(DataGridView1.Rows(i).Cells(11).Value.ToString))
                    com4.Parameters.AddWithValue("@sanad_daryaft", Trim(DataGridView1.Rows(i).Cells(12).Value.ToString))
                    com4.Parameters.AddWithValue("@pay", Trim(TextBox1.Text))
                    com4.Parameters.AddWithValue("@sanad_pay", Trim(TextBox10.Text))
                    com4.Parameters.AddWithValue("@code_chek", Val(DataGridView1.Rows(i).Cells(9).Value.ToString))

                    ' The insert runs before the delete. An exception in either one ends the loop
                    ' through the outer Catch, and rows already handled stay moved.
                    com4.ExecuteNonQuery()

                    Dim com3 As New SqlCommand
                    com3.Connection = Form_voroda.con
                    com3.CommandText = " delete from chek_nazde_sandog where code_chek='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and salmali=@salmali"
                    com3.CommandType = CommandType.Text
                    com3.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                    com3.ExecuteNonQuery()

                End If
            Next
        Catch ex As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' Replaces the chek_vosolnashode_shercat rows for every check in DataGridView2, with no
    ''' selection filter. It first deletes by code_chek, then reads max(r), then inserts every row.
    ''' There is no Try, so a failure reaches the caller.
    ''' </summary>
    Private Sub sabt6()

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        Dim i As Integer
        For i = 0 To DataGridView2.Rows.Count - 1
            Dim com0 As New SqlCommand
            com0.Connection = Form_voroda.con
            com0.CommandText = " delete from chek_vosolnashode_shercat where code_chek='" & Val(DataGridView2.Rows(i).Cells(6).Value.ToString) & "' and salmali=@salmali"
            com0.CommandType = CommandType.Text
            com0.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
            com0.ExecuteNonQuery()
        Next

        ' max(r) is read after the deletes, so the r values of the removed rows no longer count
        ' toward the new numbering.
        da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_vosolnashode_shercat  where   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
        da.Fill(ds, "chek_vosolnashode_shercat")

        For i = 0 To DataGridView2.Rows.Count - 1
            Dim com1 As New SqlCommand
            com1.Connection = Form_voroda.con

            com1.CommandText = "insert into chek_vosolnashode_shercat(salmali,r,mablag,sh_chek,date_chek,date_pay,code_bank,name_bank,code_daryaft,name_daryaft,pay,sanad_pay,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_pay,@code_bank,@name_bank,@code_daryaft,@name_daryaft,@pay,@sanad_pay,@code_chek)"
            com1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            If ds.Tables("chek_vosolnashode_shercat").Rows.Count > 0 Then
                ' Each row gets max + i + 1. With max 7 and three grid rows, the new rows get r 8,
                ' 9 and 10. An empty table gives NULL, which Val turns into 0, so numbering starts
                ' at 1.
                com1.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_vosolnashode_shercat").Rows(0).Item(0).ToString) + i + 1))
            Else
                com1.Parameters.AddWithValue("@r", i + 1)
            End If
            com1.Parameters.AddWithValue("@mablag", Val(DataGridView2.Rows(i).Cells(3).Value.ToString))
            com1.Parameters.AddWithValue("@sh_chek", Trim(DataGridView2.Rows(i).Cells(4).Value.ToString))
            com1.Parameters.AddWithValue("@date_chek", Trim(DataGridView2.Rows(i).Cells(5).Value.ToString))
            ' Every inserted check takes the header date from TextBox2 as its payment date.
            com1.Parameters.AddWithValue("@date_pay", Trim(TextBox2.Text))
            com1.Parameters.AddWithValue("@code_bank", Trim(DataGridView2.Rows(i).Cells(1).Value.ToString))
            com1.Parameters.AddWithValue("@name_bank", Trim(DataGridView2.Rows(i).Cells(2).Value.ToString))
            com1.Parameters.AddWithValue("@code_daryaft", Trim(TextBox9.Text) + Trim(TextBox7.Text))
            com1.Parameters.AddWithValue("@name_daryaft", s)
            com1.Parameters.AddWithValue("@pay", Trim(TextBox1.Text))
            com1.Parameters.AddWithValue("@sanad_pay", Trim(TextBox10.Text))
            ' code_chek is stored as the trimmed text, while the delete above matched on its Val
            ' number.
            com1.Parameters.AddWithValue("@code_chek", Trim(DataGridView2.Rows(i).Cells(6).Value.ToString))

            com1.ExecuteNonQuery()

        Next

        ds = Nothing
    End Sub


    ''' <summary>
    ''' On Enter, gives the form a code if it has none, refuses to continue when the code differs
    ''' from TextBox22, inserts the header, and sets up DataGridView2 before saving with sabt1. Up
    ''' arrow moves focus to TextBox24.
    ''' </summary>
    Private Sub TextBox13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(TextBox1.Text) = "" Then
                ' TextBox22 is filled only when it is empty. If it already holds a different code,
                ' the check below stops the handler before insert.
                TextBox1.Text = max_code()
                If Trim(TextBox22.Text) = "" Then TextBox22.Text = TextBox1.Text
            End If
            If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
                ' The message includes the conflicting code from TextBox1 and is shown with
                ' right-to-left alignment.
                Pmsgbox.ShowMessage(1, " کد شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If

            insert()

            ' insert1 runs only when the grid has no rows yet, so pressing Enter again does not
            ' add rows.
            If DataGridView2.Rows.Count < 1 Then
                insert1()

                If DataGridView2.Rows.Count > 0 Then
                    DataGridView2.Rows(0).Cells(0).Selected = False
                    DataGridView2.Rows(0).Cells(1).Selected = True
                End If

                DataGridView2.Focus()
            End If
            If DataGridView2.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView2
                ' The current cell becomes column 0 of the first row, but the highlight moves to
                ' column 1.
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.Rows(0).Cells(0).Selected = False
                DataGridView2.Rows(0).Cells(1).Selected = True
            End If
            ' sabt1 comes last, after insert, so the pardakht1 row it updates already exists.
            sabt1()
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox24
        End If
    End Sub

    ''' <summary>
    ''' On Enter, moves to TextBox13 and saves. On Space, creates a code if TextBox1 is empty and
    ''' TextBox6 has text, then saves and calls entakhab_chek.
    ''' </summary>
    Private Sub CheckBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = TextBox13
            sabt1()
        End If


        If e.KeyCode = Keys.Space Then
            If Trim(TextBox1.Text) = "" And Trim(TextBox6.Text) <> "" Then
                TextBox1.Text = max_code()
                ' Unlike the TextBox13 handler, TextBox22 is overwritten here with the new code
                ' whenever one is made.
                TextBox22.Text = TextBox1.Text
                insert()
            End If
            sabt1()
            entakhab_chek()
        End If
    End Sub
    ''' <summary>
    ''' Same code creation and save as the Space key of CheckBox2_KeyDown, without entakhab_chek.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Trim(TextBox1.Text) = "" And Trim(TextBox6.Text) <> "" Then
            TextBox1.Text = max_code()
            TextBox22.Text = TextBox1.Text
            insert()
        End If
        sabt1()
    End Sub

    ''' <summary>
    ''' Same as CheckBox1_Click, then calls entakhab_chek after the save.
    ''' </summary>
    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Trim(TextBox1.Text) = "" And Trim(TextBox6.Text) <> "" Then
            TextBox1.Text = max_code()
            TextBox22.Text = TextBox1.Text
            insert()
        End If
        sabt1()
        entakhab_chek()
    End Sub
    ''' <summary>
    ''' Recomputes the totals. TextBox17 gets the sum of pardakht2 checks with sh_chek above 0, and
    ''' TextBox5 gets the sum of pardakht3 checks flagged entakhab. TextBox4 is set to those two
    ''' plus the amount in TextBox12.
    ''' </summary>
    Private Sub sum_k()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT sum(mab_chek) FROM  pardakht2 where code_p=" & Val(TextBox1.Text) & " and salmali=@salmali and sh_chek>0"

        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
        da.Fill(ds, "factor_kh92")
        ' The same SelectCommand is reused, so the @salmali parameter added earlier still applies
        ' to the second query.
        da.SelectCommand.CommandText = "SELECT sum(mab_chek) FROM  pardakht3 where code_p=" & Val(TextBox1.Text) & " and salmali=@salmali and entakhab='true'"

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh922")

        ' SUM without GROUP BY returns one row even when nothing matches. Its NULL becomes "", and
        ' Val turns that into 0, so the box shows 0.
        If ds.Tables("factor_kh92").Rows.Count > 0 Then

            TextBox17.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(0).ToString)

        Else
            TextBox17.Text = ""
        End If

        If ds.Tables("factor_kh922").Rows.Count > 0 Then

            TextBox5.Text = Val(ds.Tables("factor_kh922").Rows(0).Item(0).ToString)
        Else
            TextBox5.Text = ""
        End If
        ' Example: TextBox5 "1,000", TextBox12 "500" and TextBox17 "250" give 1750. The total is
        ' written without thousands separators.
        TextBox4.Text = Val(Replace(TextBox5.Text, ",", "")) + Val(Replace(TextBox12.Text, ",", "")) + Val(Replace(TextBox17.Text, ",", ""))
        ds = Nothing

    End Sub
    ''' <summary>
    ''' Errors from the save are swallowed. sum_k still runs afterwards, so
    ''' the totals refresh after every cell change.
    ''' </summary>
    Private Sub DataGridView2_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellValueChanged
        ' An empty grid skips both the save and the totals refresh.
        If DataGridView2.Rows.Count > 0 Then
            Try
                sabt1()

            Catch ex As System.Exception
            End Try
            sum_k()
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without saving anything further.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
