' Lets the user insert, delete, save and un-register the line rows of the sheet whose number is in
' TextBox1. Detail rows are stored in soratVazyat2 and the sheet header in soratVazyat1. Every
' statement is limited to the scope held in set_data: id_salmali, code_a, code_sh, code_b, code_da
' and code_dy. After each change the grid is rebuilt through db_show, and the cursor is put back
' by row index. The document number in t4 links the sheet to sanad records: a non-zero value
' blocks row deletion, and b_sabt clears it. Option Compare Text makes the file's string
' comparisons case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts an empty row before the current grid row. It first opens a gap in the r numbering,
    ''' then inserts a new row with mab_bad 0, then reloads the grid and returns the cursor to the
    ''' same row index.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' Commits any pending cell edit so the cell values read below are current. A failure
            ' here is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ' With a blank sheet number or an empty grid nothing is inserted, but enter_moshkhat still
        ' runs at the end.
        If Trim(TextBox1.Text) <> "" Then
            If DataGridView1.Rows.Count > 0 Then

                Try

                    ' If CurrentCell is Nothing, reading Selected throws, and the Catch shows the
                    ' same "select a row" message.
                    If DataGridView1.CurrentCell.Selected = False Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End Try

                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = Fensaro.set_data.con

                ' Shifts every row of this sheet whose r is at or above the current row's column 0
                ' value. For example, if column 0 and column 15 both hold 3, rows 3, 4 and 5
                ' become 4, 5 and 6, and the insert below takes r = 3.
                cmd.CommandText = " update soratVazyat2 set r= r+1  where code_s=@code_s" & " and salmali='" & set_data.id_salmali.ToString & "'" & " and r>='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                cmd.Parameters.AddWithValue("@code_s", TextBox1.Text)
                cmd.CommandType = CommandType.Text
                Try
                    ' If the shift fails, the method exits before inserting, so no row is added on
                    ' top of an r value that was never freed.
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                Dim e53 As Integer = CInt(Val(DataGridView1.CurrentRow.Cells(15).Value.ToString))

                Dim cmd1 As New SqlClient.SqlCommand
                cmd1.Connection = Fensaro.set_data.con
                cmd1.CommandText = "insert into soratVazyat2(salmali,code_s,r,mab_bad,code_a,code_sh,code_b,code_da,code_dy,sharh_articl)values(@salmali,@code_s,@r,@mab_bad,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sharh_articl)"
                cmd1.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                cmd1.Parameters.AddWithValue("@code_s", TextBox1.Text)
                ' The new row's r comes from column 15 of the current row, while the shift above
                ' used column 0.
                cmd1.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(15).Value.ToString))
                cmd1.Parameters.AddWithValue("@mab_bad", 0)
                cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                ' copysharhkoliSoratrize decides whether the new row copies the trimmed TextBox3
                ' text or starts with an empty description.
                If copysharhkoliSoratrize = False Then
                    cmd1.Parameters.AddWithValue("@sharh_articl", "")
                Else : cmd1.Parameters.AddWithValue("@sharh_articl", TextBox3.Text.Trim)
                End If
                cmd1.ExecuteNonQuery()
                ' The index is captured before db_show rebuilds the rows, and column 2 of that
                ' same index is made current afterwards.
                Dim p As Integer = DataGridView1.CurrentCell.RowIndex
                db_show()

                DataGridView1.CurrentCell = DataGridView1.Rows(p).Cells(2)
                ' Marks the cell selected only when at least one row is displayed.
                If DataGridView1.DisplayedRowCount(True) > 0 Then
                    DataGridView1.CurrentCell.Selected = True
                End If
            End If
        End If
        ' Runs on every path that does not exit early, including when the guards above skip the
        ' insert.
        Call enter_moshkhat()
    End Sub

    ''' <summary>
    ''' Deletes the current row after confirmation, but only while no document number is linked in
    ''' t4. It then reloads the grid, saves through sabt1 and calls enter_moshkhat.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Try
            ' Val of a blank t4 is 0, so both a blank and a zero value allow deletion. Any other
            ' value shows the "already registered" message instead.
            If Val(t4.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then

                    ' A sheet with a single row cannot lose it. This path exits and skips sabt1.
                    If DataGridView1.Rows.Count = 1 Then
                        Pmsgbox.ShowMessage(1, "ردیف یک قابل حذف نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Exit Sub
                    End If

                    If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = Fensaro.set_data.con
                        ' The row is matched by the r value in column 15, while the confirmation
                        ' prompt shows the column 0 value.
                        cmd.CommandText = " delete from soratVazyat2 where r='" & DataGridView1.CurrentRow.Cells(15).Value & "' and code_s=@code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                        cmd.Parameters.AddWithValue("@code_s", TextBox1.Text)
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()

                        Dim index As Integer
                        ' Chooses the row to return to after reload. With 5 rows and the last one
                        ' (index 4) deleted, index becomes 3. Deleting index 2 keeps index 2,
                        ' which now holds the row that followed.
                        If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                            index = DataGridView1.CurrentCell.RowIndex - 1
                        Else : index = DataGridView1.CurrentCell.RowIndex
                        End If
                        db_show()
                        ' An index that falls outside the reloaded rows is ignored here.
                        Try
                            DataGridView1.CurrentCell = DataGridView1.Rows(index).Cells(1)
                        Catch ex As Exception
                        End Try
                        If DataGridView1.DisplayedRowCount(True) > 0 Then
                            DataGridView1.CurrentCell.Selected = True

                        End If
                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, "برگه شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' sabt1 also runs when the user answers No or when the "registered" message was shown.
        ' Only the exception path and the single-row path skip it.
        sabt1()

        Call enter_moshkhat()

    End Sub

    ''' <summary>
    ''' Cleans up the current sheet. It drops detail rows with no amounts or no code_h, then drops
    ''' the header if no detail rows remain.
    ''' </summary>
    Private Sub del_k()
        Dim comand88 As New SqlClient.SqlCommand
        comand88.Connection = Fensaro.set_data.con
        ' code_s must equal both id and TextBox1. A row is removed when mab_bad and mab_bes are
        ' both 0, or when code_h is '0', empty or null.
        comand88.CommandText = " delete from  soratVazyat2  where code_s='" & CStr(id) & "' and code_s=@code_s and (((mab_bad=0) and (mab_bes=0)) or (code_h='0' or code_h is null or code_h='')) and salmali='" & CStr(set_data.id_salmali) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        comand88.Parameters.AddWithValue("@code_s", Trim(TextBox1.Text))
        comand88.CommandType = CommandType.Text
        comand88.ExecuteNonQuery()

        ' Reuses comand88, so @code_s is still attached. This must run after the first delete,
        ' because the header is removed only when the NOT IN subquery finds no remaining
        ' soratVazyat2 rows for the sheet.
        comand88.CommandText = " delete from  soratVazyat1 where  code_s='" & CStr(id) & "' and code_s=@code_s and   code_s not in (select  code_s from soratVazyat2 where   code_s='" & CStr(id) & "' and code_s=@code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "') and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        comand88.CommandType = CommandType.Text
        comand88.ExecuteNonQuery()

    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Call ne()
    End Sub

    ''' <summary>
    ''' Validates and prepares the sheet for registration. It saves, cleans and reloads first, then
    ''' checks the totals, and finally opens Form_sabt_sanada modally.
    ''' </summary>
    Private Sub sabt()
        Try
            ' Clearing the current cell takes the grid out of edit mode before EndEdit, so the
            ' last typed value is kept.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try

        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Dim dt23 = New DataTable
        ' Any sanad row with noe 1 or 2 in this scope means the accounts are closed, and nothing
        ' is saved.
        dt23 = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt23.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If DataGridView1.Rows.Count > 0 Then

        End If
        ' When chek_date rejects TextBox2 the method does nothing further.
        If chek_date(Trim(TextBox2.Text)) = False Then
        Else

            ' Order matters: sabt1 saves, del_k removes empty rows, and db_show reloads. The
            ' checks below then read the text boxes after that reload.
            sabt1()

            del_k() 'رکورد های که کل ویزیت == صفر است حذف شود

            db_show()

            ' Commas are stripped before Val. For example, "1,250,000" becomes 1250000 and passes,
            ' while a blank or "0" total stops the save.
            If Val(Replace(TextboxX_fensaro1.Text, ",", "")) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' A non-zero TextboxX_fensaro4 stops the save with the "not balanced" message.
            If Not Val(TextboxX_fensaro4.Text) = 0 Then
                Pmsgbox.ShowMessage(1, "سند تراز نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If DataGridView1.Rows.Count > 0 Then
                Try
                    DataGridView1.EndEdit()
                Catch ex As Exception
                End Try
                ' Resets the shared values read by the registration dialog. The integer copies are
                ' set from the same "0" strings, so each one starts at 0.
                date_sanad = ""
                Shomare_sanad = ""
                CodeHpay = ""
                gpay = "0"
                kpay = "0"
                mpay = "0"
                t1pay = "0"
                t2pay = "0"
                SumMabpay = "0"
                g1 = CInt(gpay)
                k1 = CInt(kpay)
                m1 = CInt(mpay)
                t1 = CInt(t1pay)
                t2 = CInt(t2pay)

            End If

            ' The dialog is opened modally, so this method waits until it closes.
            Form_sabt_sanada.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Undoes the registration of the sheet. Once confirmed, it removes the sanad2 link rows,
    ''' clears the sheet's IdSanad and the detail rows' document references, then resets t4 and
    ''' reloads.
    ''' </summary>
    Private Sub b_sabt()

        ' Nothing happens while ToolStripButton1 is disabled.
        If ToolStripButton1.Enabled = False Then
            Exit Sub
        End If


        Dim datatable2 As DataTable
        Dim dataadapter1 As SqlDataAdapter
        Dim dataset1 As DataSet
        Dim dt23 = New DataTable
        dt23 = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt23.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' A blank t4 means the sheet was never registered, so only a message is shown.
            If Not Trim(t4.Text) = "" Then

                dataadapter1 = New SqlDataAdapter
                dataset1 = New DataSet
                dataadapter1.SelectCommand = New SqlCommand
                ' The lock check runs on the separate con_Sys connection. A FrmFlagShow row for
                ' Form_sanad_h with this code means the document is open, and NameKarbar from that
                ' row is shown.
                dataadapter1.SelectCommand.Connection = Fensaro.set_data.con_Sys
                dataadapter1.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName='Form_sanad_h'  and code =" & Val(t4.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                dataadapter1.SelectCommand.CommandType = CommandType.Text
                dataadapter1.Fill(dataset1, "sanad1")
                If dataset1.Tables("sanad1").Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " سند شماره " & t4.Text & " توسط کاربر " & Trim(dataset1.Tables("sanad1").Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                datatable2 = New DataTable
                datatable2 = objDbfunctions.FunQry("select sabt_m from sanad1 where  code_s =" & Val(t4.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                ' If sanad1 has no row for this document number, the method exits without a
                ' message.
                If datatable2.Rows.Count < 1 Then
                    Exit Sub
                End If
                ' When sabt_m is True the document itself is registered, and it must be reverted
                ' before the sheet can be.
                If datatable2.Rows(0)(0) = True Then
                    Pmsgbox.ShowMessage(1, "  سند شماره  " & t4.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Fensaro.set_data.con
                    ' Removes the sanad2 rows that reference this sheet through sh_atf. The
                    ' noe_atf label is passed through ClsFunction.toPersianSQL.
                    cmd.CommandText = " delete from  sanad2  where code_s=" & Val(t4.Text) & " and  sh_atf=@sh_atf and  " & ClsFunction.toPersianSQL(" noe_atf=N'صورت وضعیت' ") & " and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                    cmd.Parameters.AddWithValue("@sh_atf", TextBox1.Text)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()



                    Dim cmd1 As New SqlClient.SqlCommand
                    cmd1.Connection = Fensaro.set_data.con
                    ' Sets the header's IdSanad to an empty string, which detaches the sheet from
                    ' the document.
                    cmd1.CommandText = " update soratVazyat1 set IdSanad=@IdSanad where code_s=@code_s and salmali='" & CStr(set_data.id_salmali) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                    cmd1.CommandType = CommandType.Text
                    cmd1.Parameters.AddWithValue("@IdSanad", "")
                    cmd1.Parameters.AddWithValue("@code_s", TextBox1.Text)
                    cmd1.ExecuteNonQuery()

                    Dim cmd2 As New SqlClient.SqlCommand
                    cmd2.Connection = Fensaro.set_data.con
                    ' Only detail rows whose code_ssanad equals the t4 number are reset to '0' in
                    ' both RSanad and code_ssanad.
                    cmd2.CommandText = "update  soratVazyat2 set RSanad='0',code_ssanad='0'  where   code_ssanad=@code_ssanad and   code_s=@code_s and salmali='" & CStr(set_data.id_salmali) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                    cmd2.CommandType = CommandType.Text
                    cmd2.Parameters.AddWithValue("@code_ssanad", Trim(t4.Text))
                    cmd2.Parameters.AddWithValue("@code_s", Trim(TextBox1.Text))
                    cmd2.ExecuteNonQuery()

                    ' After the three statements, t4 and RSanad are reset and kali_kardan_chek is
                    ' called with 0 before the grid is reloaded.
                    t4.Text = ""
                    RSanad = 0
                    Form_moshakhasat_chek2.kali_kardan_chek(CStr(Val(Form_moshakhasat_chek2.t1.Text)), 0)
                    db_show()

                End If
            Else
                Pmsgbox.ShowMessage(1, " برگه شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' The statements above run one after another, so when a later one throws, the earlier
            ' ones stay applied and only the message is shown.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        Try
            ' The current cell is cleared only when control reaches the end. Every Exit Sub above
            ' returns before this point.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try


    End Sub
End Class
