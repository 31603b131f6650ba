' Registers a cheque-return form as an accounting voucher, and reverses that registration. sabt
' and b_sabt start with the same guards: their toolbar button must be enabled, test_shabake must
' pass, and no sanad row of noe 1 or 2 may exist for the current fiscal year and the five code_*
' scope values. sabt then runs sabt_ereor, selects c1's second tab, calls db_show and sabt1 in
' that order, and opens Form_sabt_sanada modally. b_sabt reads the voucher number from t3 and
' checks the open-voucher flags and the voucher's sabt_m state. If those allow it, it deletes this
' form's sanad2 lines and resets the form's code_s to 0.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Odat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any failed guard returns early, so the save steps at the end run only after every check has
    ''' passed.
    ''' </summary>
    Private Sub sabt()
        ' Checking the button's state blocks the save even when sabt is called from code rather
        ' than from the click handler.
        If Me.SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If

        ' When test_shabake fails, the message names namekarbar as the user holding code t1, and
        ' focus goes back to t1.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If


        Dim dts2 As New DataTable
        ' A sanad row of noe 1 or 2 in this fiscal year and code scope means the accounts are
        ' closed, so registration stops. The code_* conditions appear twice, which does not change
        ' the rows matched.
        dts2 = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dts2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
        Catch ex As Exception

        End Try
        ' sabt_ereor runs after the closing check, so its validation only happens for an open
        ' period, and a False result stops the save.
        If sabt_ereor() = False Then
            Exit Sub
        End If
        ' The tab is switched before db_show and sabt1, so both run with the second tab selected.
        c1.SelectedIndex = 1
        db_show()
        sabt1()

        ' The voucher dialog opens only after sabt1 returns, and sabt does not return until the
        ' dialog is closed.
        Form_sabt_sanada.ShowDialog()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        sabt()

    End Sub
    ''' <summary>
    ''' Undoes a registration; its guards match sabt but depend on ToolStripButton3.
    ''' </summary>
    Private Sub b_sabt()

        If Me.ToolStripButton3.Enabled = False Then
            Exit Sub
        End If
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        Dim dts2 As New DataTable
        dts2 = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dts2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try


            ' An empty or blank t3 means no voucher is linked, so the Else branch only reports
            ' that the form is not registered.
            If Not Trim(t3.Text) = "" Then


                Dim da1 As SqlDataAdapter = New SqlDataAdapter
                Dim ds1 As DataSet = New DataSet
                da1.SelectCommand = New SqlCommand()
                da1.SelectCommand.Connection = ClsFunction.setconsys()
                ' A FrmFlagShow row for Form_sanad_h with this voucher number means the voucher is
                ' open elsewhere. The user's NameKarbar is shown and nothing changes. This query
                ' uses setconsys, not setcon.
                da1.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName='Form_sanad_h'  and code =@code and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
                da1.SelectCommand.CommandType = CommandType.Text
                ' Val reads the leading number of the text, so "125" gives 125 and "12a" gives 12.
                da1.SelectCommand.Parameters.AddWithValue("@code", Val(t3.Text))
                da1.SelectCommand.Parameters.AddWithValue("@salmali", Val(id_salmali))
                da1.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da1.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da1.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da1.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da1.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    ' Fill errors are swallowed here. The later Tables("sanad1") lookup then
                    ' throws, and the outer Catch shows that error.
                    da1.Fill(ds1, "sanad1")
                Catch ex As Exception

                End Try
                If ds1.Tables("sanad1").Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " سند شماره " & t3.Text & " توسط کاربر " & Trim(ds1.Tables("sanad1").Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If


                Dim dts1 As New DataTable
                dts1 = objDbfunctions.FunQry("select sabt_m from sanad1 where  code_s =" & Val(t3.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)


                ' If the voucher has no sanad1 row, the method exits without a message and without
                ' changes.
                If dts1.Rows.Count < 1 Then
                    Exit Sub
                End If
                ' When sabt_m is True the voucher itself is posted, so only a notice asking to
                ' reverse it first is shown.
                If dts1.Rows(0)(0) = True Then
                    Pmsgbox.ShowMessage(1, "  سند شماره  " & t3.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & t1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim sqlcomm As New SqlCommand
                        sqlcomm.Connection = ClsFunction.setcon()
                        ' Only the voucher lines whose sh_atf is this form's number and whose
                        ' noe_atf equals the fixed literal are deleted, so other lines of voucher
                        ' code_s stay.
                        sqlcomm.CommandText = " delete from  sanad2  where code_s=@code_s and  sh_atf=@sh_atf and noe_atf =N'عودت چک' and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                        sqlcomm.CommandType = CommandType.Text
                        sqlcomm.Parameters.AddWithValue("@code_s", Val(t3.Text))
                        sqlcomm.Parameters.AddWithValue("@sh_atf", t1.Text)
                        sqlcomm.Parameters.AddWithValue("@salmali", CStr(id_salmali))
                        sqlcomm.Parameters.AddWithValue("@code_a", code_a)
                        sqlcomm.Parameters.AddWithValue("@code_sh", code_sh)
                        sqlcomm.Parameters.AddWithValue("@code_b", code_b)
                        sqlcomm.Parameters.AddWithValue("@code_da", code_da)
                        sqlcomm.Parameters.AddWithValue("@code_dy", code_dy)
                        ' The delete and the update run as separate commands. If the update fails,
                        ' the lines are already deleted but code_s keeps its old value.
                        sqlcomm.ExecuteNonQuery()

                        Dim sqlnew As New SqlCommand
                        sqlnew.Connection = ClsFunction.setcon()
                        sqlnew.CommandText = " update odat_chek_dayafti1 set code_s=@code_s where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                        sqlnew.CommandType = CommandType.Text
                        ' Writing 0 to code_s detaches the form from its voucher.
                        sqlnew.Parameters.AddWithValue("@code_s", 0)
                        sqlnew.Parameters.AddWithValue("@code", t1.Text)
                        sqlnew.Parameters.AddWithValue("@salmali", CStr(id_salmali))
                        sqlnew.Parameters.AddWithValue("@code_a", code_a)
                        sqlnew.Parameters.AddWithValue("@code_sh", code_sh)
                        sqlnew.Parameters.AddWithValue("@code_b", code_b)
                        sqlnew.Parameters.AddWithValue("@code_da", code_da)
                        sqlnew.Parameters.AddWithValue("@code_dy", code_dy)
                        sqlnew.ExecuteNonQuery()
                        ' t3 is cleared to match the removed link, and set_sabt is called only
                        ' after both database commands have succeeded.
                        t3.Text = ""
                        set_sabt()
                    End If

                End If


            Else
                Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' Any exception during the reversal, including command failures, is shown in a message
            ' instead of propagating.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        b_sabt()
    End Sub

End Class
