' Runs the entry, checking and posting steps of an invoice form, reading and writing SQL tables
' through the shared connection Form_voroda.con. Editing the grid calls sabt2 and recomputes the
' quantity and amount totals into TextBox5 and TextBox4. The percentage pair TextBox12 and
' TextBox10 then works from TextBox4, and sabt1 follows every change. Function keys pressed in
' those two boxes call sabt_a, del, bargasht_sabt, ne and print. Both sabt_a and bargasht_sabt
' stop unless TextBox1 equals TextBox22, and TextBox9, the sanad1 code, decides which of them
' applies: when it is empty the invoice has no sanad yet.
Partial Public Class Form_factor_b_kharid_A
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    ''' <summary>
    ''' The Enter and Down handlers of TextBox12 and TextBox10 give this button focus, so a further
    ''' Enter acts on it.
    ''' </summary>
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Shows in TextBox8 the name of the account whose code is in TextBox6, and TextBox7 when that
    ''' has a value, for the year in codesalmali.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged


        ' Clearing raises TextChanged again with empty text, which Val also reads as 0 but which
        ' is no longer "0", so the handler runs once more and does not loop.
        If TextBox6.Text = "0" Then
            TextBox6.Clear()
        End If

        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        da = New SqlClient.SqlDataAdapter
        ds = New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        ' A zero or empty TextBox7 selects hasab_kol, where the row with id=1 matches in any year.
        ' Otherwise both codes select from hasab_moein. Example: TextBox6 "302" with TextBox7 ""
        ' queries hasab_kol for code 302.
        If Val(TextBox7.Text) = 0 Then
            da.SelectCommand.CommandText = "SELECT name FROM hasab_kol where code=" & Val(TextBox6.Text) & "   and (salmali='" & codesalmali & "' or id=1 )"
        Else
            da.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1=" & Val(TextBox6.Text) & " and code2=@code2  and salmali='" & codesalmali & "'"
            da.SelectCommand.Parameters.AddWithValue("@code2", Val(TextBox7.Text))
        End If
        da.SelectCommand.CommandType = CommandType.Text

        ' Any query error is ignored, and TextBox8 then keeps its previous text.
        Try

            da.Fill(ds, "hasab_moein2")
            If ds.Tables("hasab_moein2").Rows.Count > 0 Then
                TextBox8.Text = Trim(ds.Tables("hasab_moein2").Rows(0).Item(0).ToString)
            Else
                TextBox8.Text = ""
            End If

        Catch ex As Exception

        End Try
        ds = Nothing

    End Sub


    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click

        If CheckBox1.Checked = False Then
            ' Writing TextBox6 fires TextBox6_TextChanged, so TextBox8 is refreshed before the
            ' check below runs.
            TextBox6.Text = 302
        End If

        ' The Boolean result is discarded here, but a failed check may still have deleted lines
        ' and refreshed the display.
        chek_factor2() 'check karde faktore : in factor dar factor hai dige mojood nabashad va be safe 3

        sabt1() ' sabte jame cole


    End Sub


    ''' <summary>
    ''' Turns the percentage into an amount of the total. Example: TextBox4 "1,000,000" and
    ''' TextBox12 "5" give 1000000 * 5 / 100 = 50000 in TextBox10.
    ''' </summary>
    Private Sub TextBox12_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyUp

        TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100
        sabt1()

        ' The function keys act only after the amount and sabt1 have been recalculated for this
        ' key release.
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F8 Then
            bargasht_sabt()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If

    End Sub


    ''' <summary>
    ''' Works the reverse way, from amount to percentage rounded to two places. Example: TextBox10
    ''' "50,000" and TextBox4 "1,000,000" give 50000 * 100 / 1000000 = 5.
    ''' </summary>
    Private Sub TextBox10_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyUp

        ' A total of zero would divide by zero, so the percentage is then left unchanged.
        If Val(Replace(TextBox4.Text, ",", "")) > 0 Then
            TextBox12.Text = Math.Round(Val(Replace(TextBox10.Text, ",", "")) * 100 / Val(Replace(TextBox4.Text, ",", "")), 2)
        End If

        ' The percentage has already been computed from an amount over the total, for example 150.
        ' Clearing the amount here makes the next check clear the percentage too, so both end up
        ' empty.
        If Val(Replace(TextBox10.Text, ",", "")) > Val(Replace(TextBox4.Text, ",", "")) Then
            TextBox10.Text = ""
        End If

        If Trim(TextBox10.Text) = "" Then
            TextBox12.Text = ""
        End If

        sabt1()

        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F8 Then
            bargasht_sabt()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If

    End Sub


    Private Sub TextBox12_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress

        ' Keeps only digits, ".", "," and backspace. Setting KeyChar to ChrW(0) discards any other
        ' key.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = vbBack And Not e.KeyChar = "," Then
            e.KeyChar = ChrW(0)
        End If

        ' KeyPress fires before the text changes, so empty text means the box was already empty
        ' when backspace was pressed.
        If e.KeyChar = vbBack Then
            If Trim(TextBox12.Text) = "" Then
                TextBox10.Text = ""
            End If
        End If

    End Sub


    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox17
        End If

        ' The two Enter/Down conditions exclude each other. A zero percentage sends the user to
        ' the amount box, and a non-zero one goes straight to the save button.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Val(TextBox12.Text) = 0 Then
            Me.ActiveControl = TextBox10
            sabt1()
        End If

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Not Val(TextBox12.Text) = 0 Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
            sabt1()
        End If

    End Sub


    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox12
        End If

        ' Enter or Down always ends entry here, moving focus to the save button after sabt1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
            sabt1()
        End If

    End Sub


    ''' <summary>
    ''' Returns True only when no line of invoice TextBox1 in factor_b_kharid2 points to a code_f
    ''' that fails the factor_kharid1 conditions. Failing lines are deleted. When TextBox1 and
    ''' TextBox22 differ, nothing runs and the function returns the Boolean default False with no
    ''' message.
    ''' </summary>
    Private Function chek_factor2() As Boolean

        If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then

            Try
                ' Set to True before any query. The Catch below sets it back to False, so any
                ' exception later in this block fails the check.
                chek_factor2 = True

                Dim da As SqlClient.SqlDataAdapter
                Dim ds As DataSet
                da = New SqlClient.SqlDataAdapter
                ds = New DataSet
                da.SelectCommand = New SqlClient.SqlCommand
                da.SelectCommand.Connection = Form_voroda.con
                da.SelectCommand.CommandText = "SELECT code FROM sal_mali  where  name=@name"
                da.SelectCommand.Parameters.AddWithValue("@name", Trim(ComboBox1.Text))
                da.Fill(ds, "sal_mali")

                ' The two branches differ only in how factor_kharid1 rows match. Unchecked means
                ' the same account codes as TextBox6 and TextBox7. Checked means nagde='true' in
                ' place of those codes.
                If Not CheckBox1.Checked Then
                    ' Rows(0) assumes the name in ComboBox1 matches a row in sal_mali. If no row
                    ' matches, the exception ends the check with False.
                    da.SelectCommand.CommandText = "  SELECT code_f   FROM factor_b_kharid2    where code_f_b='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "' and   code_f > '0'   and code_f not in (   SELECT code_f  " & "FROM factor_kharid1  where ( salmali='" & ds.Tables("sal_mali").Rows(0).Item(0) & "' ) and code_k=" & Val(TextBox6.Text) & " and code_m=" & Val(TextBox7.Text) & "  and sh_sanad > 0  and date<=@date   )"
                Else
                    da.SelectCommand.CommandText = "  SELECT code_f  FROM factor_b_kharid2  where code_f_b='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "' and  code_f > '0' and code_f not in( SELECT code_f  " & "FROM factor_kharid1  where ( salmali='" & ds.Tables("sal_mali").Rows(0).Item(0) & "' ) and nagde='true' and sh_sanad > 0 and  date<=@date)  "
                End If
                ' The @date text from TextBox2 bounds the factor_kharid1 date in either variant,
                ' so purchase invoices dated after it do not count.
                da.SelectCommand.Parameters.AddWithValue("@date", Trim(TextBox2.Text))

                da.Fill(ds, "sal_mali2")

                ' Any returned row is a line whose code_f has no matching factor_kharid1 row, and
                ' that makes the check fail.
                If ds.Tables("sal_mali2").Rows.Count > 0 Then
                    chek_factor2 = False
                    Pmsgbox.ShowMessage(1, "فاکتورهای برگشتی برای مشتری فوق نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Dim cmd_del As SqlClient.SqlCommand
                    cmd_del = New SqlClient.SqlCommand
                    cmd_del.Connection = Form_voroda.con
                    ' The delete embeds the select text as a subquery, and that text still
                    ' contains @date, which is why the parameter is added again to cmd_del.
                    cmd_del.CommandText = " delete from  factor_b_kharid2  where code_f_b=" & Val(TextBox1.Text) & " and( code_f <> '' or code_f is not null) and code_f in (" & da.SelectCommand.CommandText & ")  and salmali='" & codesalmali & "'  "
                    cmd_del.CommandType = CommandType.Text
                    cmd_del.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                    cmd_del.ExecuteNonQuery()

                    db_show()
                End If
                ds = Nothing

                ' Refreshes the display whenever the check failed without an exception. After a
                ' deletion this is a second db_show call.
                If Not chek_factor2 Then
                    db_show()
                End If

            Catch ex As Exception
                chek_factor2 = False
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If

    End Function


    'sabt_a TexTBox10.keyup ta YNcontrl_keydown sabt va jadid
    Private Sub sabt_a()

        ' The guard that TextBox1 equals TextBox22 comes first, so no query or form runs for a
        ' mismatched invoice.
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then 'aya factor 2bar dar 2 system bazshode ast
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Only an invoice with no sanad code in TextBox9 can go on. Otherwise the message below
        ' reports it as already recorded.
        If Trim(TextBox9.Text) = "" Then 'aya sandis zade shode ast 

            If date1() = True Then
                ' date1 and then chek_factor2 must both pass before any of the steps below run.
                If chek_factor2() = True Then ' check mifahmad ke factor hanoz dar halate avali hast ya para shode ba hadafe nabud sanad 

                    ' The limit counts characters after commas are removed. Example:
                    ' "1,234,567,890,123" leaves 13 digits and is rejected.
                    If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
                        Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else

                        ' sabt1, del_k and db_show run before the field checks below, so they take
                        ' effect even when those checks then stop the process.
                        sabt1()  'sabte jame kol harja bashad

                        del_k() 'kardakse hesabhaye kholaseye factor avaliye ra hazf kon
                        db_show()

                        ' A checked CheckBox1 needs only a total. Unchecked, it also needs an
                        ' account name in TextBox8 and a code in TextBox7.
                        If (Not CheckBox1.Checked And (Trim(TextBox8.Text) = "" Or Trim(TextBox7.Text) = "")) Or (Trim(TextBox4.Text) = "") Then
                            Pmsgbox.ShowMessage(1, " لطفااطلاعات را وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                            Dim da As SqlClient.SqlDataAdapter
                            Dim ds As DataSet
                            da = New SqlClient.SqlDataAdapter
                            ds = New DataSet
                            da.SelectCommand = New SqlClient.SqlCommand
                            da.SelectCommand.Connection = Form_voroda.con

                            da.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where (code1=702 or code1=101 or code1=703) and salmali='" & codesalmali & "'"
                            da.SelectCommand.CommandType = CommandType.Text
                            da.Fill(ds, "pish_farz")

                            ' OrElse skips the Rows(1) and Rows(2) reads when fewer than three
                            ' pish_farz rows exist for codes 702, 101 and 703, so no index error
                            ' occurs.
                            If ds.Tables("pish_farz").Rows.Count < 3 OrElse (Trim(ds.Tables("pish_farz").Rows(0).Item(0).ToString) = "" Or Trim(ds.Tables("pish_farz").Rows(1).Item(0).ToString) = "" Or Trim(ds.Tables("pish_farz").Rows(2).Item(0).ToString) = "") Then

                                Pmsgbox.ShowMessage(1, " مقادیر پیش فرض تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Else

                                If Trim(TextBox4.Text) <> "" Then

                                    ' Opens modally, so this method waits until Form_sabt_sanada
                                    ' closes.
                                    Form_sabt_sanada.ShowDialog() 'sanad zani vash shavad 
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Else
            Pmsgbox.ShowMessage(1, " فاکتور برگشت از خرید شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
        ' Runs on every path after the first guard. Clearing TextBox6 fires its TextChanged lookup
        ' with code 0.
        If CheckBox1.Checked = True Then
            TextBox6.Clear()
            TextBox7.Clear()
        End If
    End Sub

    'barasmat(sabte khata bar gashte) TexTBox10.keyup ta YNcontrl_keydown
    Private Sub bargasht_sabt()


        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then 'aya factor2 bar dar 2 system bazshode ast
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Needs an invoice number and an existing sanad code in TextBox9. Each missing one gets
        ' its own message.
        If Not Trim(TextBox1.Text) = "" Then


            If Not Trim(TextBox9.Text) = "" Then ' agar sanad zade shode bashad 


                Dim da As SqlClient.SqlDataAdapter
                Dim ds As DataSet
                da = New SqlClient.SqlDataAdapter
                ds = New DataSet
                da.SelectCommand = New SqlClient.SqlCommand
                da.SelectCommand.Connection = Form_voroda.con
                ' sabt and falag of the linked sanad1 row decide whether it may be undone here.
                da.SelectCommand.CommandText = "SELECT sabt,falag FROM sanad1 where code_s=" & Val(TextBox9.Text) & " and   salmali='" & codesalmali & "'"
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad1")

                ' Rows(0) assumes that the sanad1 row exists. This method has no Catch, so a
                ' missing row raises an exception to the key handler that called it.
                If ds.Tables("sanad1").Rows(0).Item(1).ToString = "1" Then ' aya dar 2 system baz shode ast 
                    Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & " توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If



                ' A sanad whose sabt flag is set is left alone, and the user is asked to undo it
                ' first.
                If ds.Tables("sanad1").Rows(0).Item(0) = True Then ' zamani ke yek sanade doroste ye factor daryech mikonim bayad sanad 

                    '''''''''''''bayad sanad var gardad 
                    Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & "ثبت شده است لطفا سند فوق را برگشت دهید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Else

                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فاکتور شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                        Dim cmd_del As SqlClient.SqlCommand  ' pak kardan tafsilat sanad 
                        Dim cmd_update As SqlClient.SqlCommand  ' 2bargardandan tafsilate sanad ham
                        cmd_del = New SqlClient.SqlCommand
                        cmd_del.Connection = Form_voroda.con
                        ' Deletes only the sanad2 lines tied to this invoice number with that
                        ' noe_atf text, and leaves the other lines of the same sanad in place.
                        cmd_del.CommandText = " delete from  sanad2  where code_s=" & Val(TextBox9.Text) & " and  sh_atf=@sh_atf and noe_atf='بر خريد' and salmali='" & codesalmali & "'"
                        cmd_del.CommandType = CommandType.Text
                        cmd_del.Parameters.AddWithValue("@sh_atf", TextBox1.Text)
                        cmd_del.ExecuteNonQuery()


                        cmd_update = New SqlClient.SqlCommand
                        cmd_update.Connection = Form_voroda.con
                        ' Clears sh_sanad on the invoice header so that it no longer points to the
                        ' sanad.
                        cmd_update.CommandText = " update factor_b_kharid1 set sh_sanad=@sh_sanad where code_f_b=@code_f_b and salmali='" & codesalmali & "'"
                        cmd_update.CommandType = CommandType.Text
                        cmd_update.Parameters.AddWithValue("@sh_sanad", "")
                        cmd_update.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                        cmd_update.ExecuteNonQuery()

                        ' An empty TextBox9 lets sabt_a treat the invoice as not yet recorded and
                        ' run again.
                        TextBox9.Text = ""

                    End If
                End If
                ds = Nothing

            Else

                Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        Else

            Pmsgbox.ShowMessage(1, "لطفا شماره فاکتور را وارد نماید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub


    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        Try
            ' sabt2 runs only while the grid shows at least one row. Its errors are ignored, so
            ' the totals below are still recalculated.
            If DataGridView1.DisplayedRowCount(True) > 0 Then

                sabt2() ' sabt factor dar ye table dig be hadafe rasei 
            End If
        Catch ex As Exception

        End Try


        Try
            Dim da As SqlClient.SqlDataAdapter
            Dim ds As DataSet
            da = New SqlClient.SqlDataAdapter
            ds = New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con

            ' An aggregate query returns one row even with no lines. NULL sums become "" through
            ' ToString and then 0 through Val, so both totals show 0. The figures are written
            ' without thousands separators.
            da.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  factor_b_kharid2 where code_f_b='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "'"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh921")
            If ds.Tables("factor_kh921").Rows.Count > 0 Then
                TextBox5.Text = Val(ds.Tables("factor_kh921").Rows(0).Item(0).ToString)
                TextBox4.Text = Val(ds.Tables("factor_kh921").Rows(0).Item(1).ToString)
            End If
            ds = Nothing

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Gives the goods in the current grid row to the shared Form_kardaks_kalaa1 and writes its
    ''' resulting t_m into TextBox21. The function never assigns its return value, so it always
    ''' returns False, and any error, such as no current row, is ignored.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try
            Form_kardaks_kalaa1.new1()
            ' Grid columns 4, 10 and 11 supply the values that kardaks reads, and TextBox13 and
            ' TextBox4 are cleared before the call.
            Form_kardaks_kalaa1.TextBox6.Text = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
            Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)
            Form_kardaks_kalaa1.TextBox13.Text = ""
            Form_kardaks_kalaa1.TextBox4.Text = ""


            Form_kardaks_kalaa1.kardaks()

            TextBox21.Text = Form_kardaks_kalaa1.t_m

            ' Resets the shared form again so its fields do not carry this row's values into its
            ' next use.
            Form_kardaks_kalaa1.new1()

            ' Stores in mojo every kardaks row with a negative t_m, not only rows for this item.
            mojo = objDbfunctions.FunQry("SELECT t_m FROM kardaks where t_m<0 ", ClsFunction.DataType.DataTable)
        Catch ex As Exception

        End Try
    End Function


End Class
