' Handles two jobs for paid cheques on this form: reversing the accounting voucher that a saved
' form produced, and keeping each cheque's status in step with the selection checkbox in the grid.
' b_sabt runs from the third toolbar button. It passes a chain of guards (button enabled, record
' lock, closed accounts, voucher lock, voucher already posted) before it deletes voucher lines and
' clears the form's voucher number. endedit runs after every grid cell edit. It writes or removes
' a link row in PardakhtAmaliyat2, moves the cheque's status in pardakht2 according to which of
' r1, r2 or r3 is checked, and refreshes the total and count boxes. Every query is filtered by the
' shared id_salmali and the five code_ fields, and both routines end by calling set_sabt.
Option Compare Text

Imports COMMObj
Imports CustomComponent
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Partial Public Class Form_Kh_PardakhtAmaliyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reverses the voucher linked to form t1. Each failing guard jumps to e1 with the database
    ''' untouched; rows are deleted only after the user confirms with Yes.
    ''' </summary>
    Private Sub b_sabt()
        ' The check sits inside the routine, so any caller, not just the click handler, is refused
        ' while the button is disabled.
        If ToolStripButton3.Enabled = False Then
            Exit Sub

        End If
        ' A False from test_shabake is reported as the form code being open by the user held in
        ' namekarbar, and focus returns to t1.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            GoTo e1
        End If
        Dim ds As DataTable
        ds = New DataTable
        ' Any sanad row of type 1 or 2 for this fiscal year and these organisation codes counts as
        ' closed accounts, and reversal stops.
        ds = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If ds.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            GoTo e1
        End If
        Try
            ' t3 holds the voucher number. When it is empty the form was never posted, and control
            ' falls to the message in the Else branch.
            If Trim(t3.Text) <> "" Then
                Dim dr As New SqlDataAdapter
                Dim ds1 As New DataSet
                Dim exq As Exception
                dr.SelectCommand = New SqlCommand
                dr.SelectCommand.Connection = ClsFunction.setconsys()
                ' A FrmFlagShow row for Form_sanad_h with this voucher code marks the voucher as
                ' open in another session; a match blocks reversal and names the user from
                ' NameKarbar.
                dr.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName='Form_sanad_h'  and code =" & Val(t3.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
                dr.SelectCommand.CommandType = CommandType.Text
                ' Fill errors are swallowed here. If the table was never created, the Rows access
                ' below throws and the outer Catch shows the message.
                Try
                    dr.Fill(ds1, "sanad1")
                Catch exq

                End Try
                If ds1.Tables("sanad1").Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " سند شماره " & t3.Text & " توسط کاربر " & Trim(ds1.Tables("sanad1").Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    GoTo e1
                End If

                Dim ds2 As New DataTable
                ds2 = objDbfunctions.FunQry("select sabt_m from sanad1 where  code_s =" & Val(t3.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                ' With no sanad1 header row for the voucher, the routine ends silently without a
                ' message.
                If ds2.Rows.Count < 1 Then
                    GoTo e1
                End If
                ' A True sabt_m means the voucher itself is posted. It must be reverted on the
                ' voucher side before this form can release it.
                If ds2.Rows(0).Item(0) = True Then
                    Pmsgbox.ShowMessage(1, "  سند شماره  " & t3.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    GoTo e1
                End If

                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & t1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    Dim cm12 As New SqlCommand
                    cm12.Connection = ClsFunction.setcon()
                    ' The checked radio picks which noe_atf label is matched, so only lines of the
                    ' current operation type that refer to this form (sh_atf = t1) are deleted. If
                    ' none of r1, r2 or r3 is checked, the command text stays empty and
                    ' ExecuteNonQuery raises. The outer Catch then reports it, and
                    ' PardakhtAmaliyat1 is left unchanged.
                    If r1.Checked = True Then
                        cm12.CommandText = " delete from  sanad2  where code_s=" & Val(t3.Text) & " and  sh_atf=@sh_atf and " & ClsFunction.toPersianSQL(" noe_atf =N'وصول چک پرداختی' ") & " and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    End If
                    If r2.Checked = True Then
                        cm12.CommandText = " delete from  sanad2  where code_s=" & Val(t3.Text) & " and  sh_atf=@sh_atf and  " & ClsFunction.toPersianSQL(" noe_atf  =N'برگشت چک پرداختی' ") & " and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    End If
                    If r3.Checked = True Then
                        cm12.CommandText = " delete from  sanad2  where code_s=" & Val(t3.Text) & " and  sh_atf=@sh_atf and  " & ClsFunction.toPersianSQL(" noe_atf =N'عودت چک پرداختی' ") & "  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "

                    End If
                    cm12.CommandType = CommandType.Text
                    cm12.Parameters.AddWithValue("@sh_atf", t1.Text)
                    cm12.ExecuteNonQuery()


                    Dim cm1 As New SqlCommand
                    cm1.Connection = ClsFunction.setcon()
                    ' Setting code_s to 0 unlinks the form from the voucher. Together with
                    ' clearing t3, this makes the form read as unposted.
                    cm1.CommandText = " update PardakhtAmaliyat1 set code_s=@code_s where code=@code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    cm1.CommandType = CommandType.Text
                    cm1.Parameters.AddWithValue("@code_s", 0)
                    cm1.Parameters.AddWithValue("@code", t1.Text)


                    cm1.ExecuteNonQuery()
                    t3.Text = ""
                    ' set_sabt runs after t3 is cleared, so it sees the unposted state.
                    set_sabt()

                End If
            Else
                Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
e1:
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        b_sabt()
    End Sub

    ''' <summary>
    ''' Runs after any cell edit in DataGridView1, but changes data only for the selection column,
    ''' index 6. The cells read here are 1 amount, 2 cheque number, 3 date, 4 account number and 10
    ''' cheque id, plus 11 and 13, which are stored as vaziatgabli and vaziatgabliF.
    ''' </summary>
    Private Sub endedit()
        Try
            Dim dt10 As New DataTable
            ' A pardakht2 row in a later fiscal year with code_d 0 and the same amount, number,
            ' date and account means the cheque was carried forward, so the edit is cancelled. Any
            ' error in this check, such as a missing current row, is ignored and processing
            ' continues.
            dt10 = objDbfunctions.FunQry("select * from pardakht2 where   salmali>'" & id_salmali & "'  and  code_d=0 and mablag_chek='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'  and sh_chek='" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'  and date_chek='" & Replace(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString), "'", "''") & "' and sh_jari='" & Replace(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString), "'", "''") & "' ", ClsFunction.DataType.DataTable)
            If dt10.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "چک مورد نظر به سال بعد منتقل شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CancelEdit()


                Exit Sub
            End If
        Catch ex As Exception

        End Try

        Try
            Try
                ' Edits in any other column, or having no current cell, exit here. They also skip
                ' the totals refresh and set_sabt at the end.
                If DataGridView1.CurrentCell.ColumnIndex <> 6 Then Exit Sub

            Catch ex As Exception
                Exit Sub
            End Try

            If DataGridView1.CurrentRow.Cells(6).Value = True Then
                Try
                    ' chek_in_sandog decides whether the cheque in this row may be selected. On
                    ' False the checkbox is reverted so the grid matches the database.
                    If chek_in_sandog(DataGridView1.CurrentCell.RowIndex, 1) = False Then
                        DataGridView1.CurrentRow.Cells(6).Value = False
                        Exit Sub
                    End If
                Catch ex As Exception
                    Exit Sub
                End Try

                Dim cm123 As New SqlCommand
                cm123.Connection = ClsFunction.setcon()
                ' The link row is inserted first, and the status updates below sit in the same
                ' Try. If the insert fails, the status is not changed, the checkbox is cleared and
                ' the error is shown.
                cm123.CommandText = "insert into PardakhtAmaliyat2(salmali,code,id_chek,sh_chek, code_a, code_sh, code_b, code_da, code_dy,entakhab,vaziatgabli,vaziatgabliF)values(@salmali,@code,@id_chek,@sh_chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@entakhab,@vaziatgabli,@vaziatgabliF)"

                cm123.Parameters.AddWithValue("@salmali", id_salmali)
                cm123.Parameters.AddWithValue("@code", t1.Text)
                cm123.Parameters.AddWithValue("@id_chek", CDec(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                cm123.Parameters.AddWithValue("@sh_chek", Val(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                cm123.Parameters.AddWithValue("@code_a", code_a)
                cm123.Parameters.AddWithValue("@code_sh", code_sh)
                cm123.Parameters.AddWithValue("@code_b", code_b)
                cm123.Parameters.AddWithValue("@code_da", code_da)
                cm123.Parameters.AddWithValue("@code_dy", code_dy)
                ' Rows written here always have entakhab set to 1; unselecting deletes the row
                ' instead of setting it to 0.
                cm123.Parameters.AddWithValue("@entakhab", 1)
                cm123.Parameters.AddWithValue("@vaziatgabli", Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString))
                cm123.Parameters.AddWithValue("@vaziatgabliF", Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString))
                Try
                    cm123.ExecuteNonQuery()

                    ' The new status follows the radio: r1 writes vosokshode, r2 bargashti and r3
                    ' odati. With none checked, the link row exists but the status stays as it
                    ' was.
                    If r1.Checked = True Then
                        objDbfunctions.FunQry("update pardakht2 set vaziat='vosokshode',vaziat_farsi=N'وصول شده' where id='" & CDec(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    End If
                    If r2.Checked = True Then
                        objDbfunctions.FunQry("update pardakht2 set vaziat='bargashti',vaziat_farsi=N'برگشتی' where id='" & CDec(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    End If
                    If r3.Checked = True Then
                        objDbfunctions.FunQry("update pardakht2 set vaziat='odati',vaziat_farsi=N'عودت شده' where id='" & CDec(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    End If

                Catch exq As Exception
                    DataGridView1.CurrentRow.Cells(6).Value = False
                    Pmsgbox.ShowMessage(1, exq.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try


            Else
                ' Unselecting removes this cheque's link row and sets its status to nazdesandog,
                ' whatever vaziatgabli value was saved when it was selected.
                objDbfunctions.FunQry(" delete from   PardakhtAmaliyat2 where code=" & Val(t1.Text) & " and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and id_chek='" & CDec(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update pardakht2 set  vaziat='nazdesandog',vaziat_farsi=N'نزد صندوق' where id='" & CDec(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            End If
        Catch ex As Exception

        End Try

        Try
            ' t5 gets the sum of selected amounts for this form. SUM always returns one row, so
            ' with no cheques the value is DBNull, its text is empty and Val gives 0. The box then
            ' shows "0" instead of being blank.
            dt = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        PardakhtAmaliyat_show where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t5.Clear()
                t5.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                t5.Clear()
            End If

            ' t6 shows the number of rows, not a sum. For example, three selected cheques of any
            ' amounts show "3", and with none the box is cleared.
            dt = objDbfunctions.FunQry(" SELECT  (mablag_chek)  FROM        PardakhtAmaliyat_show where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t6.Clear()
                t6.Text = dt.Rows.Count
            Else
                t6.Clear()
            End If
        Catch ex As Exception

        End Try

        ' Reached after every selection change in column 6, including failed inserts, so the save
        ' controls reflect the current state.
        set_sabt()
    End Sub

    ''' <summary>
    ''' Fires for every cell edit; endedit does the column filtering itself.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        endedit()

    End Sub



End Class
