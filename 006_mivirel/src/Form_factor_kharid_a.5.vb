' Handles keyboard-driven entry on this form: it checks a typed Shamsi date, moves focus between
' fields, reformats amount boxes and gates the final save. date1 is the shared validator.
' TextBox2's key handler and sabt_a both call it, and each goes on only when it returns True.
' Validation reads the period row from sal_mali and the neighbouring dates from factor_kharid1
' through Form_voroda.con, filtered by the shared codesalmali value. sabt_a opens Form_sabt_sanada
' modally only after the amount length, required fields, date and three pish_farz defaults all
' pass.
Imports System.Data.SqlClient

Partial Public Class Form_factor_kharid_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts through ShamsiToMiladi and falls back to Date.MinValue when the result is not a
    ''' date, so callers get a value instead of an exception. A failed conversion compares as
    ''' earlier than any real date, so an unparsable earlier-neighbour date lets the "&gt;= earlier"
    ''' test pass.
    ''' </summary>
    Private Function MiladiDate(ByVal ShamsiDate As String) As Date
        Dim md As String = ShamsiToMiladi(ShamsiDate)
        If IsDate(md) Then Return CDate(md)
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' Returns True only where a branch assigns date1. Any path that exits early, or gets No from a
    ''' Yes/No prompt, leaves the default False. The checks run in order: parse, fiscal-period
    ''' range, neighbouring records' dates, then the system date in Form_main.data1.
    ''' </summary>
    Private Function date1() As Boolean
        If Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If

        Dim DA As New SqlDataAdapter
        Dim DS As New DataSet
        Dim difday As Integer
        Dim difday1 As Integer

        DA.SelectCommand = New SqlClient.SqlCommand
        DA.SelectCommand.Connection = Form_voroda.con
        DA.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
        ' The period name used in the lookup is namesalmali from its 11th character on, with
        ' trailing spaces removed. The first ten characters play no part in the match.
        DA.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
        DA.SelectCommand.CommandType = CommandType.Text
        DA.Fill(DS, "sal_mali1")
        Try
            difday = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(DS.Tables("sal_mali1").Rows(0)(2).ToString))
            difday1 = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(DS.Tables("sal_mali1").Rows(0)(3).ToString))
        Catch ex As Exception
        End Try
        ' The range test compares trimmed text, not dates. Columns 2 and 3 of the first sal_mali
        ' row act as start and end, and strings compare character by character. So 1402/05/10
        ' falls between 1402/01/01 and 1402/12/29 only because all three share one zero-padded
        ' layout.
        If Trim(TextBox2.Text) >= Trim(DS.Tables("sal_mali1").Rows(0)(2).ToString) And Trim(TextBox2.Text) <= Trim(DS.Tables("sal_mali1").Rows(0)(3).ToString) Then
            ' Clears the sal_mali name parameter so the same adapter can be reused with @code_f
            ' and @salmali.
            DA.SelectCommand.Parameters.Clear()
            ' An empty number is placed at max_code() for the neighbour queries; otherwise the
            ' typed number, read with Val, is used.
            If Trim(TextBox1.Text) = "" Then
                DA.SelectCommand.Parameters.AddWithValue("@code_f", CStr(max_code()))
                DA.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                ' MAX over lower-numbered records in the same period gives the latest earlier
                ' date. An aggregate with no matching rows still returns one row holding DBNull,
                ' which the checks below test for.
                DA.SelectCommand.CommandText = "SELECT max(date)  FROM  factor_kharid1  where code_f<@code_f and salmali=@salmali"
                DA.SelectCommand.CommandType = CommandType.Text
                DA.Fill(DS, "max")

                DA.SelectCommand.Parameters("@code_f").Value = CStr(max_code())
                ' MIN over higher-numbered records in the same period gives the earliest later
                ' date, which is the upper bound.
                DA.SelectCommand.CommandText = "SELECT min(date)  FROM  factor_kharid1  where code_f>@code_f and salmali=@salmali"
                DA.SelectCommand.CommandType = CommandType.Text
                DA.Fill(DS, "min")
            Else
                DA.SelectCommand.Parameters.AddWithValue("@code_f", CStr(Val(TextBox1.Text)))
                DA.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                DA.SelectCommand.CommandText = "SELECT max(date)  FROM  factor_kharid1  where code_f<@code_f and salmali=@salmali"
                DA.SelectCommand.CommandType = CommandType.Text
                DA.Fill(DS, "max")

                DA.SelectCommand.Parameters("@code_f").Value = CStr(Val(TextBox1.Text))
                DA.SelectCommand.CommandText = "SELECT min(date)  FROM  factor_kharid1  where code_f>@code_f and salmali=@salmali"
                DA.SelectCommand.CommandType = CommandType.Text
                DA.Fill(DS, "min")
            End If

            ' Four cases, by which neighbours exist: both, only earlier, only later, or none. Each
            ' case applies the bounds it has, then the system-date check.
            If Not IsDBNull(DS.Tables("max").Rows(0).Item(0)) Then
                If Not IsDBNull(DS.Tables("min").Rows(0).Item(0)) Then
                    ' Dates are expected to follow number order: earlier max <= typed <= later
                    ' min. For example, neighbours 1402/03/01 and 1402/03/10 accept 1402/03/05.
                    If MiladiDate(TextBox2.Text) >= MiladiDate(DS.Tables("max").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) <= MiladiDate(DS.Tables("min").Rows(0).Item(0)) Then
                            ' A date after Form_main.data1 is accepted only if the user answers
                            ' Yes; No leaves the result False.
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    date1 = True

                                End If
                            Else
                                date1 = True
                            End If
                        Else
                            ' An out-of-order date shows an informational message but still
                            ' returns True, so this warning never blocks the caller.
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                    End If
                Else
                    If MiladiDate(TextBox2.Text) >= MiladiDate(DS.Tables("max").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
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
                If Not IsDBNull(DS.Tables("min").Rows(0).Item(0)) Then
                    If MiladiDate(TextBox2.Text) <= MiladiDate(DS.Tables("min").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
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
                    If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                        If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                            date1 = True
                        End If
                    Else
                        date1 = True
                    End If
                End If
            End If
        Else
            ' Outside the period the function shows an error and returns False.
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If

    End Function

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Enter or Down validates the date. On success focus moves to CheckBox1 and sabt1 runs;
        ' otherwise the date stays selected for retyping.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then


            If date1() Then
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

    Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up is handled again at the end of this method, which also selects TextBox2's text.
            TextBox2.Focus()
        End If
        ' When unchecked, focus goes straight to TextBox7 with no database check.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And CheckBox1.Checked = False Then
            Me.ActiveControl = TextBox7
            TextBox7.SelectAll()

        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And CheckBox1.Checked = True Then
            Dim DA As New SqlDataAdapter
            Dim DS As New DataSet

            DA.SelectCommand = New SqlClient.SqlCommand
            DA.SelectCommand.Connection = Form_voroda.con

            ' When checked, the pish_farz row with code1 101 for this period must exist with a
            ' non-zero code2 before sabt1 runs. Val turns a missing or non-numeric value into 0,
            ' which counts as undefined.
            DA.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=101 and salmali=@salmali"
            DA.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            DA.SelectCommand.CommandType = CommandType.Text
            DA.Fill(DS, "pish_farz")
            If DS.Tables("pish_farz").Rows.Count = 0 OrElse Val(DS.Tables("pish_farz").Rows(0)(0)) = 0 Then
                Pmsgbox.ShowMessage(1, "پش فرض برای صندوق تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Else

                sabt1()
                Me.ActiveControl = TextBox3
                TextBox3.SelectAll()
            End If
            DS = Nothing

        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        End If

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' Strips commas, reads the number with Val and regroups the digits in threes, so "1234567"
        ' becomes "1,234,567". Val stops at the first non-digit ("12a3" gives 12). Zero formats as
        ' an empty string with this pattern.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        ' Reassigning Text moves the caret to the start; this puts it back at the end so typing
        ' continues naturally.
        TextBox4.SelectionStart = Len(TextBox4.Text)
        ' Text is also blank after zero or non-numeric input, and in that case both dependent
        ' boxes are cleared.
        If Trim(TextBox4.Text) = "" Then
            TextBox10.Clear()
            TextBox11.Clear()
        End If
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged

        ' Same comma regrouping and caret placement as TextBox4, but nothing else is cleared.
        TextBox11.Text = Format(Val(Replace(TextBox11.Text, ",", "")), "###,###,###,###,###,###")
        TextBox11.SelectionStart = Len(TextBox11.Text)
    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress

        ' Setting KeyChar to Chr(0) drops the keystroke, so only digits, the decimal point, comma
        ' and Backspace get through. Only typed keys are filtered; pasted text is not.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    Private Sub TextBox10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress

        ' Same filter without the decimal point, so this box accepts whole numbers only.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    Private Sub sabt_a()
        ' Continues only when TextBox1 matches TextBox22; otherwise it shows an error naming the
        ' number and does nothing more.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            ' Only an empty TextBox9 leads to saving; when it holds text, a message reports the
            ' number as already registered.
            If Trim(TextBox9.Text) = "" Then
                ' Counts characters after removing commas. "1,234,567,890,123" has 13 and is
                ' rejected, while 12 digits pass.
                If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
                    Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If


                ' sabt1, del_k and t_ch run before the required-field check below, so they run
                ' even when that check then stops the save.
                sabt1()

                del_k()
                t_ch()
                ' And binds tighter than Or, so this reads (unchecked and TextBox8 or TextBox7
                ' empty) or TextBox4 empty. With CheckBox1 checked, only an empty TextBox4 stops
                ' here.
                If CheckBox1.Checked = False And (Trim(TextBox8.Text) = "" Or Trim(TextBox7.Text) = "") Or Trim(TextBox4.Text) = "" Then
                    Pmsgbox.ShowMessage(1, " لطفااطلاعات را وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub

                End If

                If date1() Then
                    Dim DA As New SqlDataAdapter
                    Dim DS As New DataSet

                    DA.SelectCommand = New SqlClient.SqlCommand
                    DA.SelectCommand.Connection = Form_voroda.con

                    ' Needs at least three rows from codes 701, 101 and 702 for this period, with
                    ' the first three code2 values non-blank. OrElse keeps Rows(1) and Rows(2)
                    ' from being read when fewer than three come back.
                    DA.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where ( code1=701 or code1=101 or code1=702)  and   salmali=@salmali"
                    DA.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    DA.SelectCommand.CommandType = CommandType.Text
                    DA.Fill(DS, "pish_farz")
                    If DS.Tables("pish_farz").Rows.Count < 3 OrElse (Trim(DS.Tables("pish_farz").Rows(0)(0).ToString) = "" Or Trim(DS.Tables("pish_farz").Rows(1)(0).ToString) = "" Or Trim(DS.Tables("pish_farz").Rows(2)(0).ToString) = "") Then
                        Pmsgbox.ShowMessage(1, " مقادیر پیش فرض تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Else


                        ' Trim receives the Boolean comparison as "True" or "False" and If
                        ' converts it back, so the test amounts to TextBox4 being non-empty.
                        If Trim(TextBox4.Text <> "") Then


                            ' ShowDialog blocks until that form closes.
                            Form_sabt_sanada.ShowDialog()
                        End If
                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, " فاکتور خرید شماره " & TextBox1.Text & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If


        End If
    End Sub

End Class
