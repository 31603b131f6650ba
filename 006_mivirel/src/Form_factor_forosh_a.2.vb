' Drives the sales invoice form's movement between invoice numbers, its per-invoice open lock and
' its date check, all against factor_forosh1 (headers) and factor_forosh2 (lines) filtered by the
' fiscal year code codesalmali. Every change of TextBox1 runs through TextBox1_TextChanged. That
' handler releases and tidies the invoice previously held in TextBox27, then either claims and
' loads the typed invoice or resets the form for a new one. max and min only write a neighbouring
' number into TextBox1, so loading always happens through that handler. date1 gates saving from
' the date box, and Timer1 keeps a running difference and TextBox1's enabled state up to date.
Imports System.Data.SqlClient
Imports mivirel.modPublic
Imports System.Math
Partial Public Class Form_factor_forosh_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Claims the open lock on invoice code with one conditional UPDATE, so checking falag and
    ''' writing it happen in a single statement. ExecuteNonQuery returns the number of changed rows:
    ''' 1 for the caller that flips it, and 0 when the invoice is already claimed or does not exist
    ''' in this fiscal year, both of which give False.
    ''' </summary>
    Private Function claim_lock(ByVal code As String) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update factor_forosh1 set falag='1' where code_f_f=@code and salmali=@salmali and (falag<>'1' or falag is null)"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code", code)
        ' A Nothing fiscal year code is sent as an empty string so the parameter always carries a
        ' value; every query in this form uses the same guard.
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Return cmd.ExecuteNonQuery() > 0
    End Function

    ''' <summary>
    ''' Runs on every edit of the invoice number, including edits made by code, since max, min and
    ''' the clears below re-enter it. TextBox27 holds the number this form currently has open or has
    ''' recorded as new. When the trimmed typed number differs from it, that invoice is released and
    ''' tidied before the new number is looked up.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim dataAdapter As SqlDataAdapter
        Dim dataSet As DataSet
        Dim command1, command2 As SqlCommand

        TextBox9.Clear()
        '-----check kardan bast bodan sanad---

        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then

            ' Releases the previous invoice by setting falag back to '0', so another form's
            ' claim_lock can succeed on it.
            command2 = New SqlCommand()
            command2.Connection = Form_voroda.con
            command2.CommandText = " update factor_forosh1 set falag='0' where code_f_f=@code_f_f" & " and salmali=@salmali"
            command2.Parameters.AddWithValue("@code_f_f", TextBox27.Text)
            command2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            command2.CommandType = CommandType.Text
            command2.ExecuteNonQuery()


            ' Drops lines of the previous invoice that were left incomplete, meaning any whose
            ' mablag_k, code_a or code_k is zero or null. Val turns an empty TextBox27 into 0, so
            ' with nothing held this targets invoice 0.
            command1 = New SqlCommand()
            command1.Connection = Form_voroda.con
            command1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            command1.CommandText = " delete from  factor_forosh2  where code_f_f=" & Val(TextBox27.Text) & " and  (( mablag_k=0 or mablag_k is null) or ((code_a=0 or code_a is null)  or (code_k=0 or code_k is null)  )) " & " and salmali=@salmali   "
            command1.CommandType = CommandType.Text
            command1.ExecuteNonQuery()

            ' Then drops the previous header if no lines of it remain in this fiscal year, so a
            ' number recorded as new but never given a complete line disappears. Running this
            ' before the line delete would keep headers whose only lines were incomplete.
            command1.CommandText = " delete from  factor_forosh1 where code_f_f=" & Val(TextBox27.Text) & " and code_f_f not in (select code_f_f from factor_forosh2 where   salmali=@salmali) and salmali=@salmali "
            command1.CommandType = CommandType.Text
            command1.ExecuteNonQuery()

            ' Nothing is held from here until the lookup below either claims or records a number.
            TextBox27.Clear()

        End If
        dataAdapter = New SqlDataAdapter()
        dataSet = New DataSet()

        dataAdapter.SelectCommand = New SqlCommand()
        dataAdapter.SelectCommand.Connection = Form_voroda.con
        ' Only falag is read; whether any row comes back at all decides between an existing
        ' invoice and a new one.
        dataAdapter.SelectCommand.CommandText = "SELECT falag  FROM  factor_forosh1  where code_f_f=@code_f_f" & " and salmali=@salmali"
        dataAdapter.SelectCommand.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        dataAdapter.SelectCommand.CommandType = CommandType.Text

        dataAdapter.Fill(dataSet, "sanad_f")


        If dataSet.Tables("sanad_f").Rows.Count > 0 Then

            ' Any falag other than "1", including an empty or null one, counts as unlocked.
            ' claim_lock sets falag to "1" only where it is not "1" already, so of two forms
            ' opening the invoice at once only one gets it.
            If claim_lock(TextBox1.Text) Then
                ' The invoice is now marked as open here. TextBox27 then records the number so it
                ' is released when the user moves on.
                TextBox27.Text = Trim(TextBox1.Text)
                factor_forosh1_show()
                db_show()
            Else

                ' Another form holds the lock. TextBox27 is not set in this branch, so moving away
                ' later does not release a lock this form never owned.
                Pmsgbox.ShowMessage(1, " فاکتور شماره " + TextBox1.Text + " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' While Form_moro_anbarmval is visible this form closes; the blank-invoice reset
                ' below still runs either way.
                If Form_moro_anbarmval.Visible = True Then
                    Me.Close()
                End If
                ' Resets to a blank invoice: the date defaults to Form_main.data1, TextBox6 gets
                ' 105, the grid is unbound and k and j go back to -1.
                TextBox2.Text = RTrim(Form_main.data1)
                TextBox6.Clear()
                TextBox8.Clear()
                TextBox6.Text = "105"

                TextBox4.Clear()
                TextBox5.Clear()
                TextBox7.Clear()
                TextBox9.Clear()
                TextBox10.Clear()
                TextBox11.Clear()
                TextBox12.Clear()
                TextBox17.Clear()


                TextBox18.Clear()
                TextBox20.Clear()
                TextBox26.Clear()
                TextBox21.Clear()
                TextBox23.Clear()
                TextBox22.Clear()
                TextBox24.Clear()
                CheckBox1.Checked = False
                DataGridView1.DataSource = Nothing
                TextBox21.BackColor = Color.White
                TextBox23.BackColor = Color.White
                TextBox26.BackColor = Color.White
                k = -1
                j = -1


            End If

        Else
            ' No invoice has this number, so it is treated as new. The number goes into TextBox27
            ' without touching falag, so leaving it later runs the tidy-up above and deletes its
            ' header if it never received a complete line.
            TextBox27.Text = Trim(TextBox1.Text)
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox6.Clear()
            TextBox8.Clear()
            TextBox6.Text = "105"

            TextBox4.Clear()
            TextBox5.Clear()
            TextBox7.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox11.Clear()
            TextBox12.Clear()
            TextBox17.Clear()


            TextBox18.Clear()
            TextBox20.Clear()
            TextBox26.Clear()
            TextBox21.Clear()
            TextBox23.Clear()
            TextBox22.Clear()
            TextBox24.Clear()
            CheckBox1.Checked = False
            DataGridView1.DataSource = Nothing
            TextBox21.BackColor = Color.White
            TextBox23.BackColor = Color.White
            TextBox26.BackColor = Color.White
            k = -1
            j = -1

        End If

        If Trim(TextBox1.Text) <> "" Then
            ' Numbers above max_code() are rejected, except "1", which always passes this check.
            ' Clearing TextBox1 re-enters this handler with an empty number, and that call
            ' releases and tidies the number just recorded in TextBox27.
            If Val(TextBox1.Text) > max_code() And Trim(TextBox1.Text) <> "1" Then
                Pmsgbox.ShowMessage(1, "شماره فاکتور مورد نظر بزرگتر از آخرین فاکتور می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Text = ""
            End If
        End If
        ' Val("-3") is -3, so that entry is cleared; non-numeric text gives Val 0 and passes this
        ' check.
        If Val(TextBox1.Text) < 0 And Trim(TextBox1.Text) <> "" Then
            TextBox1.Text = ""
            Pmsgbox.ShowMessage(1, "شماره فاکتور کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        ' Keeps focus on TextBox1 with the caret at the end so typing continues after the reloads
        ' above.
        Me.ActiveControl = TextBox1
        TextBox1.SelectionStart = Len(TextBox1.Text)
        ' A lone "0" is cleared, and the cleared text re-enters this handler like any other
        ' change.
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Steps to the previous invoice: the highest code_f_f below the current number, or below
    ''' max_code() when TextBox1 is empty. With invoices 3, 7 and 9 and the current number 9,
    ''' TextBox1 becomes 7, and its TextChanged handler does the release and load.
    ''' </summary>
    Private Sub max()
        Dim dataAdapter As SqlDataAdapter
        Dim dataSet As DataSet
        dataAdapter = New SqlDataAdapter()
        dataSet = New DataSet()

        dataAdapter.SelectCommand = New SqlCommand()
        dataAdapter.SelectCommand.Connection = Form_voroda.con
        dataAdapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        If Trim(TextBox1.Text) = "" Then
            dataAdapter.SelectCommand.CommandText = "SELECT max(code_f_f) FROM  factor_forosh1  where  code_f_f < '" & max_code() & "'" & " and salmali=@salmali"

        Else
            dataAdapter.SelectCommand.CommandText = "SELECT max(code_f_f) FROM  factor_forosh1  where  code_f_f < @code_f_f" & " and salmali=@salmali"
            dataAdapter.SelectCommand.Parameters.AddWithValue("@code_f_f", TextBox1.Text)

        End If
        dataAdapter.SelectCommand.CommandType = CommandType.Text

        dataAdapter.Fill(dataSet, "factor_forosh1")
        ' An aggregate over no matching rows still returns one row holding NULL, so Rows(0)
        ' exists, and a NULL leaves TextBox1 unchanged.
        If Not IsDBNull(dataSet.Tables("factor_forosh1").Rows(0).Item(0)) Then
            TextBox1.Text = dataSet.Tables("factor_forosh1").Rows(0).Item(0)
        End If

        dataSet = Nothing


    End Sub
    ''' <summary>
    ''' Steps to the next invoice, the lowest code_f_f above the current number (3 gives 7 with
    ''' invoices 3, 7 and 9). It moves only under the same condition Timer1 uses to enable TextBox1:
    ''' TextBox9 not empty, TextBox1 empty, or a grid with no rows. Otherwise it reports that the
    ''' current invoice is not registered and stays put.
    ''' </summary>
    Private Sub min()
        Dim dataAdapter As SqlDataAdapter
        Dim dataSet As DataSet


        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            dataAdapter = New SqlDataAdapter()
            dataSet = New DataSet()

            dataAdapter.SelectCommand = New SqlCommand()
            dataAdapter.SelectCommand.Connection = Form_voroda.con
            dataAdapter.SelectCommand.CommandText = "SELECT min(code_f_f)  FROM  factor_forosh1  where  code_f_f > @code_f_f" & " and salmali=@salmali"
            dataAdapter.SelectCommand.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            dataAdapter.SelectCommand.CommandType = CommandType.Text

            dataAdapter.Fill(dataSet, "factor_forosh1")
            If Not IsDBNull(dataSet.Tables("factor_forosh1").Rows(0).Item(0)) Then
                TextBox1.Text = dataSet.Tables("factor_forosh1").Rows(0).Item(0)
            End If

            dataSet = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        End If


    End Sub


    ''' <summary>
    ''' Converts a Persian calendar date written as yyyy/mm/dd into a Gregorian date string through
    ''' PersianCalendar.ToDateTime and ToShortDateString, whose format follows the current culture.
    ''' The text must be exactly 10 characters and numeric once slashes are removed. Non-numeric
    ''' text, a wrong length, or a month or day out of range all return "0", which is the integer 0
    ''' converted to the String result.
    ''' </summary>
    Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            ShamsiToMiladi = 0
        Else
            Try
                ' A date written without leading zeros, such as nine characters with a one-digit
                ' month, fails here rather than being parsed.
                If ShamsiDate.Length <> 10 Then
                    ShamsiToMiladi = 0
                    Exit Function
                End If
                Dim Pc As System.Globalization.PersianCalendar
                Dim dt As DateTime

                Pc = New System.Globalization.PersianCalendar
                ' Characters 0 to 3 are read as the year, 5 and 6 as the month, and 8 and 9 as the
                ' day; the substrings convert implicitly to the Integer arguments.
                dt = Pc.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)

                ShamsiToMiladi = dt.ToShortDateString
            Catch ex As Exception
                ShamsiToMiladi = 0
            End Try
        End If
    End Function
    ''' <summary>
    ''' Validates the invoice date in TextBox2 and returns True when saving may go ahead. An
    ''' unconvertible date, a date outside the fiscal year, or a No answer to the future-date prompt
    ''' returns False, the function's default. A date out of order with the neighbouring invoices
    ''' only shows a notice and still returns True.
    ''' </summary>
    Private Function date1() As Boolean


        Dim rooz_ta_aval, rooz_ta_akhar As Integer

        Dim dataAdapter As SqlDataAdapter
        Dim dataSet As DataSet




        If Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        Else
            dataAdapter = New SqlDataAdapter()
            dataSet = New DataSet()

            dataAdapter.SelectCommand = New SqlCommand()
            dataAdapter.SelectCommand.Connection = Form_voroda.con
            dataAdapter.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
            ' Looks up the fiscal year row by name, using namesalmali from its 11th character on,
            ' right-trimmed. Columns 2 and 3 of that row serve as the lower and upper bounds
            ' below.
            dataAdapter.SelectCommand.Parameters.AddWithValue("@name", RTrim(Microsoft.VisualBasic.Mid(namesalmali, 11, Len(namesalmali))))
            dataAdapter.SelectCommand.CommandType = CommandType.Text
            dataAdapter.Fill(dataSet, "sal_mali1")

            Try
                rooz_ta_aval = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(dataSet.Tables("sal_mali1").Rows(0).Item(2).ToString))
                rooz_ta_akhar = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(dataSet.Tables("sal_mali1").Rows(0).Item(3).ToString))
            Catch ex As Exception

            End Try

            ' The bounds are compared as text. With fixed-width yyyy/mm/dd strings, character
            ' order matches date order: a date in month 03 sorts after one in month 02 because '3'
            ' > '2' at the same position.
            If Trim(TextBox2.Text) >= Trim(dataSet.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(TextBox2.Text) <= Trim(dataSet.Tables("sal_mali1").Rows(0).Item(3).ToString) Then

                ' The adapter is reused, so @name stays in its parameter collection next to
                ' @salmali; the queries below do not refer to it.
                dataAdapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                If Trim(TextBox1.Text) = "" Then
                    ' Neighbour dates are fetched as the max(date) of invoices numbered below the
                    ' current one and the min(date) of those above, with max_code() as the
                    ' dividing number when TextBox1 is empty. Both results go into tables max and
                    ' min of the same DataSet.
                    dataAdapter.SelectCommand.CommandText = "SELECT max(date)  FROM  factor_forosh1  where code_f_f<'" & max_code() & "'" & " and salmali=@salmali"

                    dataAdapter.SelectCommand.CommandType = CommandType.Text
                    dataAdapter.Fill(dataSet, "max")

                    dataAdapter.SelectCommand.CommandText = "SELECT min(date)  FROM  factor_forosh1  where code_f_f>'" & max_code() & "'" & " and salmali=@salmali"
                    dataAdapter.SelectCommand.CommandType = CommandType.Text
                    dataAdapter.Fill(dataSet, "min")


                Else

                    dataAdapter.SelectCommand.CommandText = "SELECT max(date)  FROM  factor_forosh1  where code_f_f<'" & Val(TextBox1.Text) & "'" & " and salmali=@salmali"
                    dataAdapter.SelectCommand.CommandType = CommandType.Text
                    dataAdapter.Fill(dataSet, "max")

                    dataAdapter.SelectCommand.CommandText = "SELECT min(date)  FROM  factor_forosh1  where code_f_f>'" & Val(TextBox1.Text) & "'" & " and salmali=@salmali"
                    dataAdapter.SelectCommand.CommandType = CommandType.Text
                    dataAdapter.Fill(dataSet, "min")

                End If

                ' There are four cases, depending on which neighbours exist. In each, an accepted
                ' date later than the system date in Form_main.data1 asks Yes/No and returns True
                ' only on Yes.
                If Not IsDBNull(dataSet.Tables("max").Rows(0).Item(0)) Then
                    If Not IsDBNull(dataSet.Tables("min").Rows(0).Item(0)) Then
                        ' When both neighbours exist, the date must lie between the previous
                        ' invoices' latest date and the next invoices' earliest, inclusive. For
                        ' example, neighbours dated day 10 and day 12 accept days 10 through 12.
                        If CDate(ShamsiToMiladi(TextBox2.Text)) >= CDate(ShamsiToMiladi(dataSet.Tables("max").Rows(0).Item(0))) Then
                            If CDate(ShamsiToMiladi(TextBox2.Text)) <= CDate(ShamsiToMiladi(dataSet.Tables("min").Rows(0).Item(0))) Then
                                If CDate(ShamsiToMiladi(TextBox2.Text)) > CDate(ShamsiToMiladi(RTrim(Form_main.data1))) Then
                                    If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                                        date1 = True
                                    End If
                                Else
                                    date1 = True
                                End If
                            Else
                                ' Out-of-order dates are reported but still accepted.
                                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                date1 = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                        End If
                    Else
                        ' When only earlier invoices exist, this check compares the text directly
                        ' rather than going through CDate.
                        If TextBox2.Text >= dataSet.Tables("max").Rows(0).Item(0) Then
                            If CDate(ShamsiToMiladi(TextBox2.Text)) > CDate(ShamsiToMiladi(RTrim(Form_main.data1))) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                                    date1 = True
                                End If
                            Else
                                date1 = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                        End If
                    End If

                Else
                    ' When only later invoices exist, the date must not pass the earliest of them.
                    If Not IsDBNull(dataSet.Tables("min").Rows(0).Item(0)) Then
                        If CDate(ShamsiToMiladi(TextBox2.Text)) <= CDate(ShamsiToMiladi(dataSet.Tables("min").Rows(0).Item(0))) Then
                            If CDate(ShamsiToMiladi(TextBox2.Text)) > CDate(ShamsiToMiladi(RTrim(Form_main.data1))) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                                    date1 = True
                                End If
                            Else
                                date1 = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                        End If
                    Else
                        ' With no neighbouring dates, only the future-date prompt applies.
                        If CDate(ShamsiToMiladi(TextBox2.Text)) > CDate(ShamsiToMiladi(RTrim(Form_main.data1))) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                                date1 = True
                            End If
                        Else
                            date1 = True
                        End If
                    End If
                End If

            Else
                ' A date outside the fiscal year is the only case here that returns False
                ' explicitly.
                date1 = False
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If

    End Function
    ''' <summary>
    ''' Enter runs date1 and, only when it passes, moves focus to CheckBox1 and saves through sabt1.
    ''' On failure focus returns to the date with its text selected for retyping, and Up goes back
    ''' to the invoice number.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Return Then
            If date1() = True Then
                Me.ActiveControl = CheckBox1
                sabt1()
            Else
                Me.ActiveControl = TextBox2
                TextBox2.SelectAll()
            End If
        End If

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Polled refresh. TextBox28 shows TextBox4 minus TextBox10 after removing thousands
    ''' separators, so "1,500" and "200" give 1300, and an empty box counts as 0; TextBox28 is blank
    ''' while CheckBox1 is checked. TextBox1 is enabled under the same condition min() checks, so
    ''' the number cannot be changed while a loaded invoice has grid rows and TextBox9 is empty.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If CheckBox1.Checked = True Then
            TextBox28.Text = ""
        Else
            TextBox28.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox10.Text, ",", ""))
        End If
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Up returns to the date, Enter or Down goes to TextBox7 when unchecked or TextBox17 when
    ''' checked, and Space calls chek_box_chang.
    ''' </summary>
    Private Sub CheckBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
        End If
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down) And CheckBox1.Checked = False Then
            Me.ActiveControl = TextBox7
        End If
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down) And CheckBox1.Checked = True Then
            Me.ActiveControl = TextBox17
        End If
        If e.KeyCode = Keys.Space Then

            chek_box_chang()
        End If
    End Sub
End Class
