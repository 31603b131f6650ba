' Moves the checked cheques in DataGridView2 into the chek_nazde_sandog table and removes them
' from chek_nazde_bank and from their sanad2 voucher lines. The delete button runs checks in
' order: chek_sabt2, then chek_sand, which sets the shared flag_sand and sabt_sanad fields, then
' test_chek1 and a Yes/No prompt, and only then writes. All queries run on the shared
' Form_voroda.con, filtered by fiscal year codesalmali. Pressing Enter in the grid opens related
' receipt or voucher forms. chek_sand2 and test_chek4 run similar per-row checks over the checked
' rows of DataGridView5.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stops at the first failed check and shows its message box; nothing is written unless every
    ''' check passes and the user answers Yes.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If chek_sabt2() = True Then
            chek_sand()
            ' flag_sand is tested first, so a voucher flagged as open by another user wins over
            ' one that is already posted.
            If (Not flag_sand) Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی  به وسیله کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If (Not sabt_sanad) Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی قبلا ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If test_chek1() = True Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای انتخابی حذف شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    ' Reads the current highest r for the year once, before the loop, so each new
                    ' row's r is offset from that one value.
                    Dim adp As New SqlClient.SqlDataAdapter
                    Dim ds As New DataSet
                    adp.SelectCommand = New SqlClient.SqlCommand
                    ' ExecuteNonQuery below needs this connection already open; Fill would open a
                    ' closed one itself but ExecuteNonQuery does not.
                    adp.SelectCommand.Connection = Form_voroda.con
                    adp.SelectCommand.CommandText = "SELECT max(r) FROM  chek_nazde_sandog  where   salmali=@salmali"
                    adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    adp.SelectCommand.CommandType = CommandType.Text
                    adp.Fill(ds, "chek_nazde_sandog")

                    ' j is the grid row index, not a count of inserted rows, so skipped rows leave
                    ' gaps in r.
                    For j As Integer = 0 To DataGridView2.Rows.Count - 1
                        ' A row qualifies only when it is checked and cell 14 holds something
                        ' other than blank or "0".
                        If DataGridView2.Rows(j).Cells(7).Value = "true" And Trim(DataGridView2.Rows(j).Cells(14).Value.ToString) <> "" And Trim(DataGridView2.Rows(j).Cells(14).Value.ToString) <> "0" Then
                            Dim cmd1 As New SqlClient.SqlCommand
                            cmd1.Connection = Form_voroda.con

                            cmd1.CommandText = "insert into chek_nazde_sandog(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,daryaft,sanad_daryaft,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@daryaft,@sanad_daryaft,@code_chek)"
                            cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            If ds.Tables("chek_nazde_sandog").Rows.Count > 0 Then
                                ' MAX with no GROUP BY returns one row; if the year has no rows it
                                ' is NULL, Val("") gives 0 and r becomes j+1. Example: max 40 with
                                ' rows 0 and 2 checked gives r 41 and 43.
                                cmd1.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_nazde_sandog").Rows(0).Item(0).ToString) + j + 1))
                            Else
                                cmd1.Parameters.AddWithValue("@r", j + 1)
                            End If
                            ' Val turns a non-numeric amount into 0 rather than failing.
                            cmd1.Parameters.AddWithValue("@mablag", Val(DataGridView2.Rows(j).Cells(1).Value.ToString))
                            cmd1.Parameters.AddWithValue("@sh_chek", Trim(DataGridView2.Rows(j).Cells(2).Value.ToString))
                            cmd1.Parameters.AddWithValue("@date_chek", Trim(DataGridView2.Rows(j).Cells(3).Value.ToString))
                            cmd1.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView2.Rows(j).Cells(4).Value.ToString))
                            cmd1.Parameters.AddWithValue("@sh_jari", Trim(DataGridView2.Rows(j).Cells(5).Value.ToString))
                            cmd1.Parameters.AddWithValue("@name_bang", Trim(DataGridView2.Rows(j).Cells(6).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_pay", Trim(DataGridView2.Rows(j).Cells(8).Value.ToString))
                            cmd1.Parameters.AddWithValue("@name_pay", Trim(DataGridView2.Rows(j).Cells(9).Value.ToString))
                            cmd1.Parameters.AddWithValue("@daryaft", Trim(DataGridView2.Rows(j).Cells(12).Value.ToString))
                            cmd1.Parameters.AddWithValue("@sanad_daryaft", Trim(DataGridView2.Rows(j).Cells(13).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_chek", Val(DataGridView2.Rows(j).Cells(15).Value.ToString))
                            ' Each insert commits on its own with no enclosing transaction, so an
                            ' exception partway leaves earlier rows inserted.
                            cmd1.ExecuteNonQuery()
                        End If
                    Next

                    ''''''''''''''''''پاک کردن چک از نزد بانک و سند وصول چک 
                    For i As Integer = 0 To DataGridView2.Rows.Count - 1
                        ' As in the insert loop, a cell 14 of "0" does not qualify here.
                        If DataGridView2.Rows(i).Cells(7).Value = "true" And Trim(DataGridView2.Rows(i).Cells(14).Value.ToString) <> "" And Trim(DataGridView2.Rows(i).Cells(14).Value.ToString) <> "0" Then
                            ' Deletes start only after every insert has run, and use the same row
                            ' filter so they match the inserted cheques.
                            Dim cmd As New SqlClient.SqlCommand
                            cmd.Connection = Form_voroda.con
                            cmd.CommandText = " delete from sanad2 where noe_atf='در جريان وصول' and  code_chek=@code_chek and salmali=@salmali"
                            ' CStr(Val(...)) normalises the code, so "007" is matched as "7".
                            cmd.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView2.Rows(i).Cells(15).Value.ToString)))
                            cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                            cmd.CommandType = CommandType.Text
                            cmd.ExecuteNonQuery()

                            cmd.Connection = Form_voroda.con
                            cmd.CommandText = " delete from chek_nazde_bank where code_chek=@code_chek and salmali=@salmali"
                            ' The command object is reused, so its old parameters must be cleared,
                            ' or adding the same names again would fail.
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView2.Rows(i).Cells(15).Value.ToString)))
                            cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                            cmd.CommandType = CommandType.Text
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                    ' Clearing first makes setting 1 a real text change even when the box already
                    ' showed 1.
                    TextBox13.Clear()
                    TextBox13.Text = 1
                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' Enter on a nonzero cell opens a detail form for that number: column 12 opens Form_daryaft_a,
    ''' and columns 13 and 14 open Form_sanada.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        ' Any exception, such as a missing current cell or a null cell value, is swallowed and the
        ' key press does nothing.
        Try
            If DataGridView2.Rows.Count > 0 Then
                If e.KeyCode = Windows.Forms.Keys.Enter And (DataGridView2.CurrentCell.ColumnIndex = 12 And Val(DataGridView2.CurrentCell.Value.ToString) <> 0) Then
                    ' Val keeps only the leading number, so "12abc" is passed as 12.
                    Form_daryaft_a.TextBox1.Text = Val(DataGridView2.CurrentCell.Value.ToString)
                    Form_daryaft_a.ShowDialog()
                End If
                If e.KeyCode = Windows.Forms.Keys.Enter And (DataGridView2.CurrentCell.ColumnIndex = 13 And Val(DataGridView2.CurrentCell.Value.ToString) <> 0) Then
                    Form_sanada.TextBox1.Text = Trim(Val(DataGridView2.CurrentCell.Value.ToString).ToString)
                    Form_sanada.TextBox1.SelectAll()
                    ' ShowDialog on a form that is already visible raises an error, so the dialog
                    ' opens only when it is hidden.
                    If Not Form_sanada.Visible Then
                        Form_sanada.ShowDialog()
                    End If
                End If
                If e.KeyCode = Windows.Forms.Keys.Enter And (DataGridView2.CurrentCell.ColumnIndex = 14 And Val(DataGridView2.CurrentCell.Value.ToString) <> 0) Then
                    Form_sanada.TextBox1.Text = Trim(Val(DataGridView2.CurrentCell.Value.ToString).ToString)
                    Form_sanada.TextBox1.SelectAll()
                    If Not Form_sanada.Visible Then
                        Form_sanada.ShowDialog()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resets both shared flags to True, then looks up the sanad1 voucher named in cell 19 of each
    ''' checked DataGridView5 row; once a flag is cleared, later rows never set it back.
    ''' </summary>
    Private Sub chek_sand2()
        sabt_sanad = True
        flag_sand = True
        For i As Integer = 0 To DataGridView5.RowCount - 1
            If DataGridView5.Rows(i).Cells(7).Value = True And Trim(DataGridView5.Rows(i).Cells(19).Value.ToString) <> "" Then
                Dim adp As New SqlClient.SqlDataAdapter
                Dim ds As New DataSet
                adp.SelectCommand = New SqlClient.SqlCommand
                adp.SelectCommand.Connection = Form_voroda.con
                adp.SelectCommand.CommandText = "SELECT sabt,falag FROM sanad1 where code_s=@code_s and   salmali=@salmali"
                adp.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView5.Rows(i).Cells(19).Value.ToString))
                adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                adp.SelectCommand.CommandType = CommandType.Text
                adp.Fill(ds, "sanad1")
                ' Expects code_s to match a sanad1 row, since Rows(0) is read without checking the
                ' count. falag "1" clears flag_sand, and the sabt test is skipped for that row.
                If ds.Tables("sanad1").Rows(0).Item(1).ToString = "1" Then
                    flag_sand = False
                ElseIf ds.Tables("sanad1").Rows(0).Item(0) = True Then
                    sabt_sanad = False
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns True for an empty grid or when no row is checked; otherwise each checked row's code
    ''' (cell 20, through Val) must exist in chek_bargashty for the year.
    ''' </summary>
    Private Function test_chek4() As Boolean
        test_chek4 = True
        If DataGridView5.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView5.Rows.Count - 1
                If DataGridView5.Rows(i).Cells(7).Value = True Then
                    Dim dis As New DataTable
                    Dim adp As New SqlClient.SqlDataAdapter
                    adp.SelectCommand = New SqlClient.SqlCommand
                    adp.SelectCommand.Connection = Form_voroda.con
                    adp.SelectCommand.CommandText = "select (code_chek) from chek_bargashty where   salmali=@salmali and code_chek=@code_chek"
                    adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    adp.SelectCommand.Parameters.AddWithValue("@code_chek", Val(DataGridView5.Rows(i).Cells(20).Value.ToString))
                    adp.SelectCommand.CommandType = CommandType.Text
                    adp.Fill(dis)
                    ' At the first code not found, returns False, shows the error and stops
                    ' checking the remaining rows.
                    If dis.Rows.Count < 1 Then
                        test_chek4 = False
                        Pmsgbox.ShowMessage(1, "از چکهای فوق نزد چکهای برگشتی  موجود نمی باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit For
                    End If
                End If
            Next
        End If

    End Function
End Class
