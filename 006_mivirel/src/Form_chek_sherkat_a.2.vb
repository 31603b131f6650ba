' Event handlers and helpers for a form that works on three grids of cheque rows, each with a
' checkbox in column 7. Three toggle buttons flip that checkbox across one whole grid, but only
' while TextBox14 reads "1". Two buttons pass guard checks, then write a mode number into
' TextBox13 and open Form_sabt_sanada. Two delete buttons first fill the shared flags flag_sand
' and sabt_sanad from table sanad1. After confirmation they copy each ticked row into
' chek_vosolnashode_shercat and remove its sanad2 rows and its row in the source table.
Imports System.Data.SqlClient
Imports mivirel.modPublic
Imports System.Math

Partial Public Class Form_chek_sherkat_a
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    ''' <summary>
    ''' Cleared by chek_sand or chek_sand1 when a ticked row's sanad1 entry has falag other than 1
    ''' and sabt True. Button17 and Button25 stop with an error while it is False.
    ''' </summary>
    Dim sabt_sanad As Boolean
    ''' <summary>
    ''' Cleared by chek_sand or chek_sand1 when any ticked row's sanad1 entry has falag equal to 1.
    ''' The delete handlers test it before sabt_sanad, so its message takes priority when both are
    ''' False.
    ''' </summary>
    Dim flag_sand As Boolean

    ''' <summary>
    ''' Holds a mode value: 2 or 3 is written before Form_sabt_sanada opens, and 1 after a delete
    ''' batch finishes.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The select-all toggles do nothing unless its trimmed text is exactly "1".
    ''' </summary>
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Opens Form_sabt_sanada in mode 2 only when chek_date, chek_sabt1 and test_chek1 all return
    ''' True, in that order. A failing chek_date or chek_sabt1 shows its own error message here. A
    ''' failing test_chek1 shows nothing from this handler.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If chek_date() Then
            If chek_sabt1() Then
                If test_chek1() Then
                    ' The integer is stored as the text "2" and is in place before the modal
                    ' dialog opens.
                    Me.TextBox13.Text = 2
                    Form_sabt_sanada.ShowDialog()
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            End If
        Else
            Pmsgbox.ShowMessage(1, "تاریخ سررسید چکهای انتخابی فرا نرسیده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button14_Click with mode 3, but without the chek_date test, so the due-date
    ''' condition is not checked on this path.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If chek_sabt1() Then
            If test_chek1() Then
                Me.TextBox13.Text = 3
                Form_sabt_sanada.ShowDialog()
            End If
        Else
            Pmsgbox.ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    ''' <summary>
    ''' Select-all toggle for DataGridView1. The first row's checkbox decides the direction, and
    ''' every row is then set to the same value.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Trim(Me.TextBox14.Text) <> "1" Then
            Exit Sub
        End If
        Try
            ' Example: rows ticked False, True, False become all True, because row 0 was False. If
            ' row 0 was True, all rows are cleared, including rows that were unticked. With no
            ' rows, Rows(0) throws and the empty Catch leaves the grid unchanged.
            If Me.DataGridView1.Rows(0).Cells(7).Value = False Then
                For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1
                    Me.DataGridView1.Rows(i).Cells(7).Value = True
                Next
            Else
                For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1
                    Me.DataGridView1.Rows(i).Cells(7).Value = False
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle as Button3_Click, applied to DataGridView2 and gated by the same TextBox14
    ''' value.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If Trim(Me.TextBox14.Text) <> "1" Then
            Exit Sub
        End If
        Try
            If Me.DataGridView2.Rows(0).Cells(7).Value = False Then
                For i As Integer = 0 To Me.DataGridView2.Rows.Count - 1
                    Me.DataGridView2.Rows(i).Cells(7).Value = True
                Next
            Else
                For i As Integer = 0 To Me.DataGridView2.Rows.Count - 1
                    Me.DataGridView2.Rows(i).Cells(7).Value = False
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle as Button3_Click, applied to DataGridView3.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If Trim(Me.TextBox14.Text) <> "1" Then
            Exit Sub
        End If
        Try
            If Me.DataGridView3.Rows(0).Cells(7).Value = False Then
                For i As Integer = 0 To Me.DataGridView3.Rows.Count - 1
                    Me.DataGridView3.Rows(i).Cells(7).Value = True
                Next
            Else
                For i As Integer = 0 To Me.DataGridView3.Rows.Count - 1
                    Me.DataGridView3.Rows(i).Cells(7).Value = False
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes flag_sand and sabt_sanad for the ticked rows of DataGridView2. Both are reset to
    ''' True first, and each failing row can only turn one to False. A False result therefore stays
    ''' False for the rest of the loop, and the outcome does not depend on row order.
    ''' </summary>
    Private Sub chek_sand()
        sabt_sanad = True
        flag_sand = True
        For i As Integer = 0 To Me.DataGridView2.RowCount - 1
            ' Only ticked rows with a non-blank column 12 are looked up. Column 12 supplies
            ' code_s, and the match is limited to the current codesalmali.
            If Me.DataGridView2.Rows(i).Cells(7).Value = True And Trim(Me.DataGridView2.Rows(i).Cells(12).Value.ToString) <> "" Then
                Dim dt4 As New SqlClient.SqlDataAdapter()
                Dim ds4 As New DataSet()
                dt4.SelectCommand = New SqlCommand()
                dt4.SelectCommand.Connection = Form_voroda.con
                dt4.SelectCommand.CommandText = "SELECT sabt,falag FROM sanad1 where code_s=@code_s and   salmali=@salmali"
                dt4.SelectCommand.Parameters.AddWithValue("@code_s", Trim(Me.DataGridView2.Rows(i).Cells(12).Value.ToString))
                dt4.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                dt4.SelectCommand.CommandType = CommandType.Text
                ' A fresh adapter and DataSet are built for every row, and the query runs on the
                ' shared Form_voroda.con connection.
                dt4.Fill(ds4, "sanad1")
                ' Only the first returned row is read. Because of the ElseIf, a row whose falag is
                ' 1 clears only flag_sand, and its sabt value is not examined.
                If Val(ds4.Tables("sanad1").Rows(0).Item(1).ToString) = 1 Then
                    flag_sand = False
                ElseIf ds4.Tables("sanad1").Rows(0).Item(0) = True Then
                    sabt_sanad = False
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of chek_sand, reading DataGridView3 instead of DataGridView2. The same sanad1 query
    ''' and the same flag rules apply.
    ''' </summary>
    Private Sub chek_sand1()
        sabt_sanad = True
        flag_sand = True
        For i As Integer = 0 To Me.DataGridView3.RowCount - 1
            If Me.DataGridView3.Rows(i).Cells(7).Value = True And Trim(Me.DataGridView3.Rows(i).Cells(12).Value.ToString) <> "" Then
                Dim dt4 As New SqlClient.SqlDataAdapter()
                Dim ds4 As New DataSet()
                dt4.SelectCommand = New SqlCommand()
                dt4.SelectCommand.Connection = Form_voroda.con
                dt4.SelectCommand.CommandText = "SELECT sabt,falag FROM sanad1 where code_s=@code_s and   salmali=@salmali"
                dt4.SelectCommand.Parameters.AddWithValue("@code_s", Trim(Me.DataGridView3.Rows(i).Cells(12).Value.ToString))
                dt4.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                dt4.SelectCommand.CommandType = CommandType.Text
                dt4.Fill(ds4, "sanad1")
                If Val(ds4.Tables("sanad1").Rows(0).Item(1).ToString) = 1 Then
                    flag_sand = False
                ElseIf ds4.Tables("sanad1").Rows(0).Item(0) = True Then
                    sabt_sanad = False
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns False, after showing an error, at the first ticked DataGridView2 row whose code_chek
    ''' has no matching row in chek_vosolshode_shercat for codesalmali. An empty grid, or one with
    ''' nothing ticked, returns True.
    ''' </summary>
    Private Function test_chek2() As Boolean
        test_chek2 = True
        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To Me.DataGridView2.Rows.Count - 1
                If Me.DataGridView2.Rows(i).Cells(7).Value = True Then
                    Dim dtc As New DataTable
                    ' Column 13 goes through Val before it is placed in the query. Text that is
                    ' not numeric becomes 0, and leading digits are kept, so "12x" looks up 12.
                    dtc = objDbfunctions.FunQry("select (code_chek) from chek_vosolshode_shercat where   salmali='" & codesalmali & "' and code_chek=" & Val(Me.DataGridView2.Rows(i).Cells(13).Value.ToString) & "", ClsFunction.DataType.DataTable)
                    If dtc.Rows.Count < 1 Then
                        test_chek2 = False
                        Pmsgbox.ShowMessage(1, "از چکهای فوق نزد چکهای وصول شده موجود نمی باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Function
                    End If
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Same check as test_chek2, applied to ticked DataGridView3 rows against
    ''' chek_bargashty_shercat.
    ''' </summary>
    Private Function test_chek3() As Boolean
        test_chek3 = True
        If DataGridView3.Rows.Count > 0 Then
            For i As Integer = 0 To Me.DataGridView3.Rows.Count - 1
                If Me.DataGridView3.Rows(i).Cells(7).Value = True Then
                    Dim dtc As New DataTable
                    dtc = objDbfunctions.FunQry("select (code_chek) from chek_bargashty_shercat where   salmali='" & codesalmali & "' and code_chek=" & Val(Me.DataGridView3.Rows(i).Cells(13).Value.ToString) & "", ClsFunction.DataType.DataTable)
                    If dtc.Rows.Count < 1 Then
                        test_chek3 = False
                        Pmsgbox.ShowMessage(1, "از چکهای فوق نزد چکهای برگشتی موجود نمی باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Function
                    End If
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Delete flow for DataGridView2, which runs only if chek_sabt2 passes. chek_sand must run
    ''' first because the branch reads the flags it sets. The order is: flag_sand error, then
    ''' sabt_sanad error, then a Yes/No confirmation. Database changes happen only on Yes.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If chek_sabt2() Then
            chek_sand()
            If Not flag_sand Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی  به وسیله کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ElseIf Not sabt_sanad Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی قبلا ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ElseIf Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای انتخابی حذف شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then
                Dim dtm As New SqlClient.SqlDataAdapter()
                Dim dsm As New DataSet()
                dtm.SelectCommand = New SqlCommand()
                dtm.SelectCommand.Connection = Form_voroda.con
                ' The current maximum r for this codesalmali is read once, before the loop. New r
                ' values are counted up from it.
                dtm.SelectCommand.CommandText = "SELECT max(r) FROM  chek_vosolnashode_shercat  where   salmali=@salmali"
                dtm.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                dtm.SelectCommand.CommandType = CommandType.Text
                dtm.Fill(dsm, "chek_nazde_sandog")
                For i As Integer = 0 To Me.DataGridView2.Rows.Count - 1
                    ' The checkbox value is compared with the string "true" here. The toggle
                    ' buttons and chek_sand compare it with the Boolean True instead.
                    If Me.DataGridView2.Rows(i).Cells(7).Value = "true" Then
                        Dim cmd As SqlClient.SqlCommand
                        Dim cmd2 As SqlClient.SqlCommand
                        cmd2 = New SqlClient.SqlCommand()
                        cmd2.Connection = Form_voroda.con
                        cmd2.CommandText = "insert into chek_vosolnashode_shercat (salmali,r,mablag,sh_chek,date_chek,date_pay,code_bank,name_bank,code_daryaft,name_daryaft,pay,sanad_pay,code_chek)" _
                            & "values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_pay,@code_bank,@name_bank,@code_daryaft,@name_daryaft,@pay,@sanad_pay,@code_chek)"
                        ' The salmali stored on the insert comes from Form_main.TextBox5. The
                        ' delete and lookup statements use codesalmali instead.
                        cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        ' r is the stored maximum plus the row index plus 1. Example: a maximum of
                        ' 40 with rows 0 and 3 ticked gives r = 41 and r = 44. If no rows exist,
                        ' max returns NULL, which becomes "" and then 0 through Val, so r starts
                        ' at i + 1.
                        cmd2.Parameters.AddWithValue("@r", Val(Val(dsm.Tables("chek_nazde_sandog").Rows(0).Item(0).ToString) + i + 1))
                        cmd2.Parameters.AddWithValue("@mablag", Val(Me.DataGridView2.Rows(i).Cells(1).Value.ToString))
                        cmd2.Parameters.AddWithValue("@sh_chek", Trim(Me.DataGridView2.Rows(i).Cells(2).Value.ToString))
                        cmd2.Parameters.AddWithValue("@date_chek", Trim(Me.DataGridView2.Rows(i).Cells(3).Value.ToString))
                        cmd2.Parameters.AddWithValue("@date_pay", Trim(Me.DataGridView2.Rows(i).Cells(4).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_bank", Trim(Me.DataGridView2.Rows(i).Cells(5).Value.ToString))
                        cmd2.Parameters.AddWithValue("@name_bank", Trim(Me.DataGridView2.Rows(i).Cells(6).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_daryaft", Trim(Me.DataGridView2.Rows(i).Cells(8).Value.ToString))
                        cmd2.Parameters.AddWithValue("@name_daryaft", Trim(Me.DataGridView2.Rows(i).Cells(9).Value.ToString))
                        cmd2.Parameters.AddWithValue("@pay", Trim(Me.DataGridView2.Rows(i).Cells(10).Value.ToString))
                        cmd2.Parameters.AddWithValue("@sanad_pay", Trim(Me.DataGridView2.Rows(i).Cells(11).Value.ToString))
                        ' The inserted code_chek is the trimmed cell text. The deletes below use
                        ' CStr(Val(...)), so " 0012 " is inserted as "0012" but matched as "12".
                        cmd2.Parameters.AddWithValue("@code_chek", Trim(Me.DataGridView2.Rows(i).Cells(13).Value.ToString))
                        cmd2.ExecuteNonQuery()
                        cmd = New SqlClient.SqlCommand()
                        cmd.Connection = Form_voroda.con
                        ' Removes the sanad2 lines that carry the fixed noe_atf literal for this
                        ' cheque and for the voucher code in column 12. The copy above runs before
                        ' these deletes, and each statement executes on its own.
                        cmd.CommandText = " delete from sanad2 where noe_atf='وصول چک-خ' and  code_chek=@code_chek and  code_s=@code_s and salmali=@salmali"
                        cmd.Parameters.AddWithValue("@code_chek", CStr(Val(Me.DataGridView2.Rows(i).Cells(13).Value.ToString)))
                        cmd.Parameters.AddWithValue("@code_s", CStr(Val(Me.DataGridView2.Rows(i).Cells(12).Value.ToString)))
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()
                        cmd.Connection = Form_voroda.con
                        ' The same command object is reused. Parameters.Clear is needed because
                        ' the earlier @code_s parameter would otherwise remain attached.
                        cmd.CommandText = " delete from chek_vosolshode_shercat where code_chek=@code_chek and salmali=@salmali"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@code_chek", CStr(Val(Me.DataGridView2.Rows(i).Cells(13).Value.ToString)))
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()
                    End If
                Next
                dsm = Nothing
                TextBox13.Clear()
                ' TextBox13 is set back to 1 only on the Yes path, after all ticked rows have been
                ' processed.
                TextBox13.Text = 1

            End If

        Else
            Pmsgbox.ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If

    End Sub
    ''' <summary>
    ''' Delete flow for DataGridView3. It mirrors Button17_Click but is guarded by chek_sabt3 and
    ''' chek_sand1, and it removes rows from chek_bargashty_shercat.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        If chek_sabt3() Then
            chek_sand1()
            If Not flag_sand Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی  به وسیله کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ElseIf Not sabt_sanad Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی قبلا ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ElseIf Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای انتخابی حذف شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then
                Dim dtm As New SqlClient.SqlDataAdapter()
                Dim dsm As New DataSet()
                dtm.SelectCommand = New SqlCommand()
                dtm.SelectCommand.Connection = Form_voroda.con
                dtm.SelectCommand.CommandText = "SELECT max(r) FROM  chek_vosolnashode_shercat  where   salmali=@salmali"
                dtm.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                dtm.SelectCommand.CommandType = CommandType.Text
                dtm.Fill(dsm, "chek_nazde_sandog")
                For i As Integer = 0 To Me.DataGridView3.Rows.Count - 1
                    If Me.DataGridView3.Rows(i).Cells(7).Value = "true" Then
                        Dim cmd As SqlClient.SqlCommand
                        Dim cmd2 As SqlClient.SqlCommand
                        cmd2 = New SqlClient.SqlCommand()
                        cmd2.Connection = Form_voroda.con
                        cmd2.CommandText = "insert into chek_vosolnashode_shercat (salmali,r,mablag,sh_chek,date_chek,date_pay,code_bank,name_bank,code_daryaft,name_daryaft,pay,sanad_pay,code_chek)" _
                            & "values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_pay,@code_bank,@name_bank,@code_daryaft,@name_daryaft,@pay,@sanad_pay,@code_chek)"
                        cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        ' The r numbering is the same as in Button17_Click: the maximum r plus the
                        ' row index plus 1.
                        cmd2.Parameters.AddWithValue("@r", Val(Val(dsm.Tables("chek_nazde_sandog").Rows(0).Item(0).ToString) + i + 1))
                        cmd2.Parameters.AddWithValue("@mablag", Val(Me.DataGridView3.Rows(i).Cells(1).Value.ToString))
                        cmd2.Parameters.AddWithValue("@sh_chek", Trim(Me.DataGridView3.Rows(i).Cells(2).Value.ToString))
                        cmd2.Parameters.AddWithValue("@date_chek", Trim(Me.DataGridView3.Rows(i).Cells(3).Value.ToString))
                        cmd2.Parameters.AddWithValue("@date_pay", Trim(Me.DataGridView3.Rows(i).Cells(4).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_bank", Trim(Me.DataGridView3.Rows(i).Cells(5).Value.ToString))
                        cmd2.Parameters.AddWithValue("@name_bank", Trim(Me.DataGridView3.Rows(i).Cells(6).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_daryaft", Trim(Me.DataGridView3.Rows(i).Cells(8).Value.ToString))
                        cmd2.Parameters.AddWithValue("@name_daryaft", Trim(Me.DataGridView3.Rows(i).Cells(9).Value.ToString))
                        cmd2.Parameters.AddWithValue("@pay", Trim(Me.DataGridView3.Rows(i).Cells(10).Value.ToString))
                        cmd2.Parameters.AddWithValue("@sanad_pay", Trim(Me.DataGridView3.Rows(i).Cells(11).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_chek", Trim(Me.DataGridView3.Rows(i).Cells(13).Value.ToString))
                        cmd2.ExecuteNonQuery()
                        cmd = New SqlClient.SqlCommand()
                        cmd.Connection = Form_voroda.con
                        ' Unlike the DataGridView2 flow, this delete does not filter on code_s. It
                        ' removes every sanad2 line with this noe_atf literal, code_chek and
                        ' codesalmali.
                        cmd.CommandText = " delete from sanad2 where noe_atf='برگشت چک-خ' and  code_chek=@code_chek and salmali=@salmali"
                        cmd.Parameters.AddWithValue("@code_chek", CStr(Val(Me.DataGridView3.Rows(i).Cells(13).Value.ToString)))
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()
                        cmd.Connection = Form_voroda.con
                        ' The source row in chek_bargashty_shercat is removed last, using the same
                        ' normalized code_chek as the sanad2 delete.
                        cmd.CommandText = " delete from chek_bargashty_shercat where code_chek=@code_chek and salmali=@salmali"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@code_chek", CStr(Val(Me.DataGridView3.Rows(i).Cells(13).Value.ToString)))
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()
                    End If
                Next
                dsm = Nothing
                TextBox13.Clear()
                TextBox13.Text = 1

            End If
        Else
            Pmsgbox.ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the text with thousands separators after every edit.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' Commas are stripped and Val parses the leading number, so "1234567" becomes "1,234,567",
        ' and "12a3" becomes "12". A value of 0 formats to an empty string because the pattern has
        ' only # digits. Applying the format a second time gives the same text.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        ' The caret moves to the end, because the reformatted text can differ in length from the
        ' typed text. An edit made mid-number therefore sends the caret to the end.
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    ''' <summary>
    ''' Same reformatting as TextBox4_TextChanged, applied to TextBox2.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, ",", "")), "###,###,###,###,###,###")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

End Class
