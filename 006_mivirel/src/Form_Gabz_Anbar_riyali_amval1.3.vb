' Formats the amount fields, locks or unlocks editing depending on whether a saved sheet number is
' shown, and prints the sheet through one of two report layouts. Adad and Three turn a whole
' number into Persian words. The print routines split the amount text so that Adad words
' everything above the last three digits and Three words those three digits. Before a report is
' shown, the words are written into the mab table and the signatories valid on the entered date
' are loaded into report parameters. printOsko is the entry point: it refuses unsaved sheets and
' hands off to prints unless the settings select the second layout.
Imports System.Data.SqlClient
Partial Public Class Form_Gabz_Anbar_riyali_amval1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both print routines declare a local String named mab, which hides this Decimal field inside
    ''' them.
    ''' </summary>
    Dim mab As Decimal

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Strips commas, reads the number with Val and rewrites it grouped in threes with up to
        ' two decimals; assigning Text raises TextChanged again, and the reformatted text reads
        ' back to the same number.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Rewriting Text moves the caret to the start, so it is pushed back to the end for
        ' continued typing.
        TextBox5.SelectionStart = Len(TextBox5.Text)
        ' A formatted result of "0.00" is cleared, so zero shows as an empty field.
        If Trim(TextBox5.Text) = "0.00" Then TextBox5.Text = ""
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ' A lone "0" is cleared; this re-raises the handler, and since Val("") is 0 the editable
        ' branch runs.
        If Trim(TextBox10.Text) = "0" Then TextBox10.Text = ""
        ' Any non-zero sheet number means a saved sheet is on screen, so the grid and the
        ' TextBox2, TextBox15 and TextBox6 inputs are locked.
        If Val(TextBox10.Text) <> 0 Then 'مشاهده برگه ثبت شده
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox15.Enabled = False
            TextBox6.Enabled = False
        Else  'انزال برگ جدید یا اصلاح تغییرشماره برگه
            ' With no sheet number the grid is unlocked as a whole, then columns 0, 2, 6, 7 and 11
            ' are kept read-only, so only the other columns accept input.
            DataGridView1.ReadOnly = False

            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True
            DataGridView1.Columns(7).ReadOnly = True
            DataGridView1.Columns(11).ReadOnly = True

            TextBox15.Enabled = True
            TextBox2.Enabled = True
            TextBox6.Enabled = True
        End If

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' Same grouping as TextBox5 but with no decimal part; the print routines read this
        ' formatted text, commas included.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Lets through only digits, backspace and commas; any other key character is replaced so
        ' the key types nothing.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack And e.KeyChar <> "," Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Reads only the four three-digit groups above the last three digits (trillions down to
    ''' thousands), so the last three digits never appear in the result; callers zero those digits
    ''' and word them with Three.
    ''' </summary>
    Function Adad(ByVal Number As Double) As String

        ' Zero returns its word at once, before any padding.
        If Number = 0 Then Adad = "صفر" : Exit Function
        Dim Temp5(4) As Double
        Dim TEMP As String
        Dim F, I, L As Byte
        Dim UNOUN As Boolean

        ' Str puts a leading space before non-negative numbers, so Trim is needed for L to count
        ' only digits.
        TEMP = Trim(Str(Number))
        L = Len(TEMP)

        ' More than 15 characters returns a fixed phrase instead of words.
        If L > 15 Then Adad = "بسيار بزرگ" : Exit Function
        ' Left-pads to exactly 15 characters so groups sit at fixed positions: 1-3 trillions, 4-6
        ' billions, 7-9 millions, 10-12 thousands, 13-15 units.
        For I = 1 To 15 - L
            TEMP = "0" + TEMP
        Next
        ' F is the number of three-digit groups, rounded up and capped at 4; e.g. L=7 gives
        ' Int(2.333+0.99)=3.
        F = Math.Min(4, Int(L / 3 + 0.99))
        For I = 1 To F
            ' I=1 reads position 10 into Temp5(4), I=2 position 7 into Temp5(3), I=3 position 4
            ' into Temp5(2), I=4 position 1 into Temp5(1); 1234000 pads to "000000001234000",
            ' giving Temp5(4)=234, Temp5(3)=1, Temp5(2)=0.
            Temp5(4 - I + 1) = Val(Mid(TEMP, 3 * (4 - I) + 1, 3))
        Next
        ' UNOUN records whether a group has been written yet, so every later non-zero group is
        ' joined with " و " and the first is not.
        UNOUN = False
        TEMP = ""
        For I = 0 To 4
            If Temp5(I) <> 0 Then
                ' I-1 maps Temp5(1) to trillions through Temp5(4) to thousands, and zero groups
                ' are skipped; 1234000 becomes the words for 1 plus " ميليون", then " و ", then
                ' the words for 234 plus " هزار".
                Select Case I - 1
                    Case 0
                        TEMP = TEMP + Three(Temp5(I)) + " تريليون"
                        UNOUN = True
                    Case 1
                        TEMP = TEMP & IIf(UNOUN, " و ", "") & Three(Temp5(I)) & " ميليارد"
                        UNOUN = True
                    Case 2
                        TEMP = TEMP & IIf(UNOUN, " و ", "") & Three(Temp5(I)) & " ميليون"
                        UNOUN = True
                    Case 3
                        TEMP = TEMP & IIf(UNOUN, " و ", "") & Three(Temp5(I)) & " هزار"
                        UNOUN = True
                    Case 4
                        TEMP = TEMP & IIf(UNOUN, " و ", "") & Three(Temp5(I))
                End Select
            End If
        Next

        Adad = TEMP

    End Function
    ''' <summary>
    ''' Input must lie in 0..999; the digit loop indexes Temp by digit count, so longer or signed
    ''' values do not fit its three slots.
    ''' </summary>
    Function Three(ByVal Number As Integer) As String
        Three = ""

        Dim L, I As Long
        Dim Temp(2) As Byte
        L = Len(Trim(Str(Number)))

        ' Zero yields an empty string, which callers test to detect that the last three digits are
        ' all zero.
        If Number = 0 Then Three = "" : Exit Function
        If Number = 100 Then Three = "يكصد" : Exit Function

        ' Slots the number does not reach stay 0, so 45 fills Temp as [0,4,5].
        If L = 2 Then Temp(0) = 0
        If L = 1 Then Temp(0) = 0 : Temp(1) = 0
        For I = 1 To L
            ' Fills digits right to left: I=1 puts the last digit in Temp(2), I=2 the tens in
            ' Temp(1), I=3 the hundreds in Temp(0).
            Temp(2 - I + 1) = Mid(Trim(Str(Number)), L - I + 1, 1)
        Next

        Select Case Temp(0)
            Case 1
                Three = "يكصد"
            Case 2
                Three = "دويست"
            Case 3
                Three = "سيصد"
            Case 4
                Three = "چهارصد"
            Case 5
                Three = "پانصد"
            Case 6
                Three = "ششصد"
            Case 7
                Three = "هفتصد"
            Case 8
                Three = "هشتصد"
            Case 9
                Three = "نهصد"
        End Select

        ' A tens digit of 1 picks a teen word from the units digit, and 2-9 add a tens word; each
        ' part after the hundreds carries a leading " و ".
        Select Case Temp(1)
            Case 1
                Select Case Temp(2)
                    Case 0
                        Three = Three + " و ده"
                    Case 1
                        Three = Three + " و يازده"
                    Case 2
                        Three = Three + " و دوازده"
                    Case 3
                        Three = Three + " و سيزده"
                    Case 4
                        Three = Three + " و چهارده"
                    Case 5
                        Three = Three + " و پانزده"
                    Case 6
                        Three = Three + " و شانزده"
                    Case 7
                        Three = Three + " و هفده"
                    Case 8
                        Three = Three + " و هجده"
                    Case 9
                        Three = Three + " و نوزده"
                End Select
            Case 2
                Three = Three + " و بيست"
            Case 3
                Three = Three + " و سي"
            Case 4
                Three = Three + " و چهل"
            Case 5
                Three = Three + " و پنجاه"
            Case 6
                Three = Three + " و شصت"
            Case 7
                Three = Three + " و هفتاد"
            Case 8
                Three = Three + " و هشتاد"
            Case 9
                Three = Three + " و نود"
        End Select

        ' Units are added only when the tens digit is not 1, because teen words already include
        ' them.
        If Temp(1) <> 1 Then
            Select Case Temp(2)
                Case 1
                    Three = Three + " و يك"
                Case 2
                    Three = Three + " و دو"
                Case 3
                    Three = Three + " و سه"
                Case 4
                    Three = Three + " و چهار"
                Case 5
                    Three = Three + " و پنج"
                Case 6
                    Three = Three + " و شش"
                Case 7
                    Three = Three + " و هفت"
                Case 8
                    Three = Three + " و هشت"
                Case 9
                    Three = Three + " و نه"
            End Select
        End If

        ' Without a hundreds digit the text starts with " و ", whose three characters are cut off:
        ' 45 builds " و چهل و پنج" and returns "چهل و پنج", while 305 keeps "سيصد و پنج" whole.
        Three = IIf(L < 3, Mid(Three, 4, Len(Three) - 3), Three)

    End Function

    ''' <summary>
    ''' Stores the amount in words, looks up the signatories valid on the sheet date, and shows the
    ''' first report layout filtered to the current sheet.
    ''' </summary>
    Private Sub prints()
        'مشاهدات بارگیری انبار ریالی به امضا کارپرداز---------------
        Dim mab As String

        ' The 16-character limit counts TextBox4's grouping commas, so amounts up to 12 digits
        ' ("123,456,789,012", 15 characters) get words; longer ones store an empty string.
        If Len(Trim(TextBox4.Text)) < 16 Then
            If Len(Trim(TextBox4.Text)) > 3 Then
                ' Splits the formatted text into its last three characters and the rest with "000"
                ' appended: "12,345" gives "345" and "12,000". If Three returns empty, the last
                ' three digits are zero and only Adad's words are kept; otherwise the two parts
                ' are joined with " و ".
                If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                    mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) + "000") + " ریال"
                Else
                    mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) + "000") + " و " + Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) + " ریال"
                End If
            Else
                ' Text of three characters or fewer holds no comma, so Val reads it directly and
                ' Three words it alone.
                mab = Three(Trim(Val(TextBox4.Text))) + " ریال"
            End If

            Dim com5 As New System.Data.SqlClient.SqlCommand

            com5.Connection = Form_voroda.con
            ' With no WHERE clause, this overwrites the mab column in every row of that table, and
            ' the report is built after the write.
            com5.CommandText = " update mab set mab=@mab "
            com5.CommandType = CommandType.Text
            com5.Parameters.AddWithValue("@mab", mab)
            com5.ExecuteNonQuery()
        Else
            Dim com5 As New System.Data.SqlClient.SqlCommand

            com5.Connection = Form_voroda.con
            com5.CommandText = " update mab set mab=@mab "
            com5.CommandType = CommandType.Text
            ' Storing an empty string for over-long amounts keeps words from an earlier print from
            ' remaining in the table.
            com5.Parameters.AddWithValue("@mab", "")
            com5.ExecuteNonQuery()

        End If

        Dim rec As New gabz_a_r_amvals
        Dim sa1, sa2, sa3 As String
        Dim n1, n2, n3, n4 As String

        sa1 = "" : sa2 = "" : sa3 = ""
        n1 = "" : n2 = "" : n3 = "" : n4 = ""

        Dim dt As New DataTable
        Dim da As String

        ' Doubling single quotes keeps the date text from ending the SQL string literals it is
        ' concatenated into.
        da = Replace(TextBox2.Text, "'", "''")

        ' Each query takes the first signatory of one role whose date_as to date_ta range covers
        ' the sheet date and whose code columns are all '0'; if none matches, that slot's title
        ' and name stay empty.
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + da + "' and date_ta>='" + da +
                                       "' and amzakonade=N'انباردار' " +
                        " and code_a='0' " +
                        " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " +
                        " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            sa1 = Trim(dt.Rows(0).Item(0).ToString) : n1 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + da + "' and date_ta>='" + da +
                                       "' and amzakonade=N'دوم' " +
                        " and code_a='0' " +
                        " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " +
                        " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            sa2 = Trim(dt.Rows(0).Item(0).ToString) : n2 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + da + "' and date_ta>='" + da +
                                       "' and amzakonade=N'سوم' " +
                        " and code_a='0' " +
                        " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " +
                        " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            sa3 = Trim(dt.Rows(0).Item(0).ToString) : n3 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + da + "' and date_ta>='" + da +
                                       "' and amzakonade=N'کارپرداز' " +
                        " and code_a='0' " +
                        " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " +
                        " ", ClsFunction.DataType.DataTable)
        ' For the fourth role only the name is read, and the report gets no title parameter for
        ' it.
        If dt.Rows.Count > 0 Then
            n4 = Trim(dt.Rows(0).Item(1).ToString)
        End If


        rec.SetParameterValue("samat1", sa1) : rec.SetParameterValue("name1", n1)
        rec.SetParameterValue("samat2", sa2) : rec.SetParameterValue("name2", n2)
        rec.SetParameterValue("samat3", sa3) : rec.SetParameterValue("name3", n3)
        rec.SetParameterValue("name4", n4)

        Call rep_set.seting(rec, "", "", "", "")
        ' Limits report records to type 'b' and the numbers in TextBox1 and TextBox7; Val turns
        ' non-numeric text into 0, so the formula stays well formed.
        rec.RecordSelectionFormula = "{g_anbar.noe}='b' " + " and " + "{g_anbar.code_g}=" + CStr(Val(TextBox1.Text)) + " and " +
            "{g_anbar.code_a}=" + CStr(Val(TextBox7.Text))

        Form_gozaresh.CrystalReportViewer1.ReportSource = rec
        ' ShowDialog is modal, so this method returns only after the report window closes.
        Form_gozaresh.ShowDialog()


    End Sub

    Private Sub printOsko()
        ' Any exception, including one raised inside prints, ends the print and shows its message.
        Try
            'مشاهدات بارگیری انبار ریالی اسکناس-------------
            Dim mab As String

            ' A sheet number below 1 means the sheet has not been saved, so the user is told its
            ' number and nothing prints.
            If Val(TextBox10.Text) < 1 Then Pmsgbox.ShowMessage(1, "برگه شماره " + TextBox1.Text + " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub

            ' Unless NoeMali is 1 or the company name contains "شهرداری", printing falls back to
            ' prints and this method stops; only those settings reach the second layout.
            If Not (Fensaro.Set_narmafzar.NoeMali = 1) And InStr(Fensaro.Set_data.name_shercat, "شهرداری") < 1 Then Call prints() : Exit Sub


            ' Same amount-in-words conversion and mab update as in prints, including the empty
            ' string for text of 16 or more characters.
            If Len(Trim(TextBox4.Text)) < 16 Then

                If Len(Trim(TextBox4.Text)) > 3 Then
                    If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                        mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) + "000") + " ریال"
                    Else
                        mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) + "000") + " و " + Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) + " ریال"
                    End If
                Else
                    mab = Three(Trim(Val(TextBox4.Text))) + " ریال"
                End If

                Dim com5 As New System.Data.SqlClient.SqlCommand

                com5.Connection = Form_voroda.con
                com5.CommandText = " update mab set mab=@mab "
                com5.CommandType = CommandType.Text
                com5.Parameters.AddWithValue("@mab", mab)
                com5.ExecuteNonQuery()
            Else
                Dim com5 As New System.Data.SqlClient.SqlCommand

                com5.Connection = Form_voroda.con
                com5.CommandText = " update mab set mab=@mab "
                com5.CommandType = CommandType.Text
                com5.Parameters.AddWithValue("@mab", "")
                com5.ExecuteNonQuery()

            End If

            ' The second layout uses the same parameter names, but slot 1 holds the کارپرداز role,
            ' slot 2 انباردار and slot 3 سوم, and name4 again takes the کارپرداز name from a
            ' repeated query.
            Dim rec As New gabz_a_r_amvalZenvalia
            Dim sa1, sa2, sa3 As String
            Dim n1, n2, n3, n4 As String

            sa1 = "" : sa2 = "" : sa3 = ""
            n1 = "" : n2 = "" : n3 = "" : n4 = ""

            Dim dt As New DataTable
            Dim da As String

            da = Replace(TextBox2.Text, "'", "''")

            dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + da + "' and date_ta>='" + da +
                                           "' and amzakonade=N'کارپرداز' " +
                            " and code_a='0' " +
                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " +
                            " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                sa1 = Trim(dt.Rows(0).Item(0).ToString) : n1 = Trim(dt.Rows(0).Item(1).ToString)
            End If
            dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + da + "' and date_ta>='" + da +
                                           "' and amzakonade=N'انباردار' " +
                            " and code_a='0' " +
                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " +
                            " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                sa2 = Trim(dt.Rows(0).Item(0).ToString) : n2 = Trim(dt.Rows(0).Item(1).ToString)
            End If
            dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + da + "' and date_ta>='" + da +
                                           "' and amzakonade=N'سوم' " +
                            " and code_a='0' " +
                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " +
                            " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                sa3 = Trim(dt.Rows(0).Item(0).ToString) : n3 = Trim(dt.Rows(0).Item(1).ToString)
            End If

            dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + da + "' and date_ta>='" + da +
                                           "' and amzakonade=N'کارپرداز' " +
                            " and code_a='0' " +
                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " +
                            " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                n4 = Trim(dt.Rows(0).Item(1).ToString)
            End If


            rec.SetParameterValue("samat1", sa1) : rec.SetParameterValue("name1", n1)
            rec.SetParameterValue("samat2", sa2) : rec.SetParameterValue("name2", n2)
            rec.SetParameterValue("samat3", sa3) : rec.SetParameterValue("name3", n3)
            rec.SetParameterValue("name4", n4)

            Call rep_set.seting(rec, "", "", "", "")
            ' The record filter matches the one in prints, so both layouts select the same sheet.
            rec.RecordSelectionFormula = "{g_anbar.noe}='b' " + " and " + "{g_anbar.code_g}=" + CStr(Val(TextBox1.Text)) + " and " +
                "{g_anbar.code_a}=" + CStr(Val(TextBox7.Text))

            Form_gozaresh.CrystalReportViewer1.ReportSource = rec
            Form_gozaresh.ShowDialog()

        Catch ex As Exception
            ' Shows the exception text in an error box; a failure before ShowDialog means no
            ' report window opens.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
