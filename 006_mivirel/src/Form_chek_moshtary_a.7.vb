' Moves the cheques ticked in DataGridView3 out of chek_vosoly_moshtary, copying each into
' chek_nazde_sandog or chek_nazde_bank and deleting its sanad2 lines, all within the fiscal year
' held in codesalmali. Button25_Click drives the flow. chek_sabt4 and chek_sand1 run first.
' chek_sand3 then sets the sabt_sanad1 and flag_sand1 fields from the sanad1 headers named in grid
' column 17, and test_chek3 confirms every ticked cheque still exists in chek_vosoly_moshtary.
' Writes happen only when every flag passes and the user confirms. All commands share
' Form_voroda.con, which must already be open for ExecuteNonQuery to run.
Imports System.Data.SqlClient
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both flags start True and are only ever cleared, so a single qualifying row is enough to
    ''' trip one. A header with falag 1 clears flag_sand1 and is not tested for sabt. A header with
    ''' sabt True and falag other than 1 clears sabt_sanad1. Button25_Click reads both flags right
    ''' after this returns.
    ''' </summary>
    Private Sub chek_sand3()
        sabt_sanad1 = True
        flag_sand1 = True
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        ' A fresh adapter and DataSet for each row keep one row's parameters from carrying into
        ' the next query.
        For i As Integer = 0 To DataGridView3.RowCount - 1
            da = New SqlDataAdapter()
            ds = New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' Rows not ticked in column 7, or with a blank sanad1 code in column 17, are skipped
            ' without a query.
            If DataGridView3.Rows(i).Cells(7).Value = True And Trim(DataGridView3.Rows(i).Cells(17).Value.ToString) <> "" Then
                da.SelectCommand.CommandText = "SELECT sabt,falag FROM sanad1 where code_s=@code_s and   salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView3.Rows(i).Cells(17).Value.ToString))
                da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad1")
                Try
                    ' If no sanad1 header matches, Rows(0) throws and the empty Catch leaves both
                    ' flags as they were, so a missing header counts as a pass. A DBNull sabt that
                    ' fails the Boolean comparison is swallowed the same way. A DBNull falag
                    ' becomes empty text, Val gives 0, and the sabt test runs instead.
                    If Val(ds.Tables("sanad1").Rows(0)(1).ToString) = 1 Then
                        flag_sand1 = False
                    Else
                        If ds.Tables("sanad1").Rows(0)(0) = True Then
                            sabt_sanad1 = False
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
            ds = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Returns True when no ticked row is missing from chek_vosoly_moshtary, which includes an
    ''' empty grid or one with nothing ticked. On the first miss it shows the error and stops
    ''' scanning, so only one message appears however many cheques are absent.
    ''' </summary>
    Private Function test_chek3() As Boolean
        Dim flag As Boolean = True
        If DataGridView3.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView3.Rows.Count - 1
                Dim d As DataTable
                If (DataGridView3.Rows(i).Cells(7).Value) = True Then
                    d = New DataTable
                    ' code_chek enters the query text through Val of column 19, so it is always a
                    ' number, and a blank cell becomes 0.
                    d = objDbfunctions.FunQry("select (code_chek) from chek_vosoly_moshtary where   salmali='" & codesalmali & "' and code_chek=" & Val(DataGridView3.Rows(i).Cells(19).Value.ToString) & "", ClsFunction.DataType.DataTable)
                    If d.Rows.Count < 1 Then
                        flag = False
                        Pmsgbox.ShowMessage(1, "از چکهای فوق نزد چکهای وصولی موجود نمی باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit For
                    End If
                End If
            Next
        End If
        Return flag
    End Function

    ''' <summary>
    ''' The checks run in a fixed order and the first failing one alone decides the error shown:
    ''' flag_sand, sabt_sanad, flag_sand1, sabt_sanad1, then test_chek3. flag_sand and sabt_sanad
    ''' are read right after chek_sand1 runs. Any failure ends the handler with nothing written.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click

        ' When chek_sabt4 returns False, no flag is checked and the Else branch asks the user to
        ' select cheques.
        If chek_sabt4() Then
            chek_sand1()
            chek_sand3()
            'مرجوعی چک وصولی
            If Not flag_sand Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی  به وسیله کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ElseIf Not sabt_sanad Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی قبلا ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ElseIf Not flag_sand1 Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی  به وسیله کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ElseIf Not sabt_sanad1 Then
                Pmsgbox.ShowMessage(1, "از سند های چکهای انتخابی قبلا ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ElseIf test_chek3() Then
                ' No table is touched unless the user answers Yes here.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای انتخابی حذف شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim da As SqlDataAdapter = New SqlDataAdapter()
                    Dim dssaz As DataSet = New DataSet
                    da.SelectCommand = New SqlCommand
                    da.SelectCommand.Connection = Form_voroda.con
                    ' MAX over the year always yields one row, holding NULL when the year has no
                    ' rows. Val of that empty text is 0, so numbering then starts at 1, and the
                    ' Else branch below is reached only if no row comes back at all.
                    da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_nazde_sandog  where   salmali=@salmali"
                    da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(dssaz, "chek_nazde_sandog")
                    For i As Integer = 0 To DataGridView3.Rows.Count - 1
                        ' Column 17 selects the on-hand path: a blank or "0" value skips the row
                        ' in this loop. A row can also pass the column 18 test further down, and
                        ' is then written to both tables.
                        If DataGridView3.Rows(i).Cells(7).Value = "true" And Trim(DataGridView3.Rows(i).Cells(17).Value.ToString) <> "" And Trim(DataGridView3.Rows(i).Cells(17).Value.ToString) <> "0" Then
                            Dim comm As SqlCommand = New SqlCommand
                            comm.Connection = Form_voroda.con
                            comm.CommandText = "insert into chek_nazde_sandog(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,daryaft,sanad_daryaft,code_chek,code_daryaft,name_daryaft)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@daryaft,@sanad_daryaft,@code_chek,@code_daryaft,@name_daryaft)"

                            ' This insert takes salmali from Form_main.TextBox5, while every query
                            ' and delete here uses codesalmali.
                            comm.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            If dssaz.Tables("chek_nazde_sandog").Rows.Count > 0 Then
                                ' r is the year's maximum plus the grid index plus one, not a
                                ' count of inserted rows. With a maximum of 40, the row at index 2
                                ' gets 43, and unticked rows before it leave gaps. The maximum is
                                ' read once before the loop and is not refreshed between inserts.
                                comm.Parameters.AddWithValue("@r", Val(Val(dssaz.Tables("chek_nazde_sandog").Rows(0)(0).ToString()) + i + 1))
                            Else
                                comm.Parameters.AddWithValue("@r", i + 1)
                            End If

                            comm.Parameters.AddWithValue("@mablag", Val(DataGridView3.Rows(i).Cells(1).Value.ToString))
                            comm.Parameters.AddWithValue("@sh_chek", Trim(DataGridView3.Rows(i).Cells(2).Value.ToString))
                            comm.Parameters.AddWithValue("@date_chek", DataGridView3.Rows(i).Cells(3).Value.ToString)
                            comm.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView3.Rows(i).Cells(4).Value.ToString))
                            comm.Parameters.AddWithValue("@sh_jari", Trim(DataGridView3.Rows(i).Cells(5).Value.ToString))
                            comm.Parameters.AddWithValue("@name_bang", Trim(DataGridView3.Rows(i).Cells(6).Value.ToString))
                            comm.Parameters.AddWithValue("@code_pay", Trim(DataGridView3.Rows(i).Cells(8).Value.ToString))
                            comm.Parameters.AddWithValue("@name_pay", Trim(DataGridView3.Rows(i).Cells(9).Value.ToString))
                            comm.Parameters.AddWithValue("@daryaft", Trim(DataGridView3.Rows(i).Cells(14).Value.ToString))
                            comm.Parameters.AddWithValue("@sanad_daryaft", Trim(DataGridView3.Rows(i).Cells(15).Value.ToString))
                            comm.Parameters.AddWithValue("@code_chek", Val((DataGridView3.Rows(i).Cells(19).Value.ToString)))
                            ' code_daryaft and name_daryaft are always stored as empty strings on
                            ' this path.
                            comm.Parameters.AddWithValue("@code_daryaft", "")
                            comm.Parameters.AddWithValue("@name_daryaft", "")
                            comm.ExecuteNonQuery()
                            '--------------------------------------------------------------
                            Dim comm4 As SqlCommand = New SqlCommand
                            comm4.Connection = Form_voroda.con
                            ' code_chek is passed as the text of Val of column 19, so "12" and "
                            ' 12 " both become "12".
                            comm4.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView3.Rows(i).Cells(19).Value.ToString)))
                            comm4.Parameters.AddWithValue("@salmali", codesalmali & "")
                            ' Only the sanad2 lines of the entry type fixed in this query are
                            ' removed for the cheque. The cheque then leaves chek_vosoly_moshtary,
                            ' and both deletes reuse the same two parameters.
                            comm4.CommandText = " delete from sanad2 where noe_atf='نقد کردن چک' and  code_chek=@code_chek and salmali=@salmali"
                            comm4.CommandType = CommandType.Text
                            comm4.ExecuteNonQuery()
                            comm4.Connection = Form_voroda.con
                            comm4.CommandText = " delete from chek_vosoly_moshtary where code_chek=@code_chek and salmali=@salmali"
                            comm4.CommandType = CommandType.Text
                            comm4.ExecuteNonQuery()
                        End If
                    Next
                    ' The @salmali parameter added earlier is still on the SelectCommand, so only
                    ' the text changes, and the result lands in a second table of the same
                    ' DataSet.
                    da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_nazde_bank  where   salmali=@salmali"
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(dssaz, "chek_nazde_bank")
                    For i As Integer = 0 To DataGridView3.Rows.Count - 1
                        ' Column 18 selects the bank path, with the same blank or "0" exclusion
                        ' that column 17 has above.
                        If DataGridView3.Rows(i).Cells(7).Value = "true" And (Trim(DataGridView3.Rows(i).Cells(18).Value.ToString) <> "" And Trim(DataGridView3.Rows(i).Cells(18).Value.ToString) <> "0") Then

                            Dim comm As SqlCommand = New SqlCommand
                            comm.Connection = Form_voroda.con
                            comm.CommandText = "insert into chek_nazde_bank(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,code_bank,name_bank,daryaft,sanad_daryaft,sanad_darjaryan,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_bank,@name_bank,@daryaft,@sanad_daryaft,@sanad_darjaryan,@code_chek)"
                            comm.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)

                            If dssaz.Tables("chek_nazde_bank").Rows.Count > 0 Then
                                ' Numbering follows the same max-plus-index rule as the on-hand
                                ' loop, but against chek_nazde_bank's own maximum.
                                comm.Parameters.AddWithValue("@r", Val(Val(dssaz.Tables("chek_nazde_bank").Rows(0)(0).ToString()) + i + 1))
                            Else
                                comm.Parameters.AddWithValue("@r", i + 1)
                            End If

                            comm.Parameters.AddWithValue("@mablag", Val(DataGridView3.Rows(i).Cells(1).Value.ToString))
                            comm.Parameters.AddWithValue("@sh_chek", Trim(DataGridView3.Rows(i).Cells(2).Value.ToString))
                            comm.Parameters.AddWithValue("@date_chek", Trim(DataGridView3.Rows(i).Cells(3).Value.ToString))
                            comm.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView3.Rows(i).Cells(4).Value.ToString))
                            comm.Parameters.AddWithValue("@sh_jari", Trim(DataGridView3.Rows(i).Cells(5).Value.ToString))
                            comm.Parameters.AddWithValue("@name_bang", Trim(DataGridView3.Rows(i).Cells(6).Value.ToString))
                            comm.Parameters.AddWithValue("@code_pay", Trim(DataGridView3.Rows(i).Cells(8).Value.ToString))
                            comm.Parameters.AddWithValue("@name_pay", Trim(DataGridView3.Rows(i).Cells(9).Value.ToString))
                            comm.Parameters.AddWithValue("@code_bank", Trim(DataGridView3.Rows(i).Cells(12).Value.ToString))
                            comm.Parameters.AddWithValue("@name_bank", Trim(DataGridView3.Rows(i).Cells(13).Value.ToString))
                            comm.Parameters.AddWithValue("@daryaft", Trim(DataGridView3.Rows(i).Cells(14).Value.ToString))
                            comm.Parameters.AddWithValue("@sanad_daryaft", Trim(DataGridView3.Rows(i).Cells(15).Value.ToString))
                            ' sanad_darjaryan and the bank code and name from columns 12, 13 and
                            ' 16 are stored only on this bank path.
                            comm.Parameters.AddWithValue("@sanad_darjaryan", Trim(DataGridView3.Rows(i).Cells(16).Value.ToString))
                            comm.Parameters.AddWithValue("@code_chek", Val((DataGridView3.Rows(i).Cells(19).Value.ToString)))
                            comm.ExecuteNonQuery()
                            '--------------------------------------------------------------
                            Dim comm4 As SqlCommand = New SqlCommand
                            comm4.Connection = Form_voroda.con
                            comm4.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView3.Rows(i).Cells(19).Value.ToString)))
                            comm4.Parameters.AddWithValue("@salmali", codesalmali & "")
                            ' This delete targets the other entry type named here, again limited
                            ' to this cheque and year.
                            comm4.CommandText = " delete from sanad2 where noe_atf='وصول چک' and  code_chek=@code_chek and salmali=@salmali"
                            comm4.CommandType = CommandType.Text
                            comm4.ExecuteNonQuery()
                            ' This removes every sanad1 header in the year that has no sanad2 line
                            ' left, not only this cheque's header. The on-hand loop above never
                            ' runs this cleanup.
                            comm4.CommandText = " delete from  sanad1 where code_s not in (select code_s from sanad2 where  salmali=@salmali) and salmali=@salmali "
                            comm4.CommandType = CommandType.Text
                            comm4.ExecuteNonQuery()
                            comm4.Connection = Form_voroda.con
                            ' If the same row already went through the on-hand loop, its
                            ' chek_vosoly_moshtary row is gone and this delete affects nothing.
                            comm4.CommandText = " delete from chek_vosoly_moshtary where code_chek=@code_chek and salmali=@salmali"
                            comm4.CommandType = CommandType.Text
                            comm4.ExecuteNonQuery()
                        End If
                    Next
                    dssaz = Nothing
                    TextBox13.Clear()
                    ' TextBox13 is reset to 1 only after a confirmed run through both loops.
                    TextBox13.Text = 1
                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

End Class
