' Drives the toolbar of a form that edits a Takhsis1 record: saving its header, undoing its link
' to an accounting voucher, opening that voucher and printing a report. State is shared through
' the text boxes. t1 holds the record code and t4 the linked voucher code; t2, t3 and t7 hold
' date, description and Mah. Every query is scoped by the fiscal year and organization codes in
' set_data. Save and undo both refuse to run when the scope's accounts are closed or test_shabake
' fails. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports calriro.ClsFunction

Partial Public Class Form_Kh_Takhsis1
    Inherits System.Windows.Forms.Form

#Region "ذخیرع"
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Try

            ' Returning when the button is disabled makes a call in that state do nothing.
            If SaveToolStripButton.Enabled = False Then Exit Sub
            If test_shabake() = False Then
                Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If


            Dim dtx As New DataTable

            ' Any sanad row with noe 1 or 2 in the current scope counts as closed accounts and
            ' blocks the save; undo runs the same check.
            dtx = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
            If dtx.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Try
                ' Commits a pending grid cell edit before sabt_ereor runs, so that check sees the
                ' edited value; a failure here is ignored.
                DataGridView1.EndEdit()
            Catch ex As Exception

            End Try

            ' A False result from sabt_ereor cancels the save before anything is written.
            If sabt_ereor() = False Then Exit Sub

            Dim UpdatCommand As New SqlClient.SqlCommand
            UpdatCommand.Connection = setcon()
            ' Only Mah, date and sharh change, on the row whose code_d equals Val(t1.Text) within
            ' the scope; Val reads leading digits, so "12a" gives 12 and empty text gives 0.
            UpdatCommand.CommandText = " update Takhsis1 set Mah=@Mah,date=@date, sharh=@sharh where code_d='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            UpdatCommand.CommandType = CommandType.Text
            UpdatCommand.Parameters.AddWithValue("@Mah", Val(t7.Text))
            UpdatCommand.Parameters.AddWithValue("@date", Trim(t2.Text))
            UpdatCommand.Parameters.AddWithValue("@sharh", Trim(t3.Text))
            UpdatCommand.ExecuteNonQuery()

            ' The voucher dialog opens modally only after the header update has run, and the
            ' handler returns when the dialog closes.
            Form_sabt_sanada.ShowDialog()

        Catch ex As Exception
            ' Any exception is shown as a message; an update that already ran is not undone.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
