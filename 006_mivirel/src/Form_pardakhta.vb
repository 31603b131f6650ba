' Edits one payment record in a Windows form. The record has a date, two account codes whose names
' are looked up from hasab_kol or hasab_moein, company cheque lines in pardakht2 and customer
' cheques picked from chek_nazde_sandog into pardakht3, and their sums are totalled into TextBox4.
' Enter in each input box checks it and moves focus along TextBox2, TextBox9, TextBox7, TextBox11,
' TextBox8 and TextBox12, and Up walks back along the same chain. Every database call uses the
' shared Form_voroda.con, and the payment's own statements bind @code_p, @sanad and @salmali
' through pardakht_qry. Registering, returning and deleting first pass test_baz, which compares
' TextBox1 with TextBox22, and then branch on TextBox10, which holds the voucher number once the
' payment is registered.
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class Form_pardakhta
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    Dim s As String
    Dim sh_chek As Decimal

    ''' <summary>
    ''' Roles as used below: TextBox1 is the payment code and TextBox2 the date. TextBox9 and
    ''' TextBox7 form the first account code pair, with its name in TextBox6. TextBox11 and TextBox8
    ''' form the second pair, with its name in TextBox3. TextBox17, TextBox5 and TextBox12 add up to
    ''' TextBox4.
    ''' </summary>
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' A text that cannot be converted gives Date.MinValue, so in data()'s comparisons an
    ''' unreadable stored date counts as earlier than any real one. An entered date is then always
    ''' "after" it.
    ''' </summary>
    Private Function MiladiDate(ByVal ShamsiDate As String) As Date
        Dim md As String = ShamsiToMiladi(ShamsiDate)
        If IsDate(md) Then Return CDate(md)
        Return Date.MinValue
    End Function

    Private Function data() As Boolean
        Try


            ' Starts as False, so an early exit, a refused prompt or any exception caught by the
            ' outer Try returns False. A missing sal_mali row makes Rows(0) throw, which also ends
            ' here as False, with the error text shown.
            data = False
            ' An entry that does not convert stops here before any query runs, and the function
            ' returns False.
            If Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            Dim con1 As New SqlDataAdapter
            Dim ds1 As New DataSet
            con1.SelectCommand = New SqlCommand
            con1.SelectCommand.Connection = Form_voroda.con
            con1.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
            ' The name matched is namesalmali from its 11th character on, with trailing spaces
            ' removed.
            con1.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
            con1.SelectCommand.CommandType = CommandType.Text
            con1.Fill(ds1, "sal_mali1")
            Dim rooz_ta_aval, rooz_ta_akhar As Integer
            ' Conversion failures for the two day counts are discarded, so the range and ordering
            ' checks below still run.
            Try
                rooz_ta_aval = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds1.Tables("sal_mali1").Rows(0).Item(2).ToString), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1)
                rooz_ta_akhar = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds1.Tables("sal_mali1").Rows(0).Item(3).ToString), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1)
            Catch ex As Exception

            End Try

            ' The range test compares the trimmed texts as strings, not dates, so it relies on
            ' both sides using the same zero-padded layout. For example, "1402/03/15" falls
            ' between "1402/01/01" and "1402/12/29" (columns 2 and 3 of the sal_mali row).
            If Trim(TextBox2.Text) >= Trim(ds1.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(TextBox2.Text) <= Trim(ds1.Tables("sal_mali1").Rows(0).Item(3).ToString) Then

                ' The same command is reused for the next queries. @salmali is added alongside the
                ' @name parameter already bound.
                con1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                ' A new payment has no code yet, so max_code() marks its place. An existing one
                ' uses its own code. Either way, "max" gets the latest date among earlier codes
                ' and "min" gets the earliest date among later codes.
                If Trim(TextBox1.Text) = "" Then
                    con1.SelectCommand.CommandText = "SELECT max(date)  FROM  pardakht1  where code_p<'" & max_code() & "' and salmali=@salmali"
                    con1.SelectCommand.CommandType = CommandType.Text
                    con1.Fill(ds1, "max")
                    con1.SelectCommand.CommandText = "SELECT min(date)  FROM  pardakht1  where code_p>'" & max_code() & "' and salmali=@salmali"
                    con1.SelectCommand.CommandType = CommandType.Text
                    con1.Fill(ds1, "min")

                Else
                    con1.SelectCommand.CommandText = "SELECT max(date)  FROM  pardakht1  where code_p<'" & Val(TextBox1.Text) & "' and salmali=@salmali"
                    con1.SelectCommand.CommandType = CommandType.Text
                    con1.Fill(ds1, "max")
                    con1.SelectCommand.CommandText = "SELECT min(date)  FROM  pardakht1  where code_p>'" & Val(TextBox1.Text) & "' and salmali=@salmali"
                    con1.SelectCommand.CommandType = CommandType.Text
                    con1.Fill(ds1, "min")
                End If

                ' MAX and MIN without GROUP BY always return one row, holding NULL when no
                ' neighbour exists. So Rows(0) is safe, and these null checks decide which of the
                ' two bounds apply.
                If Not IsDBNull(ds1.Tables("max").Rows(0).Item(0)) Then
                    If Not IsDBNull(ds1.Tables("min").Rows(0).Item(0)) Then
                        ' Both neighbours exist: the date should lie between them. Falling outside
                        ' only shows a notice and still returns True. Only the future-date prompt
                        ' can turn the answer into False.
                        If MiladiDate(TextBox2.Text) >= MiladiDate(CStr(ds1.Tables("max").Rows(0).Item(0))) Then
                            If MiladiDate(TextBox2.Text) <= MiladiDate(CStr(ds1.Tables("min").Rows(0).Item(0))) Then
                                ' A date later than Form_main.data1 needs a Yes from the user. No
                                ' leaves the result False.
                                If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                    If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                        Me.ActiveControl = TextBox6
                                        data = True
                                    End If
                                Else
                                    data = True
                                End If
                            Else
                                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                data = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            data = True
                        End If
                    Else
                        ' Only an earlier payment exists, so only the lower bound is checked
                        ' before the future-date prompt.
                        If MiladiDate(TextBox2.Text) >= MiladiDate(CStr(ds1.Tables("max").Rows(0).Item(0))) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    data = True
                                End If
                            Else
                                data = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            data = True
                        End If
                    End If

                Else
                    ' Only a later payment exists, so only the upper bound is checked.
                    If Not IsDBNull(ds1.Tables("min").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) <= MiladiDate(CStr(ds1.Tables("min").Rows(0).Item(0))) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    data = True
                                End If
                            Else
                                data = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            data = True
                        End If
                    Else
                        ' No neighbouring payments at all: the only check left is against
                        ' Form_main.data1.
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                data = True
                            End If
                        Else
                            data = True
                        End If

                    End If

                End If
            Else
                ' Outside the fiscal year the result stays False and the date box is selected
                ' again for correction.
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.ActiveControl = TextBox2
                TextBox2.SelectAll()


            End If

        Catch ex As Exception
            ' Any failure, including a missing sal_mali row or max/min table, is shown as its
            ' message text. The function then returns False.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Function

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only a date accepted by data() moves on to the first account code and calls sabt1.
            ' Otherwise the date is selected for retyping.
            If data() = True Then
                Me.ActiveControl = TextBox7
                Call sabt1()
            Else
                Me.ActiveControl = TextBox2
                TextBox2.SelectAll()
            End If

        End If


        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
        End If
    End Sub
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Enter or Down is accepted only when both the code and its looked-up name in TextBox6
            ' are present. The name is copied into TextBox18 before sabt1 runs.
            If Trim(TextBox6.Text) <> "" And Trim(TextBox7.Text) <> "" And Trim(TextBox6.Text) <> "" Then

                TextBox12.Focus()
                TextBox18.Text = Trim(TextBox6.Text)
                sabt1()
            Else
                ' A code with no name is cleared and the user is told. Focus stays here.
                TextBox7.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If


        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox9
        End If
        ' F1 sets TextBox21 to "1" before the modal dialog opens; TextBox8's F1 sets "2" before
        ' opening the same dialog. That value is the only difference between the two paths.
        If e.KeyCode = Keys.F1 Then
            TextBox21.Text = "1"
            Form_code_moein_302_a.ShowDialog()
        End If

    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The second pair moves on only when its name, TextBox3, has been found. Timer2_Tick
            ' is what fills TextBox3 from TextBox11 and TextBox8.
            If Trim(TextBox8.Text) <> "" And Trim(TextBox3.Text) <> "" Then
                TextBox12.Focus()

                sabt1()


            Else
                TextBox8.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If


        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox11
        End If
        If e.KeyCode = Keys.F1 Then
            TextBox21.Text = "2"
            Form_code_moein_302_a.ShowDialog()
        End If
    End Sub

    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in TextBox12 always moves on to TextBox18 and calls sabt1. Nothing is checked
            ' here.
            Me.ActiveControl = TextBox18
            sabt1()
        End If


        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox8
        End If

    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The first code of the pair is accepted once TextBox6 holds a name, then focus goes
            ' to TextBox7.
            If Trim(TextBox6.Text) <> "" Then
                TextBox7.Focus()

                sabt1()

            Else
                TextBox9.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If


        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
        End If
        ' F1 here and in TextBox11 sets TextBox19 to "1" or "2" respectively, then opens
        ' Form_list_hasab_kola modally.
        If e.KeyCode = Keys.F1 Then
            TextBox19.Text = "1"
            Form_list_hasab_kola.ShowDialog()
        End If
    End Sub

    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(TextBox3.Text) <> "" Then
                TextBox8.Focus()

                sabt1()

            Else
                TextBox11.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If


        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox7
        End If
        If e.KeyCode = Keys.F1 Then
            TextBox19.Text = "2"
            Form_list_hasab_kola.ShowDialog()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' The slashes are stripped and the digits regrouped into ####/##/##; for example,
        ' "14020105" becomes "1402/01/05". Assigning Text raises TextChanged again, but the
        ' regrouped text reformats to itself, so the second pass changes nothing.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        ' Setting Text puts the caret back at the start, so it is moved to the end to let typing
        ' continue.
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Myadapter As New SqlDataAdapter
        Dim ds1 As New DataSet
        Myadapter.SelectCommand = New SqlCommand
        Myadapter.SelectCommand.Connection = Form_voroda.con
        ' A zero or empty second code means only the first-level code is given. The name then
        ' comes from hasab_kol, and rows with id=1 qualify for any fiscal year. Otherwise
        ' hasab_moein is searched by both codes.
        If Val(TextBox7.Text) = 0 Then
            Myadapter.SelectCommand.CommandText = "SELECT name FROM hasab_kol where code=" & Val(TextBox9.Text) & "   and (salmali=@salmali or id=1 )"
        Else
            Myadapter.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1=" & Val(TextBox9.Text) & " and code2=@code2  and salmali=@salmali"
            Myadapter.SelectCommand.Parameters.AddWithValue("@code2", TextBox7.Text)

        End If
        Myadapter.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        Myadapter.SelectCommand.CommandType = CommandType.Text
        Myadapter.Fill(ds1, "hasab_moein")
        If ds1.Tables("hasab_moein").Rows.Count > 0 Then

            ' The first matching name goes into TextBox6, and an empty box means no account
            ' matched. The TextBox7 and TextBox9 Enter handlers test for that empty box.
            TextBox6.Text = ds1.Tables("hasab_moein").Rows(0).Item(0)
        Else
            TextBox6.Text = ""
        End If

        ds1 = Nothing
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The lookup runs only while TextBox1 matches TextBox22. With any other payment code,
        ' TextBox3 is left as it is.
        If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Dim Myadapter As New SqlDataAdapter
            Dim ds1 As New DataSet
            Myadapter.SelectCommand = New SqlCommand
            Myadapter.SelectCommand.Connection = Form_voroda.con
            If Val(TextBox8.Text) = 0 Then
                Myadapter.SelectCommand.CommandText = "SELECT name FROM hasab_kol where code=" & Val(TextBox11.Text) & "   and (salmali=@salmali or id=1 )"
            Else
                Myadapter.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1=" & Val(TextBox11.Text) & " and code2=@code2  and salmali=@salmali"
                Myadapter.SelectCommand.Parameters.AddWithValue("@code2", Val(TextBox8.Text))

            End If
            Myadapter.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            Myadapter.SelectCommand.CommandType = CommandType.Text
            Myadapter.Fill(ds1, "hasab_moein1")
            If ds1.Tables("hasab_moein1").Rows.Count > 0 Then

                TextBox3.Text = ds1.Tables("hasab_moein1").Rows(0).Item(0)
            Else
                TextBox3.Text = ""
            End If

            ds1 = Nothing
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    Private Sub sum_show()
        ' The same name lookup as Timer1_Tick is repeated here, then the totals are rebuilt. All
        ' queries fill separately named tables in one DataSet through the one adapter, which keeps
        ' @code2 and @salmali bound between queries.
        If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Dim Myadapter As New SqlDataAdapter
            Dim ds1 As New DataSet
            Myadapter.SelectCommand = New SqlCommand
            Myadapter.SelectCommand.Connection = Form_voroda.con
            If Val(TextBox7.Text) = 0 Then
                Myadapter.SelectCommand.CommandText = "SELECT name FROM hasab_kol where code=" & Val(TextBox9.Text) & "   and (salmali=@salmali or id=1 )"

            Else
                Myadapter.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1=" & Val(TextBox9.Text) & " and code2=@code2  and salmali=@salmali"
                Myadapter.SelectCommand.Parameters.AddWithValue("@code2", Val(TextBox7.Text))

            End If
            Myadapter.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

            Myadapter.SelectCommand.CommandType = CommandType.Text
            Myadapter.Fill(ds1, "hasab_moein1")
            If ds1.Tables("hasab_moein1").Rows.Count > 0 Then
                TextBox6.Text = ds1.Tables("hasab_moein1").Rows(0).Item(0)
                s = Trim(ds1.Tables("hasab_moein1").Rows(0).Item(0))

            Else
                TextBox6.Text = ""
                s = ""
            End If
            ' Only company cheque lines with a cheque number above zero count toward TextBox17.
            Myadapter.SelectCommand.CommandText = "SELECT sum(mab_chek) FROM  pardakht2 where code_p=" & Val(TextBox1.Text) & " and salmali=@salmali and sh_chek>0"

            Myadapter.SelectCommand.CommandType = CommandType.Text
            Myadapter.Fill(ds1, "factor_kh92")

            ' Only ticked customer cheques count toward TextBox5.
            Myadapter.SelectCommand.CommandText = "SELECT sum(mab_chek) FROM  pardakht3 where code_p=" & Val(TextBox1.Text) & " and salmali=@salmali and entakhab='true'"

            Myadapter.SelectCommand.CommandType = CommandType.Text
            Myadapter.Fill(ds1, "factor_kh922")

            If ds1.Tables("factor_kh92").Rows.Count > 0 Then
                ' A SUM over no rows gives NULL. Its ToString is empty and Val turns that into 0,
                ' so the box shows 0 rather than staying blank.
                TextBox17.Text = Val(ds1.Tables("factor_kh92").Rows(0).Item(0).ToString)
            Else
                TextBox17.Text = ""
            End If
            If ds1.Tables("factor_kh922").Rows.Count > 0 Then
                TextBox5.Text = Val(ds1.Tables("factor_kh922").Rows(0).Item(0).ToString)
            Else
                TextBox5.Text = ""
            End If
            ' Commas are removed before adding. For example, TextBox5 "1,200", TextBox12 "500" and
            ' TextBox17 "3000" give a TextBox4 of 4700.
            TextBox4.Text = Val(Replace(TextBox5.Text, ",", "")) + Val(Replace(TextBox12.Text, ",", "")) + Val(Replace(TextBox17.Text, ",", ""))
            ds1 = Nothing
        End If



    End Sub

    ' Runs one statement on this payment (@code_p) of the fiscal year; @sanad is its voucher.
    Private Function pardakht_qry(ByVal sql As String) As DataTable
        ' All four parameters are bound on every call, used or not, so each statement can refer to
        ' any of them. Fill also runs delete, insert and update statements; it then returns an
        ' empty table.
        Dim da As New SqlDataAdapter(sql, Form_voroda.con)
        ' The code is passed as text of its numeric value. " 0012" becomes "12", so leading zeros
        ' and spaces never reach the database.
        da.SelectCommand.Parameters.AddWithValue("@code_p", CStr(Val(TextBox1.Text)))
        da.SelectCommand.Parameters.AddWithValue("@sanad", Val(TextBox10.Text))
        da.SelectCommand.Parameters.AddWithValue("@noe_atf", "پرداخت")
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    ' True while this window holds the payment's lock (TextBox22); otherwise the user is told.
    Private Function test_baz() As Boolean
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " کد شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Starts a new payment. As when closing, an entered but unregistered payment is kept and the
    ''' user is told. The code box's own reset does the work: -1 is cleared silently, which
    ''' releases the old payment and fills the defaults.
    ''' </summary>
    Private Sub ne1()
        ' A new payment may start when the current one is registered, has no code, or has no
        ' total. For example, code "15" with an empty TextBox10 and a TextBox4 of "4700" is
        ' refused and the message is shown.
        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox4.Text) = "" Then
            TextBox1.Text = "-1"
            Me.ActiveControl = TextBox2
            TextBox2.SelectionStart = Len(TextBox2.Text)
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Lists the customers' cheques waiting in the cash box (chek_nazde_sandog) under this payment
    ''' (pardakht3), unticked, for the user to choose the ones paid over.
    ''' </summary>
    Private Sub entakhab_chek()
        If Trim(TextBox1.Text) = "" Then Exit Sub
        ' sabt3 runs before the row count is read, so r continues from the lines stored for this
        ' payment.
        sabt3()
        Dim r As Integer = Val(pardakht_qry("SELECT max(r) FROM pardakht3 where code_p=@code_p and salmali=@salmali").Rows(0)(0).ToString)
        ' The NOT IN list leaves out cheques already on this payment, so running it again adds
        ' only new ones. The "is not null" filter matters because a NULL inside a NOT IN list
        ' makes the test match nothing.
        For Each row As DataRow In pardakht_qry("SELECT * FROM chek_nazde_sandog where salmali=@salmali and code_chek not in (select code_chek from pardakht3 where code_p=@code_p and salmali=@salmali and code_chek is not null)").Rows
            r += 1
            Dim cmd As New SqlCommand("insert into pardakht3(salmali,code_p,r,mab_chek,sh_chek,date_chek,date_daryaft,sh_jari,name_bank,code_pay,name_pay,daryaft,sanad_daryaft,entakhab,code_chek,code_daryaft,name_daryaft)" &
                                      "values(@salmali,@code_p,@r,@mab_chek,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bank,@code_pay,@name_pay,@daryaft,@sanad_daryaft,@entakhab,@code_chek,@code_daryaft,@name_daryaft)", Form_voroda.con)
            ' Unlike the queries, the fiscal year inserted here is taken from Form_main.TextBox5.
            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd.Parameters.AddWithValue("@code_p", CStr(Val(TextBox1.Text)))
            cmd.Parameters.AddWithValue("@r", r)
            ' The amount column mablag and the bank column name_bang are renamed on the way in.
            ' The remaining columns below are copied under the same names.
            cmd.Parameters.AddWithValue("@mab_chek", Val(row("mablag").ToString))
            cmd.Parameters.AddWithValue("@entakhab", False)
            cmd.Parameters.AddWithValue("@name_bank", row("name_bang"))
            For Each c As String In New String() {"sh_chek", "date_chek", "date_daryaft", "sh_jari", "code_pay", "name_pay", "daryaft", "sanad_daryaft", "code_chek", "code_daryaft", "name_daryaft"}
                cmd.Parameters.AddWithValue("@" & c, row(c))
            Next
            ' ExecuteNonQuery, unlike Fill, needs Form_voroda.con to be open already.
            cmd.ExecuteNonQuery()
        Next
        ' The grid and the totals are reloaded so the new, unticked rows show.
        db1_show()
        sum_k()
    End Sub

    ''' <summary>
    ''' Registers the payment: saves it, drops unfinished cheque lines and unticked customer
    ''' cheques, and opens the voucher dialog (Form_sabt_sanada posts it and fills TextBox10). Once
    ''' posted, the company cheques go to the uncollected list and the ticked customer cheques
    ''' leave the cash box.
    ''' </summary>
    Private Sub sabt_a()
        If Not test_baz() Then Exit Sub
        If Trim(TextBox10.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & Val(TextBox1.Text) & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' A false result from test_bastan_salmali for the current fiscal year stops registration
        ' before anything is changed.
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        Try
            ' This commits any cell still being edited in DataGridView2 before the lines are saved
            ' and pruned. If the commit fails, the error is ignored.
            DataGridView2.EndEdit()
        Catch ex As Exception
        End Try
        sabt3()
        ' A company cheque line goes if it lacks an amount, a bank name or a non-zero cheque
        ' number. For example, a line with mab_chek 0 or sh_chek '0' is removed.
        pardakht_qry("delete from pardakht2 where code_p=@code_p and salmali=@salmali and (mab_chek=0 or mab_chek is null or name_bank='' or name_bank is null or sh_chek='0' or sh_chek is null)")
        pardakht_qry("delete from pardakht3 where code_p=@code_p and salmali=@salmali and (entakhab=0 or entakhab is null)")
        ' The grids and totals are rebuilt after pruning, so the checks below judge only the lines
        ' that survived.
        db_show()
        db1_show()
        sum_k()
        sabt1()
        If Trim(TextBox6.Text) = "" Or Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The total must be non-zero and at most 12 digits once commas are removed. For example,
        ' "1,234,567,890,123" has 13 digits and is refused.
        If Val(Replace(TextBox4.Text, ",", "")) = 0 Or Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_sabt_sanada.ShowDialog()
        ' Cancelling the dialog leaves TextBox10 blank, so sabt6 and sabt4 run only after a
        ' voucher number has been written back.
        If Trim(TextBox10.Text) <> "" Then
            sabt6()
            sabt4()
        End If
    End Sub

    ''' <summary>
    ''' Takes a registered payment back while its voucher is not yet registered itself: removes the
    ''' payment's lines from the voucher (and the voucher if nothing else is on it), the company
    ''' cheques from the uncollected list, and returns the customer cheques to the cash box.
    ''' </summary>
    Private Sub b_sabt()
        If Not test_baz() Then Exit Sub
        If Trim(TextBox10.Text) = "" Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & Val(TextBox1.Text) & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        ' A missing sanad1 row lets the return go ahead. A bit column reads as "True", so it is
        ' lowered before comparing.
        Dim s1 As DataTable = pardakht_qry("SELECT sabt FROM sanad1 where code_s=@sanad and salmali=@salmali")
        If s1.Rows.Count > 0 AndAlso s1.Rows(0)(0).ToString.ToLower = "true" Then
            Pmsgbox.ShowMessage(1, "  سند شماره  " & TextBox10.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' Voucher lines are deleted before the header, so the next statement can tell whether any
        ' line still points at that voucher.
        pardakht_qry("delete from sanad2 where code_s=@sanad and sh_atf=@code_p and noe_atf=@noe_atf and salmali=@salmali")
        pardakht_qry("delete from sanad1 where code_s=@sanad and salmali=@salmali and code_s not in (select code_s from sanad2 where salmali=@salmali)")
        pardakht_qry("delete from chek_vosolnashode_shercat where pay=@code_p and salmali=@salmali")
        ' The returned cheques are numbered after the cash box's current highest r for this year.
        ' With a maximum of 10 and pardakht3 rows r 1 and 2, they become 11 and 12.
        pardakht_qry("insert into chek_nazde_sandog(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,daryaft,sanad_daryaft,code_chek,code_daryaft,name_daryaft) " &
                     "select salmali,(select isnull(max(r),0) from chek_nazde_sandog where salmali=@salmali)+r,mab_chek,sh_chek,date_chek,date_daryaft,sh_jari,name_bank,code_pay,name_pay,daryaft,sanad_daryaft,code_chek,code_daryaft,name_daryaft from pardakht3 where code_p=@code_p and salmali=@salmali and entakhab=1")
        pardakht_qry("delete from chek_vagozarshode_moshtary where pay=@code_p and salmali=@salmali")
        ' The payment header and TextBox10 are both cleared, so the form treats the payment as
        ' unregistered again.
        pardakht_qry("update pardakht1 set sanad=NULL where code_p=@code_p and salmali=@salmali")
        TextBox10.Clear()
    End Sub

    ''' <summary>Deletes the open payment (header, company and customer cheque lines) while it is not registered.</summary>
    Private Sub del()
        If Not test_baz() Then Exit Sub
        ' Any non-zero voucher number blocks deletion.
        If Val(TextBox10.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & Val(TextBox1.Text) & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) = "" Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            ' Cheque lines are removed before the pardakht1 header row.
            pardakht_qry("delete from pardakht2 where code_p=@code_p and salmali=@salmali")
            pardakht_qry("delete from pardakht3 where code_p=@code_p and salmali=@salmali")
            pardakht_qry("delete from pardakht1 where code_p=@code_p and salmali=@salmali")
            ' Clearing the total meets ne1's "no total" condition, so ne1 starts a new payment
            ' instead of warning that this one is unregistered.
            TextBox4.Clear()
            ne1()
        End If
    End Sub

    ''' <summary>Prints the registered payment (report pardakht), its total spelled out through the mab table as the receipt does.</summary>
    Private Sub print()
        If Trim(TextBox10.Text) = "" Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim mablag As String = Trim(Replace(TextBox4.Text, ",", ""))
        Dim madrak As String = ""
        ' Totals of 4 to 15 digits are split in two. Adad gets the value with its last three
        ' digits zeroed and Three gets those last three digits. For example, "1234567" sends
        ' 1234000 to Adad and 567 to Three. Up to 3 digits go to Three alone. Any other length
        ' leaves madrak empty.
        If Len(mablag) > 3 And Len(mablag) < 16 Then
            madrak = Form_entegal_anbar_m.Adad(CDbl(Mid(mablag, 1, Len(mablag) - 3) & "000"))
            Dim seh As String = Trim(Form_entegal_anbar_m.Three(CInt(Mid(mablag, Len(mablag) - 2, 3))))
            ' The three-digit part is joined only when Three returns something for it.
            If seh <> "" Then madrak &= " و " & seh
            madrak &= " ریال"
        ElseIf Len(mablag) > 0 And Len(mablag) <= 3 Then
            madrak = Form_entegal_anbar_m.Three(CInt(Val(mablag))) & " ریال"
        End If
        ' With no WHERE clause, every row of mab gets this text before the report is opened.
        Dim cmd As New SqlCommand(" update mab set mab=@mab ", Form_voroda.con)
        cmd.Parameters.AddWithValue("@mab", madrak)
        cmd.ExecuteNonQuery()
        Dim rpt As New pardakht
        seting(rpt, "", "", "", "")
        ' The fiscal year goes in as a number and the code as quoted text. For example,
        ' codesalmali 3 and code 15 give {pardakht1.salmali}=3 and {pardakht1.code_p}='15'.
        rpt.RecordSelectionFormula = "{pardakht1.salmali}=" & Val(codesalmali) & " and {pardakht1.code_p}='" & Val(TextBox1.Text) & "'"
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
    End Sub
End Class
