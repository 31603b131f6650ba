' Code for a sales-invoice form covering three jobs: undoing an invoice's posting to its
' accounting document, printing the invoice, and keyboard handling for its entry boxes. Undo and
' print both first require the invoice number in TextBox1 to equal TextBox27, and both read the
' linked document number from TextBox9. Database work goes through the shared connection
' Form_voroda.con, with most queries limited to the year code modPublic.codesalmali. For printing,
' the amount is spelled out in Persian words: Adad renders the thousands and larger groups, and
' Three renders any value up to three digits. The hotkeys F2, F4, F5, F6 and F8 call the same
' actions from both TextBox23 and TextBox24.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form_factor_forosh_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox

#Region "declarations"
#End Region
#Region "declarations"
    ''' <summary>
    ''' Unposts the invoice. It refuses if any items of the invoice have already been returned, if
    ''' the linked document is flagged as open elsewhere, or if that document is already registered.
    ''' After a Yes answer it deletes the invoice's lines from sanad2 and blanks the invoice's sanad
    ''' link.
    ''' </summary>
    Private Sub bargasht_sabt()
        ' When the two boxes differ, the user sees the "opened by another user" error and nothing
        ' is touched.
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) <> "" Then
            If Trim(TextBox9.Text) <> "" Then
                Dim da As New SqlDataAdapter
                Dim ds As New DataSet
                da.SelectCommand = New SqlCommand
                da.SelectCommand.Connection = Form_voroda.con
                ' Any row in factor_b_forosh2 for this invoice and year means items were returned
                ' against it, so unposting stops.
                da.SelectCommand.CommandText = "SELECT code_f FROM factor_b_forosh2 where code_f=" & Val(TextBox1.Text) & " and " & _
                "  salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad2")
                If ds.Tables("sanad2").Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " از اقلام این فاکتور برگشت داده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' This reuses the same SelectCommand, so the @salmali parameter added above still
                ' applies to this query. Its result goes into a second table of the same DataSet.
                da.SelectCommand.CommandText = "SELECT sabt,falag FROM sanad1 where code_s=" & Val(TextBox9.Text) & " and " & _
                "  salmali=@salmali"
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad1")
                ' Column 1 (falag) equal to "1" marks the document as held by another user. This
                ' is checked before column 0 (sabt), the registered flag.
                If ds.Tables("sanad1").Rows(0).Item(1).ToString = "1" Then
                    Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & " توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If ds.Tables("sanad1").Rows.Item(0).Item(0) = True Then
                    Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & "ثبت شده است لطفا سند فوق را برگشت دهید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فاکتور شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    ' Only the sanad2 lines that belong to this invoice are removed: same
                    ' document, sh_atf equal to the invoice number, and the sales type. Other
                    ' lines of the document stay.
                    cmd.CommandText = " delete from  sanad2  where code_s=" & Val(TextBox9.Text) & " and " _
                                             & " sh_atf=@sh_atf" & " and noe_atf='فروش'" & " and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@sh_atf", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                    cmd.ExecuteNonQuery()

                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = Form_voroda.con
                    ' Setting sanad to an empty string detaches the invoice from the document, so
                    ' TextBox9 is cleared to match.
                    cmd1.CommandText = " update factor_forosh1 set sanad=@sanad where code_f_f=@code_f_f and salmali=@salmali"
                    cmd1.CommandType = CommandType.Text
                    cmd1.Parameters.AddWithValue("@sanad", "")
                    cmd1.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
                    cmd1.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                    cmd1.ExecuteNonQuery()
                    TextBox9.Text = ""
                End If
                ds = Nothing

            Else
                Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Else
            Pmsgbox.ShowMessage(1, "لطفا شماره فاکتور را وارد نماید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    Private Sub CheckBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Enter
        CheckBox1.BackColor = Color.Blue
    End Sub
    Private Sub CheckBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Leave
        CheckBox1.BackColor = Color.AliceBlue
    End Sub
    ''' <summary>
    ''' Runs the stock ledger of Form_kardaks_kalaa1 for the item in the grid's current row and
    ''' copies its t_m into TextBox26. The value comes from cell 3, with cells 9 and 10 giving c_g_k
    ''' and c_m_k. new1 is called before the values are loaded and again after t_m has been read.
    ''' Any exception, including a missing current row, is swallowed.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try

            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.TextBox6.Text = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = (Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
            Form_kardaks_kalaa1.TextBox13.Text = ""
            Form_kardaks_kalaa1.TextBox4.Text = ""
            Form_kardaks_kalaa1.kardaks()

            TextBox26.Text = Form_kardaks_kalaa1.t_m
            Form_kardaks_kalaa1.new1()
            mojo = modPublic.objDbfunctions.FunQry("SELECT t_m FROM kardaks where t_m<0 ", ClsFunction.DataType.DataTable)
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' This handler is attached to TextBox21 as well, but it always reformats TextBox26. So typing
    ''' in TextBox21 also reformats TextBox26.
    ''' </summary>
    Private Sub TextBox26_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox26.TextChanged, TextBox21.TextChanged
        ' Commas are stripped and the value is regrouped. For example, "1234567.891" becomes
        ' "1,234,567.89". Writing back an identical string raises no further TextChanged, so the
        ' handler does not loop.
        TextBox26.Text = Format(Val(Replace(TextBox26.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox26.SelectionStart = Len(TextBox26.Text)
        ' A zero value is shown as an empty box rather than "0".
        If Val(TextBox26.Text) = 0# Then TextBox26.Text = ""
    End Sub
    ''' <summary>
    ''' Spells a number in Persian words, joining groups with " و ". Zero returns the word for zero,
    ''' and more than 15 characters returns the "very large" text.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        If Number = 0 Then Return "صفر"

        Dim AdadT(0 To 4) As Double
        Dim CheckZ As Boolean
        Dim J As Byte
        Dim TmpStr As String
        Dim Length As Byte
        Dim Count As Byte
        Dim Above As Byte

        ' Str puts a leading space before non-negative numbers, and Trim removes it before the
        ' length is counted.
        TmpStr = Trim(Str(Number))
        Length = Len(TmpStr)
        If Length > 15 Then Return "بسيار بزرگ"
        ' Left-pads the number to 15 characters so each 3-digit group sits at a fixed position.
        For J = 1 To 15 - Length
            TmpStr = "0" & TmpStr
        Next
        ' Reads at most four groups, from positions 10-12 back to 1-3, into AdadT(4) down to
        ' AdadT(1). Positions 13-15, the units group, are never read, and AdadT(0) stays zero. For
        ' example, "1234000" pads to "000000001234000", and three groups are read: AdadT(4)=234
        ' and AdadT(3)=1.
        For J = 1 To Math.Min(4, Int(Length / 3 + 0.99))
            AdadT(5 - J) = Val(Mid(TmpStr, 3 * (4 - J) + 1, 3))
        Next
        CheckZ = False
        TmpStr = ""
        For J = 0 To 4
            If AdadT(J) <> 0 Then
                ' J-1 maps AdadT(1..4) to trillion, billion, million and thousand. Case 4 would
                ' need J=5, so it is never reached. With the example above the result reads one
                ' million and two hundred thirty-four thousand.
                Select Case J - 1
                    Case 0
                        TmpStr = TmpStr & Three(AdadT(J)) & " " & "تريليون"
                        CheckZ = True
                    Case 1
                        ' CheckZ adds the " و " joiner only after a higher group has already been
                        ' written.
                        TmpStr = TmpStr & IIf(CheckZ, " و ", "") & Three(AdadT(J)) & " " & "ميليارد"
                        CheckZ = True
                    Case 2
                        TmpStr = TmpStr & IIf(CheckZ, " و ", "") & Three(AdadT(J)) & " " & "ميليون"
                        CheckZ = True
                    Case 3
                        TmpStr = TmpStr & IIf(CheckZ, " و ", "") & Three(AdadT(J)) & " " & "هزار"
                        CheckZ = True
                    Case 4
                        TmpStr = TmpStr & IIf(CheckZ, " و ", "") & Three(AdadT(J))
                End Select
            End If
        Next J
        Adad = TmpStr
    End Function
    ''' <summary>
    ''' Spells 0 to 999 in Persian words. Zero gives an empty string, and Digits has room for only
    ''' three places.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim Tmp As String = ""
        Dim Digits(0 To 2) As Byte
        Dim I As Long
        Dim Length As Long
        Length = Len(Trim(Str(Number)))
        If Number = 0 Then Return ""
        If Number = 100 Then Return "يكصد"
        If Length = 2 Then Digits(0) = 0
        If Length = 1 Then Digits(0) = 0 : Digits(1) = 0
        ' Fills Digits from the right, so 45 gives Digits = {0, 4, 5}.
        For I = 1 To Length
            Digits(3 - I) = Mid(Trim(Str(Number)), Length - I + 1, 1)
        Next I

        Select Case Digits(0)
            Case 1 : Tmp += "يكصد"
            Case 2 : Tmp += "دويست"
            Case 3 : Tmp += "سيصد"
            Case 4 : Tmp += "چهارصد"
            Case 5 : Tmp += "پانصد"
            Case 6 : Tmp += "ششصد"
            Case 7 : Tmp += "هفتصد"
            Case 8 : Tmp += "هشتصد"
            Case 9 : Tmp += "نهصد"
        End Select

        ' A tens digit of 1 selects the teen word from the units digit. The units switch below is
        ' then skipped so the units digit is not spelled twice.
        Select Case Digits(1)
            Case 1
                Select Case Digits(2)
                    Case 0 : Tmp += " " + "و ده"
                    Case 1 : Tmp += " " + "و يازده"
                    Case 2 : Tmp += " " + "و دوازده"
                    Case 3 : Tmp += " " + "و سيزده"
                    Case 4 : Tmp += " " + "و چهارده"
                    Case 5 : Tmp += " " + "و پانزده"
                    Case 6 : Tmp += " " + "و شانزده"
                    Case 7 : Tmp += " " + "و هفده"
                    Case 8 : Tmp += " " + "و هجده"
                    Case 9 : Tmp += " " + "و نوزده"
                End Select
            Case 2 : Tmp += " و " + "بيست"
            Case 3 : Tmp += " و " + "سي"
            Case 4 : Tmp += " و " + "چهل"
            Case 5 : Tmp += " و " + "پنجاه"
            Case 6 : Tmp += " و " + "شصت"
            Case 7 : Tmp += " و " + "هفتاد"
            Case 8 : Tmp += " و " + "هشتاد"
            Case 9 : Tmp += " و " + "نود"
        End Select
        If Digits(1) <> 1 Then
            Select Case Digits(2)
                Case 1 : Tmp += " " + "و يك"
                Case 2 : Tmp += " " + "و دو"
                Case 3 : Tmp += " " + "و سه"
                Case 4 : Tmp += " " + "و چهار"
                Case 5 : Tmp += " " + "و پنج"
                Case 6 : Tmp += " " + "و شش"
                Case 7 : Tmp += " " + "و هفت"
                Case 8 : Tmp += " " + "و هشت"
                Case 9 : Tmp += " " + "و نه"
            End Select
        End If
        ' With no hundreds word, Tmp always starts with " و ". The first three characters are cut
        ' off, so 45 becomes "چهل و پنج" rather than " و چهل و پنج".
        Tmp = IIf(Length < 3, Mid(Tmp, 4, Len(Tmp) - 3), Tmp)
        Three = Tmp
    End Function
    ''' <summary>
    ''' Writes the amount in words into every row of the mab table, then opens the factor_forosh
    ''' report modally for this invoice. The report also receives the customer's previous balance as
    ''' a parameter.
    ''' </summary>
    Private Sub print()
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The check is on TextBox9, the linked document number, so an unposted invoice cannot be
        ' printed.
        If Trim(TextBox9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره فاکتور را وارد نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim mab As String
        ' Amounts of 16 or more characters are not spelled out; mab is set to an empty string
        ' instead.
        If Len(Trim(TextBox11.Text)) < 16 Then
            If Len(Trim(TextBox11.Text)) > 3 Then
                ' The amount is split so Adad gets everything but the last three digits, followed
                ' by "000", and Three gets the last three digits. For example, "1234500" becomes
                ' Adad("1234000") plus Three("500"). When the last three are "000", the joiner is
                ' dropped.
                If Trim(Three(Mid(Trim(TextBox11.Text), Len(Trim(TextBox11.Text)) - 2, 3))) = "" Then
                    mab = Adad(Mid(Trim(TextBox11.Text), 1, Len(Trim(TextBox11.Text)) - 3) & "000") & " " & "ریال"
                Else
                    mab = Adad(Mid(Trim(TextBox11.Text), 1, Len(Trim(TextBox11.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox11.Text), Len(Trim(TextBox11.Text)) - 2, 3)) & " " & "ریال"
                End If

            Else
                ' Amounts of three characters or fewer need no thousands part and go straight to
                ' Three.
                mab = (Three(Trim(Val(TextBox11.Text)))) & " " & "ریال"
            End If
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", mab)
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", "")
            cmd.ExecuteNonQuery()
        End If
        Dim report As New factor_forosh
        rep_set.seting(report, "", "", "", "")
        If TextBox1.Text <> "" Then
            Dim mand As Decimal
            ' A checked CheckBox1 forces the previous balance to 0.
            If CheckBox1.Checked = False Then
                mand = 0
                Dim y As New DataTable
                ' Previous balance is debit total minus credit total for this account pair (code
                ' and code2) in the year from Form_main.TextBox5, excluding this invoice's own
                ' document. When no rows match, SUM gives NULL, which ToString turns into "" and
                ' Val into 0.
                y = modPublic.objDbfunctions.FunQry(" select sum(mablag_bad) - sum(mablag_bas)" & _
                        "  from sanad2 where salmali=" & Val(Trim(Form_main.TextBox5.Text)) & _
                        " and code=" & Val(TextBox6.Text) & " and code2=" & Val(TextBox7.Text) & _
                        " and code_s <>" & Val(TextBox9.Text) & "", ClsFunction.DataType.DataTable)
                If y.Rows.Count > 0 Then
                    mand = Val(y.Rows(0).Item(0).ToString)
                End If
            End If
            report.SetParameterValue("mande_gabli", mand)
            ' The invoice number is placed unquoted in the Crystal formula, so code_f_f is
            ' compared as a number.
            report.RecordSelectionFormula = "{factor_forosh2.salmali}=" & modPublic.codesalmali & " and {factor_forosh2.code_f_f}=" & TextBox1.Text
        End If
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
    End Sub
    ''' <summary>
    ''' Keeps the caret at the end. Values over 100 and a lone "0" are cleared, and TextBox23 may
    ''' hold a value only while TextBox22 is filled. Clearing raises this handler again, which
    ''' leaves the empty text as it is.
    ''' </summary>
    Private Sub TextBox23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged
        TextBox23.SelectionStart = Len(TextBox23.Text)
        If TextBox23.Text = "." Then TextBox23.SelectionStart = Len(TextBox23.Text)
        If Val(TextBox23.Text) > 100 Then TextBox23.Text = ""
        If (TextBox23.Text = "0") Then TextBox23.Clear()
        If Trim(TextBox22.Text) = "" Then TextBox23.Clear()
    End Sub
    Private Sub TextBox21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox21.KeyDown
        ' F1 opens the account-selection form modally.
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_a.ShowDialog()
        End If
        ' Enter moves on only when TextBox22 has a value; otherwise TextBox21 is emptied after the
        ' error.
        If e.KeyCode = Keys.Enter Then
            If Trim(TextBox22.Text) <> "" Then
                Me.ActiveControl = TextBox23
                sabt1()
            Else
                Pmsgbox.ShowMessage(1, " لطفا اطلاعات را صحیح وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox21.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' When TextBox4 is positive it caps TextBox24: a larger value clears TextBox24. For example,
    ''' 1,500 against 1,000 is cleared, and an empty TextBox24 also clears TextBox23.
    ''' </summary>
    Private Sub TextBox24_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox24.KeyUp
        If Val(Replace(TextBox4.Text, ",", "")) > 0 Then
            If Val(Replace(TextBox24.Text, ",", "")) > Val(Replace(TextBox4.Text, ",", "")) Then TextBox24.Text = ""
            If Trim(TextBox24.Text) = "" Then
                TextBox23.Text = ""
            End If
        End If
        ' sabt1 runs on every key release in TextBox24, not only on Enter.
        sabt1()
        If e.KeyCode = Keys.Up Then
            TextBox23.Focus()
        End If
    End Sub
    Private Sub TextBox23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox23.KeyDown

        ' If TextBox22 is filled and TextBox23 is empty, both blocks run in order. Focus then ends
        ' on TextBox24 and sabt1 is called twice.
        If e.KeyCode = Keys.Enter And Trim(TextBox22.Text) <> "" Then
            Me.ActiveControl = TextBox17
            sabt1()
        End If
        If e.KeyCode = Keys.Enter And Trim(TextBox23.Text) = "" Then
            Me.ActiveControl = TextBox24
            sabt1()
        End If
        ' The function keys here match those in TextBox24_KeyDown: F4 sabt_a, F5 del, F2 ne, F8
        ' bargasht_sabt, F6 print.
        If e.KeyCode = Keys.F4 Then
            sabt_a()

        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()

        End If
        If e.KeyCode = Keys.F8 Then
            bargasht_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
    Private Sub TextBox24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox24.KeyDown

        ' Enter and Down both move focus to TextBox17. Unlike TextBox23, this does not call sabt1
        ' itself; the KeyUp handler above does that.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox17.Focus()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F8 Then
            bargasht_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub


#End Region
End Class
