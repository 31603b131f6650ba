' Reverses and deletes delivery records whose header, detail and posting data sit in the store
' database, and keeps the amount fields and their derived totals formatted. Form_voroda.con is
' shared by every query, and its current database switches between set_data.DatabaseNameAnbar and
' set_data.databaseName, so each path that moves to the main database switches back before it
' returns. b_sabt removes the voucher lines and clears the posting flag. After that, del can
' remove the header, the detail rows and the related zamayemA rows. Clearing TextBox10 after a
' reversal raises its TextChanged handler, which makes the form editable again.
Imports Fensaro
Imports System.Data.SqlClient
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reverses a posted record. The checks run in this order: year check, lock check, asset-use
    ''' check, voucher-lock check, voucher-posted check and user confirmation, and any failing check
    ''' exits before anything is changed.
    ''' </summary>
    Private Sub b_sabt()
        Try
            ' Moves the shared connection to the store database, and ignores any failure so that
            ' the checks below still run.
            Form_voroda.con.ChangeDatabase(set_data.DatabaseNameAnbar)
        Catch ex As Exception

        End Try

        ' The year code in Form_main.TextBox5 must pass test_bastan_salmali, or nothing more
        ' happens.
        If Not ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = True Then
            Exit Sub
        End If

        ' A mismatch between TextBox1 and TextBox22 means another user holds the record, and the
        ' message names that user from namekarbar.
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim str_saf As String = ""

        ' When NoeMali is 3, the sales lookup below covers only the years in sal_mali that share
        ' Classfrm.code_dy. In any other case str_saf stays empty and every year is searched.
        If set_narmafzar.NoeMali = 3 Then
            str_saf = "  and  salmali in(select code from  sal_mali where  code_dy='" & Classfrm.code_dy & "')   "
        End If

        ' A blank TextBox10, or the value "-1", means the record has no posting, so control goes
        ' to the "not registered" message.
        If Not Trim(TextBox10.Text) = "" And Not Trim(TextBox10.Text) = "-1" Then

            Dim dt_havale_a As New DataTable

            ' shartsalmalideh is placed right before code_a, so it must be empty or end with a
            ' connector such as "and". Single quotes in code_g are doubled.
            dt_havale_a = objDbfunctions.FunQry(" select * from SoratjalaseTahvil where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g='" & Replace(TextBox1.Text, "'", "''") & "' and salmali=" & Val(Form_main.TextBox5.Text) & " ", ClsFunction.DataType.DataTable)
            If dt_havale_a.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اموال فوق مربوط به این سال مالی نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If


            ' Any nonzero sh_amval of this record that also appears in forosh_amval blocks the
            ' reversal.
            dt_havale_a = objDbfunctions.FunQry(" select * from SoratjalaseTahvil where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g='" & Replace(TextBox1.Text, "'", "''") & "'    and sh_amval<>'0'  and sh_amval in ( select sh_amval from  forosh_amval where 1=1 " & str_saf & " )", ClsFunction.DataType.DataTable)
            If dt_havale_a.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برخی از کالاها در فروش اموال استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim cmd As New SqlCommand
            ' The voucher tables live in the main database, so every exit from here on switches
            ' back to the store database.
            Form_voroda.con.ChangeDatabase(set_data.databaseName)
            cmd.Connection = Form_voroda.con
            Dim adp_sanad As New SqlDataAdapter()
            Dim ds_sanad As New DataSet()
            adp_sanad.SelectCommand = New SqlCommand()
            ' The lock lookup uses set_data.con_Sys rather than the shared connection. Any
            ' FrmFlagShow row for Form_sanad_h with this voucher and year means the voucher is
            ' open, and the message names the user from the first row.
            adp_sanad.SelectCommand.Connection = set_data.con_Sys

            adp_sanad.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName='Form_sanad_h'  and code =" & Val(TextBox9.Text) & " and salmali=" & Val(codesalmali) & "   "

            adp_sanad.SelectCommand.CommandType = CommandType.Text
            adp_sanad.Fill(ds_sanad, "sanad1")
            If ds_sanad.Tables("sanad1").Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & " توسط کاربر " & Trim(ds_sanad.Tables("sanad1").Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Form_voroda.con.ChangeDatabase(set_data.DatabaseNameAnbar)

                Exit Sub
            End If


            Dim dt_sabt As New DataTable
            ' If no row comes back, the voucher is treated as unposted and the reversal goes on.
            dt_sabt = objDbfunctions.FunQry("select sabt_m from sanad1 where  code_s =" & Val(TextBox9.Text) & " and salmali=" & Val(codesalmali) & "  ", ClsFunction.DataType.DataTable)
            If dt_sabt.Rows.Count > 0 Then
                If dt_sabt.Rows(0)(0) = True Then
                    Pmsgbox.ShowMessage(1, "  سند شماره  " & TextBox9.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Form_voroda.con.ChangeDatabase(set_data.DatabaseNameAnbar)
                    Exit Sub
                End If

            End If

            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Form_voroda.con.ChangeDatabase(set_data.DatabaseNameAnbar)
                Form_voroda.con.ChangeDatabase(set_data.databaseName)
                ' sh_atf is built by joining the text of TextBox7, "00" and TextBox1, then passing
                ' it to Val. For example, "3" and "25" give 30025. Only lines of this voucher with
                ' that attachment type are deleted.
                cmd.CommandText = " delete from  sanad2  where  salmali=" & Val(codesalmali) & " and noe_atf=N'صورت تحويل' and  code_s=" & Val(TextBox9.Text.Trim) & " and sh_atf=" & Val(TextBox7.Text.Trim & "00" & TextBox1.Text.Trim) & " "
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@sabt", 0)
                cmd.ExecuteNonQuery()

                ' The posting flag is kept in the store database. Here code_g is compared as a
                ' number, while the checks above compare it as text.
                Form_voroda.con.ChangeDatabase(set_data.DatabaseNameAnbar)
                Dim cmd1 As New SqlCommand
                cmd1.Connection = Form_voroda.con
                cmd1.CommandText = " update SoratjalaseTahvil1 set sabt=@sabt where   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g=" & Val(TextBox1.Text) & " "
                cmd1.CommandType = CommandType.Text
                cmd1.Parameters.AddWithValue("@sabt", 0)
                cmd1.ExecuteNonQuery()
                ' Clearing TextBox10 raises its TextChanged handler, which unlocks the grid and
                ' the fields. Clearing TextBox9 removes the voucher link shown on the form.
                TextBox10.Text = ""
                TextBox9.Clear()
                TextBox6.Enabled = True
            Else
                Form_voroda.con.ChangeDatabase(set_data.DatabaseNameAnbar)
            End If
        Else
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Form_voroda.con.ChangeDatabase(set_data.DatabaseNameAnbar)
        End If
        ' Always ends on the store database, whichever branch ran.
        Try
            Form_voroda.con.ChangeDatabase(set_data.DatabaseNameAnbar)
        Catch ex As Exception

        End Try

        Dim dtSave As New DataTable
        dtSave = objDbfunctions.FunQry("select code_h from SoratjalaseTahvil where code_g='" & Replace(TextBox1.Text, "'", "''") & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b' ", ClsFunction.DataType.DataTable)
        If dtSave.Rows.Count > 0 Then
        Else
        End If


    End Sub

    ''' <summary>
    ''' Toolbar button 1 runs the reversal.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Deletes a record only while it is unposted. Val of a blank TextBox10 is 0, so a blank field
    ''' also counts as unposted.
    ''' </summary>
    Private Sub del()

        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Val(TextBox10.Text) = 0 Then

            Dim dt_havale_a1 As DataTable
            ' Stops the delete if any nonzero sh_amval of this record already appears in a
            ' havale_a row of type 'b'.
            dt_havale_a1 = objDbfunctions.FunQry(" select * from SoratjalaseTahvil where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g='" & Replace(TextBox1.Text, "'", "''") & "'   and sh_amval<>'0'  and sh_amval in ( select sh_amval from  havale_a where " & shartsalmalideh & "   noe='b')", ClsFunction.DataType.DataTable)
            If dt_havale_a1.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برخی از کالاها در حواله اموال استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim adp As New SqlDataAdapter()
            Dim ds_ANBAR As New DataSet()

            adp.SelectCommand = New SqlCommand()
            adp.SelectCommand.Connection = Form_voroda.con


            ' Checks that the header exists before asking the user, and binds code_g as a
            ' parameter.
            adp.SelectCommand.CommandText = "SELECT * FROM  SoratjalaseTahvil1  where   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g=@code_g "
            adp.SelectCommand.Parameters.AddWithValue("@code_g", TextBox1.Text)
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds_ANBAR, "factor_forosh1")

            If ds_ANBAR.Tables("factor_forosh1").Rows.Count > 0 Then

                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd6 As New SqlCommand
                    cmd6.Connection = Form_voroda.con

                    ' Deletes the header first, then the detail rows. Both commands filter on the
                    ' same code_a, noe and @code_g.
                    cmd6.CommandText = " delete from SoratjalaseTahvil1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g=@code_g "
                    cmd6.Parameters.AddWithValue("@code_g", TextBox1.Text)
                    cmd6.CommandType = CommandType.Text
                    cmd6.ExecuteNonQuery()
                    ' cmd6 still holds the @code_g parameter added above, so the detail delete
                    ' reuses it without adding it again.
                    cmd6.CommandText = " delete from SoratjalaseTahvil2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g=@code_g "
                    cmd6.CommandType = CommandType.Text
                    cmd6.ExecuteNonQuery()

                    ' Removes the zamayemA rows of type '15' for this code and year whose other
                    ' code columns are all '0'. FunQry runs the delete here even though the call
                    ' asks for a DataTable.
                    objDbfunctions.FunQry("delete  from zamayemA where  Noe='15' and code_s =" & Val(TextBox1.Text) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

                    TextBox1.Text = ""

                    ne()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ds_ANBAR = Nothing
        Else
            ' A nonzero TextBox10 means the record is posted, so b_sabt must reverse it before it
            ' can be deleted.
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub
    ''' <summary>
    ''' Toolbar button 4 runs the delete.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

        ' Shows zero in TextBox3 as an empty field.
        If Trim(TextBox3.Text) = "0" Then
            TextBox3.Text = ""
        End If

    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Strips the commas and reformats the number with thousands separators and up to two
        ' decimals, so "1234.5" becomes "1,234.5". The caret is then moved to the end so the user
        ' can keep typing.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If Trim(TextBox5.Text) = "0.00" Then
            TextBox5.Text = ""
        End If
    End Sub
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

        If Trim(TextBox10.Text) = "0" Then
            TextBox10.Text = ""
        End If

        ' A nonzero TextBox10 marks a posted record, which locks the grid, the fields and the
        ' percentage boxes t1 to t6.
        If Not Val(TextBox10.Text) = 0 Then
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox15.Enabled = False
            t1.Enabled = False
            t2.Enabled = False
            t3.Enabled = False
            t4.Enabled = False
            t5.Enabled = False
            t6.Enabled = False
            TextBox6.Enabled = False
        Else

            ' Columns 0, 1, 2, 4, 8, 9 and 13 to 17 stay read-only even when unlocked. If the grid
            ' has fewer columns, the exception skips the remaining lines in this block, but t1 to
            ' t6 below are still enabled.
            Try
                DataGridView1.ReadOnly = False
                DataGridView1.Columns(0).ReadOnly = True
                DataGridView1.Columns(1).ReadOnly = True
                DataGridView1.Columns(2).ReadOnly = True
                DataGridView1.Columns(4).ReadOnly = True
                DataGridView1.Columns(8).ReadOnly = True
                DataGridView1.Columns(9).ReadOnly = True
                DataGridView1.Columns(13).ReadOnly = True
                DataGridView1.Columns(14).ReadOnly = True
                DataGridView1.Columns(15).ReadOnly = True
                DataGridView1.Columns(16).ReadOnly = True
                DataGridView1.Columns(17).ReadOnly = True

                TextBox15.Enabled = True
                TextBox2.Enabled = True
                TextBox6.Enabled = True
            Catch ex As Exception

            End Try

            t1.Enabled = True
            t2.Enabled = True
            t3.Enabled = True
            t4.Enabled = True
            t5.Enabled = True
            t6.Enabled = True

        End If

    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged


        ' Reformats the amount as a whole number with thousands separators and moves the caret to
        ' the end.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)

        If Val(Replace(TextBox4.Text, ",", "")) > 0 Then

            ' t1 is a percentage of the amount, stored in t2 and rounded to two places. For
            ' example, 1,000,000 at 9 gives 90000. If the amount or the rate is not positive, t2
            ' keeps its earlier value.
            If Val(t1.Text) > 0 Then
                t2.Text = Math.Round(Val(Replace(TextBox4.Text, ",", "")) * Val(t1.Text) / 100, 2)
            End If



            ' t3 works the same way for t4. For example, 1,000,000 at 2 gives 20000.
            If Val(t3.Text) > 0 Then
                t4.Text = Math.Round(Val(Replace(TextBox4.Text, ",", "")) * Val(t3.Text) / 100, 2)

            End If

        End If
        ' Total = amount + t2 + t6 − t4. For example, 1,000,000 + 90,000 + 5,000 − 20,000 =
        ' 1,075,000. This total is recomputed on every change, even when t2 and t4 were not.
        t7.Text = Val(Replace(TextBox4.Text, ",", "")) + Val(Replace(t2.Text, ",", "")) + Val(Replace(t6.Text, ",", "")) - Val(Replace(t4.Text, ",", ""))


    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        ' TextBox9 accepts only digits, backspace and commas, and other keys are discarded.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack And Not e.KeyChar = "," Then
            e.KeyChar = ""
        End If
    End Sub

End Class
