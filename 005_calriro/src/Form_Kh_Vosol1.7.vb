' Saves this receipt form and reverses that save, each from its own toolbar button. Option Compare
' Text makes the string comparisons here textual, so "=" and "<>" on strings ignore case. Both
' paths first need their button enabled and test_shabake to pass. They also stop when sanad
' already holds a row of noe 1 or 2 for the current salmali and code_a, code_sh, code_b, code_da,
' code_dy values. Saving then runs sabt_ereor, db_show, sabt1 and a modal Form_sabt_sanada.
' Reversing works from the voucher number in t3 and unlinks the form from that voucher inside one
' transaction.
Option Compare Text

Partial Public Class Form_Kh_Vosol1
    Inherits System.Windows.Forms.Form

    Private Sub sabt()

        ' Checking Enabled here means a direct call to sabt does nothing while the toolbar button
        ' is disabled.
        If SaveToolStripButton.Enabled = False Then Exit Sub

        'csetting
        If test_shabake() = False Then 'open setting

            ' When test_shabake fails, the message names t1 and namekarbar, focus goes back to t1,
            ' and nothing is written.
            Pmsgbox.ShowMessage(1, " کد شماره " + t1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        'csetting

        'test sanad baste shode ya na?
        Dim tb As DataTable = New DataTable
        ' Any row of noe 1 or 2 within the same fiscal year and five code fields blocks the save;
        ' every later query in this file filters on that same scope.
        tb = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If tb.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        'test sanad baste shode ya na?

        Try

        Catch ex As Exception

        End Try

        ' A False from sabt_ereor stops the save before the tab switch, the refresh or any call to
        ' sabt1.
        If sabt_ereor() = False Then Exit Sub

        ' Tab index 1 is selected and db_show runs before sabt1, and Form_sabt_sanada only opens
        ' once sabt1 has returned.
        c1.SelectedIndex = 1
        db_show()

        sabt1()
        My.Forms.Form_sabt_sanada.ShowDialog()

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Call sabt()

    End Sub



    Private Sub b_sabt()

        ' The same enabled, test_shabake and sanad checks as in sabt guard the reversal before any
        ' voucher lookup.
        If ToolStripButton3.Enabled = False Then Exit Sub

        'csetting
        If test_shabake() = False Then 'open setting


            Pmsgbox.ShowMessage(1, " کد شماره " + t1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()

            Exit Sub
        End If
        'csetting

        'test sanad baste shode ya na?
        Dim tb As DataTable = New DataTable
        tb = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If tb.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        'test sanad baste shode ya na?
        Dim trn As SqlClient.SqlTransaction = Nothing
        Try
            ' A blank or whitespace t3 means no voucher is linked to this form, and the Else
            ' branch reports that instead of reversing.
            If Trim(t3.Text) <> "" Then

                Dim sqlda As New SqlClient.SqlDataAdapter
                Dim ds1 As New DataSet

                sqlda.SelectCommand = New SqlClient.SqlCommand
                sqlda.SelectCommand.Connection = ClsFunction.setconsys
                ' Val takes the leading numeric part of t3, so "125" becomes 125 and "12x" becomes
                ' 12, and the query always gets a number.
                sqlda.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName='Form_sanad_h'  and code =" & Val(t3.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
                sqlda.SelectCommand.CommandType = CommandType.Text
                ' If the fill fails, the sanad1 table is never created. The count check below then
                ' throws, and the outer Catch ends the return with a message.
                Try
                    sqlda.Fill(ds1, "sanad1")
                Catch ex As Exception

                End Try

                ' A FrmFlagShow row for Form_sanad_h with this code means the voucher is open, so
                ' the first row's NameKarbar is shown and nothing changes.
                If ds1.Tables("sanad1").Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " سند شماره " + t3.Text + " توسط کاربر " + Trim(ds1.Tables("sanad1").Rows(0)("NameKarbar").ToString) + " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If

                Dim dt_sabt As DataTable = New DataTable
                dt_sabt = objDbfunctions.FunQry("select sabt_m from sanad1 where  code_s =" & Val(t3.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                ' When sanad1 has no row for this voucher, the method ends without any message.
                If dt_sabt.Rows.Count < 1 Then
                    Exit Sub
                End If
                ' A True sabt_m means the voucher itself is still registered, and the user is told
                ' to reverse it first.
                If dt_sabt.Rows(0).Item(0) = True Then

                    Pmsgbox.ShowMessage(1, "  سند شماره  " + t3.Text + " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                End If
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " + t1.Text + " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                    Dim con1 As New SqlClient.SqlCommand
                    con1.Connection = ClsFunction.setcon
                    ' Both commands share one connection and one transaction, so the sanad2 delete
                    ' and the vosol_bargashti1 update commit together or not at all.
                    trn = con1.Connection.BeginTransaction()
                    con1.Transaction = trn
                    ' Only sanad2 lines whose sh_atf equals t1 and whose noe_atf is the fixed text
                    ' are removed, so other lines of the same voucher stay.
                    con1.CommandText = " delete from  sanad2  where code_s=" & Val(t3.Text) & " and  sh_atf=@sh_atf and noe_atf =N'وصول چک' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    con1.CommandType = CommandType.Text
                    con1.Parameters.AddWithValue("@sh_atf", t1.Text)
                    con1.ExecuteNonQuery()
                    Dim con As New SqlClient.SqlCommand
                    con.Connection = con1.Connection
                    con.Transaction = trn

                    con.CommandText = " update vosol_bargashti1 set code_s=@code_s where code=@code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    con.CommandType = CommandType.Text
                    ' Setting code_s to 0 clears the voucher link on the vosol_bargashti1 row
                    ' whose code is t1.
                    con.Parameters.AddWithValue("@code_s", 0)
                    con.Parameters.AddWithValue("@code", t1.Text)

                    con.ExecuteNonQuery()
                    trn.Commit()

                    ' t3 is cleared and set_sabt runs only after a successful commit.
                    t3.Text = ""
                    set_sabt()

                End If
            Else
                Pmsgbox.ShowMessage(1, " فرم شماره " + t1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' trn is still Nothing if the failure came before BeginTransaction, and after Commit
            ' its Connection is Nothing. So an exception from set_sabt skips the rollback and only
            ' shows the message.
            If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then trn.Rollback()
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call b_sabt()
    End Sub


End Class
