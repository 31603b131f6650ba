' Drives keyboard entry, date checking and record stepping for records kept in
' havala_masraf_dakhali1, keyed by code_h and scoped to the fiscal year in codesalmali. The date
' typed in TextBox2 is reformatted with slashes as it is typed. On Enter, data checks it against
' the bounds of a sal_mali row and against the dates of the neighbouring codes, and only a True
' result lets sabt1 run. Each change to TextBox6 looks its text up in hasab_moein and fills
' TextBox8, and a filled TextBox8 is what lets Enter in TextBox6 continue to sabt1. The toolbar
' buttons step TextBox1 to the previous or next existing code, and every query shares the
' connection Form_voroda.con.
Imports System.Data.SqlClient
Partial Public Class Form_havala_masraf_dakhalia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts a Shamsi date string through ShamsiToMiladi and returns Date.MinValue when the
    ''' result is not a valid date, so a stored date that fails conversion sorts before every real
    ''' date in the comparisons below.
    ''' </summary>
    Private Function MiladiDate(ByVal ShamsiDate As String) As Date
        Dim md As String = ShamsiToMiladi(ShamsiDate)
        If IsDate(md) Then Return CDate(md)
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' Returns True when the date in TextBox2 may be used. It returns False only for a date that
    ''' does not convert, a date outside the sal_mali row's bounds, or a No answer to the
    ''' later-than-system-date question. The ordering messages against neighbouring records are
    ''' warnings and still return True.
    ''' </summary>
    Private Function data() As Boolean
        ' Starting at False means every path that ends without assigning True reports failure.
        data = False
        If IsDate(ShamsiToMiladi(TextBox2.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
        Dim mycommand As New SqlDataAdapter
        Dim myds As New DataSet
        mycommand.SelectCommand = New SqlCommand
        mycommand.SelectCommand.Connection = Form_voroda.con
        mycommand.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
        ' The fiscal-year name is taken from the 11th character of namesalmali onward, with
        ' trailing spaces removed; the Rows(0) reads below require at least one matching sal_mali
        ' row.
        mycommand.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
        mycommand.SelectCommand.CommandType = CommandType.Text
        mycommand.Fill(myds, "sal_mali1")
        Dim daysToStart As Integer = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(myds.Tables("sal_mali1").Rows(0).Item(2).ToString))
        Dim daysToEnd As Integer = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(myds.Tables("sal_mali1").Rows(0).Item(3).ToString))
        ' The bounds test compares raw strings, which orders correctly only when both sides are
        ' fixed-width yyyy/mm/dd: "1402/05/10" falls between "1402/01/01" and "1402/12/29"
        ' character by character.
        If Trim(TextBox2.Text) >= Trim(myds.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(TextBox2.Text) <= Trim(myds.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
            ' With TextBox1 empty the reference code comes from max_code(); otherwise it is the
            ' numeric value of TextBox1.
            If Trim(TextBox1.Text) = "" Then
                ' Finds the latest date among this fiscal year's records with a lower code; max
                ' over no rows still yields one row holding DBNull, which the checks below rely
                ' on.
                mycommand.SelectCommand.CommandText = "SELECT max(date)  FROM  havala_masraf_dakhali1  where code_h<@code_h and salmali=@salmali"
                ' The same SelectCommand is reused, so the old parameters must go; re-adding
                ' @code_h and @salmali without Clear would duplicate their names.
                mycommand.SelectCommand.Parameters.Clear()
                mycommand.SelectCommand.Parameters.AddWithValue("@code_h", CStr(max_code()))
                ' If(codesalmali, "") substitutes an empty string when codesalmali is Nothing, so
                ' the parameter always has a value.
                mycommand.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                mycommand.SelectCommand.CommandType = CommandType.Text
                mycommand.Fill(myds, "max")

                ' Earliest date among higher codes; with the previous query it brackets where the
                ' entered date is expected to fall.
                mycommand.SelectCommand.CommandText = "SELECT min(date)  FROM  havala_masraf_dakhali1  where code_h>@code_h and salmali=@salmali"
                mycommand.SelectCommand.Parameters.Clear()
                mycommand.SelectCommand.Parameters.AddWithValue("@code_h", CStr(max_code()))
                mycommand.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                mycommand.SelectCommand.CommandType = CommandType.Text
                mycommand.Fill(myds, "min")
            Else
                mycommand.SelectCommand.CommandText = "SELECT max(date)  FROM  havala_masraf_dakhali1  where code_h<@code_h and salmali=@salmali"
                mycommand.SelectCommand.Parameters.Clear()
                mycommand.SelectCommand.Parameters.AddWithValue("@code_h", CStr(Val(TextBox1.Text)))
                mycommand.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                mycommand.SelectCommand.CommandType = CommandType.Text
                mycommand.Fill(myds, "max")

                mycommand.SelectCommand.CommandText = "SELECT min(date)  FROM  havala_masraf_dakhali1  where code_h>@code_h and salmali=@salmali"
                mycommand.SelectCommand.Parameters.Clear()
                mycommand.SelectCommand.Parameters.AddWithValue("@code_h", CStr(Val(TextBox1.Text)))
                mycommand.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                mycommand.SelectCommand.CommandType = CommandType.Text
                mycommand.Fill(myds, "min")
            End If
            ' Four cases follow: both neighbours present, only a lower one, only a higher one, or
            ' none. Each accepted path ends with the same comparison against the system date in
            ' Form_main.data1.
            If Not IsDBNull(myds.Tables("max").Rows(0).Item(0)) Then
                If Not IsDBNull(myds.Tables("min").Rows(0).Item(0)) Then
                    ' The entered date should not precede the lower neighbour's date nor follow
                    ' the higher neighbour's; either violation shows a message, but data still
                    ' becomes True.
                    If MiladiDate(TextBox2.Text) >= MiladiDate(myds.Tables("max").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) <= MiladiDate(myds.Tables("min").Rows(0).Item(0)) Then
                            ' A date later than Form_main.data1 is accepted only on a Yes answer;
                            ' No leaves data False.
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                Dim result As Boolean = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes
                                If result = True Then
                                    data = True
                                    Me.ActiveControl = TextBox6
                                    Exit Function

                                End If
                            Else
                                data = True
                                TextBox6.Focus()
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            data = True
                            TextBox6.Focus()

                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        data = True
                    End If
                Else
                    If MiladiDate(TextBox2.Text) >= MiladiDate(myds.Tables("max").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            Dim result As Boolean = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes
                            If result = True Then
                                data = True
                                TextBox6.Focus()
                            End If
                        Else
                            data = True
                            TextBox6.Focus()
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        data = True
                        TextBox6.Focus()
                    End If
                End If
            Else
                If Not IsDBNull(myds.Tables("min").Rows(0).Item(0)) Then
                    If MiladiDate(TextBox2.Text) <= MiladiDate(myds.Tables("min").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            Dim result As Boolean = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes
                            If result = True Then
                                data = True
                                TextBox6.Focus()
                            End If
                        Else
                            data = True
                            TextBox6.Focus()
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ  بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        data = True
                    End If
                Else

                    ' With no neighbours at all, only the system-date check applies.
                    If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                        Dim result As Boolean = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes
                        If result = True Then
                            data = True
                            TextBox6.Focus()
                        End If
                    Else
                        data = True
                        TextBox6.Focus()
                    End If
                End If
            End If
        Else
            ' Reached when the date lies outside the fiscal-year bounds; data stays False.
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Function

    ''' <summary>
    ''' Enter validates through data and, on True, calls sabt1 and moves to TextBox6; on False the
    ''' date is reselected for correction. Up returns to TextBox1.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If data() = True Then
                sabt1()

                Me.ActiveControl = TextBox6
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

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' When the whole text is selected, typing a digit first clears the box, so the digit
        ' replaces the old code.
        If Trim(TextBox1.SelectedText) = Trim(TextBox1.Text) And IsNumeric(e.KeyChar) = True Then
            TextBox1.Clear()
        End If

        ' Only digits and Backspace pass; any other key's character is replaced by ChrW(0), which
        ' cancels it.
        If (Not IsNumeric(e.KeyChar)) And e.KeyChar <> ControlChars.Back Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress

        ' Same digit-only filter as TextBox1, so TextBox6 only ever holds digits.
        If (Not IsNumeric(e.KeyChar)) And e.KeyChar <> ControlChars.Back Then
            e.KeyChar = ChrW(0)

        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Strips slashes, turns the text into a number with Val and reinserts slashes from the
        ' right. So 14020510 shows as 1402/05/10, while a partial 1402051 shows as 140/20/51 until
        ' the eighth digit arrives.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        ' Reassigning Text moves the caret, so it is put back at the end to let typing continue.
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    ''' <summary>
    ''' F1 opens Form_entakhab_hasab_a modally. Enter or Down goes on to sabt1 only when TextBox8
    ''' holds the name found by TextBox6_TextChanged; otherwise an error is shown and the code
    ''' cleared.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_a.ShowDialog()
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox8.Text) <> "" Then
            Me.ActiveControl = TextBox3
            sabt1()
        End If

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox8.Text) = "" Then
            Pmsgbox.ShowMessage(1, "محل مصرف موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Clearing raises TextChanged again, which reruns the lookup on the empty text and
            ' empties TextBox8 unless a row matches it.
            TextBox6.Clear()
        End If
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' A lone "0" is cleared, so a code cannot begin with zero; the Clear re-enters this
        ' handler, and this call then continues its lookup with the empty text.
        If Trim(TextBox6.Text) = "0" Then
            TextBox6.Clear()
        End If

        Dim mycommand As New SqlDataAdapter
        Dim myds As New DataSet
        mycommand.SelectCommand = New SqlCommand
        mycommand.SelectCommand.Connection = Form_voroda.con

        ' Every hasab_moein row of the fiscal year is loaded on each change, because matching is
        ' done in memory.
        mycommand.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        mycommand.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        mycommand.SelectCommand.CommandType = CommandType.Text
        mycommand.Fill(myds, "hasab_moein")
        Dim found As Integer = 0
        Dim i1 As Integer
        For i As Integer = 0 To myds.Tables("hasab_moein").Rows.Count - 1
            ' A row matches when its trimmed first and second columns, joined, equal the text:
            ' columns "12" and "05" match an entry of 1205. The loop does not stop at a match, so
            ' with duplicates the last matching row wins.
            If Trim(Trim(myds.Tables("hasab_moein").Rows(i).Item(0).ToString) + Trim(myds.Tables("hasab_moein").Rows(i).Item(1).ToString)) = Trim(TextBox6.Text) Then
                found = 1
                i1 = i
            End If
        Next
        If found = 0 Then
            TextBox8.Text = ""
        Else
            ' Column 2 of the matched row is shown; an empty TextBox8 is what TextBox6_KeyDown
            ' treats as an unknown code.
            TextBox8.Text = Trim(myds.Tables("hasab_moein").Rows(i1).Item(2).ToString)
        End If
        myds = Nothing
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Stepping is allowed when TextBox9 has text, TextBox1 is empty or the grid has no rows.
        ' Otherwise a message naming the current number is shown and TextBox1 is left as it is.
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
            Dim mycommand As New SqlDataAdapter
            Dim myds As New DataSet
            mycommand.SelectCommand = New SqlCommand
            mycommand.SelectCommand.Connection = Form_voroda.con
            ' With no current code the search starts below max_code(), otherwise below the typed
            ' code. The query returns the largest code_h under it in the same fiscal year.
            If Trim(TextBox1.Text) = "" Then
                mycommand.SelectCommand.CommandText = "SELECT max(code_h) FROM  havala_masraf_dakhali1  where  code_h < @code_h and salmali=@salmali"
                mycommand.SelectCommand.Parameters.AddWithValue("@code_h", CStr(max_code()))
                mycommand.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            Else
                mycommand.SelectCommand.CommandText = "SELECT max(code_h) FROM  havala_masraf_dakhali1  where  code_h < @code_h and salmali=@salmali"
                mycommand.SelectCommand.Parameters.AddWithValue("@code_h", CStr(Val(TextBox1.Text)))
                mycommand.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            End If
            mycommand.SelectCommand.CommandType = CommandType.Text
            mycommand.Fill(myds, "factor_b_kharid1")
            ' At the lowest code the max is DBNull, so TextBox1 keeps its value.
            If Not IsDBNull(myds.Tables("factor_b_kharid1").Rows(0).Item(0)) Then
                TextBox1.Text = myds.Tables("factor_b_kharid1").Rows(0).Item(0)
            End If

            myds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Same guard as the previous-record button.
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
            Dim mycommand As New SqlDataAdapter
            Dim myds As New DataSet
            mycommand.SelectCommand = New SqlCommand
            mycommand.SelectCommand.Connection = Form_voroda.con

            ' Steps to the smallest code_h above the current one; with TextBox1 empty, Val returns
            ' 0, so the lowest code above 0 in the fiscal year is chosen.
            mycommand.SelectCommand.CommandText = "SELECT min(code_h)  FROM  havala_masraf_dakhali1  where  code_h > @code_h and salmali=@salmali"
            mycommand.SelectCommand.Parameters.AddWithValue("@code_h", CStr(Val(TextBox1.Text)))
            mycommand.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            mycommand.SelectCommand.CommandType = CommandType.Text
            mycommand.Fill(myds, "factor_b_kharid1")
            ' At the highest code the result is DBNull and TextBox1 keeps its value.
            If Not IsDBNull(myds.Tables("factor_b_kharid1").Rows(0).Item(0)) Then
                TextBox1.Text = myds.Tables("factor_b_kharid1").Rows(0).Item(0)
            End If
            myds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' Opens Form_tarif_hasab_a modally; this handler returns only after it closes.
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    ''' <summary>
    ''' A click in column 0 selects the whole current row, and check_tadad then runs whenever any
    ''' row is displayed. Exceptions from these steps, including any from check_tadad, are caught
    ''' and discarded.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                If Me.DataGridView1.CurrentCell.ColumnIndex = 0 Then
                    Me.DataGridView1.CurrentRow().Selected = True
                End If
            End If
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