#End Region
#Region "حذف سند"
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If ToolStripButton1.Enabled = False Then Exit Sub
        Dim dtx As New DataTable

        ' Here the closed-accounts check runs before test_shabake, which is the reverse of the
        ' save order.
        dtx = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
        If dtx.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        Dim trn As SqlClient.SqlTransaction = Nothing
        Try
            ' Empty t4 means no voucher is linked, so the else branch reports that the form is not
            ' registered and calls set_sabt.
            If Trim(t4.Text) <> "" Then

                Dim da As New SqlClient.SqlDataAdapter
                Dim ds As New DataSet

                da.SelectCommand = New SqlClient.SqlCommand
                da.SelectCommand.Connection = setconsys()
                ' Rows in FrmFlagShow for Form_sanad_h with this voucher code mean the voucher is
                ' open elsewhere; the first row's NameKarbar is named in the message. This query
                ' uses the setconsys connection.
                da.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName='Form_sanad_h'  and code =" & Val(t4.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                da.SelectCommand.CommandType = CommandType.Text

                Try
                    ' If the fill fails, a message is shown and the handler exits; no transaction
                    ' exists yet, so there is nothing to roll back.
                    da.Fill(ds, "sanad1")
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                If ds.Tables("sanad1").Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " سند شماره " & t4.Text & " توسط کاربر " & Trim(ds.Tables("sanad1").Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If



                Dim dt As New DataTable

                dt = objDbfunctions.FunQry("select sabt_m from sanad1 where  code_s =" & Val(t4.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)

                ' With no sanad1 row for the voucher, the handler exits without a message.
                If dt.Rows.Count < 1 Then
                    Exit Sub
                End If

                ' A true sabt_m means the voucher is registered, so the user is told to return it
                ' first and nothing is deleted.
                If dt.Rows(0)(0) = True Then
                    Pmsgbox.ShowMessage(1, "  سند شماره  " & t4.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                Else

                    ' Only a Yes answer continues to the deletion.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & t1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = setcon()
                        ' The delete and the update share one connection and transaction, so they
                        ' commit together or are rolled back together in the Catch.
                        trn = cmd.Connection.BeginTransaction()
                        cmd.Transaction = trn
                        ' Removes only the sanad2 lines of this voucher whose sh_atf equals the
                        ' form code and whose noe_atf matches the text passed through
                        ' toPersianSQL; other lines of the same voucher stay.
                        cmd.CommandText = " delete from  sanad2  where code_s=" & Val(t4.Text) & " and  sh_atf=@sh_atf and  " & toPersianSQL(" noe_atf=N'تخصیص' ") & " and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@sh_atf", t1.Text)
                        cmd.ExecuteNonQuery()

                        Dim UpdatCommand As New SqlClient.SqlCommand
                        UpdatCommand.Connection = cmd.Connection
                        UpdatCommand.Transaction = trn
                        UpdatCommand.CommandText = " update Takhsis1 set sanad=@sanad where code_d=@code_d and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                        UpdatCommand.CommandType = CommandType.Text
                        ' The voucher link is cleared by storing an empty string in sanad.
                        UpdatCommand.Parameters.AddWithValue("@sanad", "")
                        UpdatCommand.Parameters.AddWithValue("@code_d", t1.Text)
                        UpdatCommand.ExecuteNonQuery()
                        trn.Commit()
                        ' Clearing t4 after the commit makes ButtonX6 and the report treat the
                        ' form as unregistered, because Val of empty text is 0.
                        t4.Text = ""
                        set_sabt()
                    End If

                End If
            Else
                Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                set_sabt()

            End If
        Catch ex As Exception
            ' The rollback runs only when a transaction was started and is still attached to a
            ' connection. After Commit its Connection is Nothing, so an error raised later, such
            ' as in set_sabt, does not try to roll back.
            If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then trn.Rollback()
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        Try
            ' Runs only when the handler reaches its end; every Exit Sub above skips it. A failure
            ' here is ignored.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

    End Sub
#End Region
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ' The voucher form opens only when t4 holds a positive number and that form is not already
        ' visible.
        If Val(t4.Text) > 0 Then
            If Form_sanad_ha1a.Visible = False Then
                Form_sanad_ha1a.ShowDialog()

            End If
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
#Region "گزارش "
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        ' A zero voucher number, which includes empty text, means the form is not registered, so
        ' no report is built.
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt50, dt52 As New DataTable


        Dim field As String = ""

        ' The budget column is chosen here. mab_motamem is used if a budje_date row has
        ' sabt_motamem='1', otherwise mab_mosavab if one has sabt_mosavab='1'. If neither exists,
        ' field stays empty.
        dt50 = objDbfunctions.FunQry("select  sabt_mosavab,sabt_motamem from budje_date where sabt_motamem='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", DataType.DataTable)

        If dt50.Rows.Count > 0 Then
            field = "mab_motamem"
        Else
            dt52 = objDbfunctions.FunQry("select  sabt_mosavab,sabt_motamem from budje_date where sabt_mosavab='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", DataType.DataTable)
            If dt52.Rows.Count > 0 Then
                field = "mab_mosavab"
            End If
        End If

        Dim ds As New DataSetDaryaft
        Dim noe_field As String

        ' Each grid row adds one row to the report's Takhsis table.
        For i As Integer = 0 To DataGridView1.Rows.Count - 1

            noe_field = ""
            ' A Cells(9) value of 1, 2 or 3 selects the kind label; any other value leaves the
            ' label empty.
            If Val(DataGridView1.Rows(i).Cells(9).Value.ToString) = 1 Then
                noe_field = "هزینه ای"
            End If

            If Val(DataGridView1.Rows(i).Cells(9).Value.ToString) = 2 Then
                noe_field = "تملک دارایی های سرمایه ای"
            End If

            If Val(DataGridView1.Rows(i).Cells(9).Value.ToString) = 3 Then
                noe_field = "تملک دارای های مالی"
            End If

            Dim dt As New DataTable
            Dim mab As Double = 0

            ' Kind 1 matches budget rows on code_g, code_k and code_m only. The other kinds also
            ' match code_t through code_m3, taken from cells 11 to 17.
            If Val(DataGridView1.Rows(i).Cells(9).Value.ToString) = 1 Then
                ' The summed amount is multiplied by TagsimArgam inside the query. For example, a
                ' sum of 500 with TagsimArgam 3 returns 1500.
                dt = objDbfunctions.FunQry("select sum(" & field & ") *" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejariE  where code_g='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and   code_m='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "'     and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("select sum(" & field & ") *" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejariE  where code_g='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and   code_m='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i).Cells(12).Value.ToString) & "'  and code_gv='" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "' and code_zv='" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "'  and code_m1='" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "'   and code_m2='" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "'  and code_m3='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'      and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
            End If


            If dt.Rows.Count > 0 Then
                ' A sum over no matching rows comes back as NULL, whose text is empty, so Val
                ' leaves mab at 0.
                mab = Val(dt.Rows(0)(0).ToString)
            End If


            ' Each report row holds the row number i+1, the kind label, the trimmed Cells(3) text,
            ' the budget amount, and Val of cells 4 and 5.
            ds.Tables("Takhsis").Rows.Add(i + 1, noe_field, DataGridView1.Rows(i).Cells(3).Value.ToString.Trim, mab, Val(DataGridView1.Rows(i).Cells(4).Value.ToString.Trim), Val(DataGridView1.Rows(i).Cells(5).Value.ToString.Trim))
        Next

        Dim rep As New Takhsis
        rep.SetDataSource(ds)
        ' chap_samat is True only while rep_set.seting configures the report, and it is reset
        ' right after.
        modPublic.chap_samat = True
        rep_set.seting(rep)
        modPublic.chap_samat = False

        ' The header parameters come from the form's code, date and Mah fields and from the
        ' company name in set_data.
        rep.SetParameterValue("shomare", t1.Text.Trim)
        rep.SetParameterValue("date", t2.Text.Trim)
        rep.SetParameterValue("sal", t7.Text.Trim)
        rep.SetParameterValue("name_sh", set_data.name_shercat)
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep

        ' The report viewer opens modally with the prepared report as its source.
        Form_gozaresh.ShowDialog()
    End Sub
#End Region
End Class
