' Reverses the registration of the open record of type 'b', locks or unlocks its grid and two text
' boxes depending on TextBox9, spells an amount out in Persian words, and prints a Crystal Reports
' document for the record. b_sabt sets sabt to 0 in havale_a1 and then clears TextBox9. Clearing
' TextBox9 fires its TextChanged handler, which reopens the grid for editing. printOsko runs only
' when TextBox9 is at least 1. It writes the spelled-out amount of TextBox4 into the mab table
' through Adad and Three, then loads signer names for the date in TextBox2 and passes them to the
' report as parameters. Both write paths run on Form_voroda.con, which must already be open for
' ExecuteNonQuery to succeed.
Imports System.Data.SqlClient
Partial Public Class Form_Havale_Anbar_riyali_amval
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Four guards run in order before anything is written: the fiscal-year check on
    ''' Form_main.TextBox5, TextBox1 matching TextBox22 (otherwise the message names namekarbar as
    ''' holding the code open), TextBox9 holding a registration, and a matching havale_a row
    ''' existing for this year. The update runs only after the user answers Yes.
    ''' </summary>
    Private Sub b_sabt()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox9.Text) = "" Or Trim(TextBox9.Text) = "-1" Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable
        ' shartsalmalideh is spliced directly before code_a, so it must be empty or end with a
        ' connector such as "and" for the SQL to parse. Here code_h is compared as a quoted
        ' string, with single quotes doubled.
        dt = objDbfunctions.FunQry(" select * from havale_a where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_h='" & Replace(TextBox1.Text, "'", "''") & "' and salmali=" & Val(Form_main.TextBox5.Text) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اموال فوق مربوط به این سال مالی نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim command As New SqlCommand
            command.Connection = Form_voroda.con
            ' The flag is cleared in havale_a1, matching on the same noe, code_a and code_h, but
            ' here code_h goes through Val as a number. Every matching row is updated, and the
            ' affected row count is not checked.
            command.CommandText = " update havale_a1 set sabt=@sabt where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " "
            command.CommandType = CommandType.Text
            command.Parameters.AddWithValue("@sabt", 0)
            command.ExecuteNonQuery()
            ' Emptying TextBox9 fires TextBox9_TextChanged, which makes the grid, TextBox2 and
            ' TextBox3 editable again.
            TextBox9.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to ToolStripButton1, and it only delegates to
    ''' b_sabt.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' A non-zero TextBox9 marks a registered record, so the whole grid and both text boxes are
    ''' locked. Otherwise the grid becomes editable except for the listed columns. Column 3 stays
    ''' editable only when TextBox6 is zero. Unlisted columns, such as 6, 8 and 14 to 19, stay
    ''' editable.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If Val(TextBox9.Text) <> 0 Then
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox3.Enabled = False
        Else
            DataGridView1.ReadOnly = False
            DataGridView1.Columns(0).ReadOnly = True
            If Val(TextBox6.Text) <> 0 Then DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
            DataGridView1.Columns(4).ReadOnly = True
            DataGridView1.Columns(5).ReadOnly = True
            DataGridView1.Columns(7).ReadOnly = True
            DataGridView1.Columns(9).ReadOnly = True
            DataGridView1.Columns(10).ReadOnly = True
            DataGridView1.Columns(11).ReadOnly = True
            DataGridView1.Columns(12).ReadOnly = True
            DataGridView1.Columns(13).ReadOnly = True
            DataGridView1.Columns(20).ReadOnly = True
            TextBox2.Enabled = True
            TextBox3.Enabled = True
        End If
        ' A literal 0 is cleared from the box. Clearing it re-enters this handler with an empty
        ' string, which Val reads as 0, so the unlocked branch runs again. The recursion then
        ' stops because the text is no longer "0".
        If Trim(TextBox9.Text) = "0" Then TextBox9.Clear()
    End Sub

    ''' <summary>
    ''' Spells a whole number in Persian words, one three-digit group at a time, naming each group
    ''' trillion, billion, million or thousand. Above 15 characters it returns a fixed "very large"
    ''' text instead.
    ''' </summary>
    Function Adad(ByVal Number As Double) As String
        If Number = 0 Then Adad = "صفر" : Exit Function
        Dim Category(4) As Double, NumStr As String
        Dim Length, i, MaxLength As Byte
        Dim Used As Boolean
        ' For positive numbers Str adds a leading space, which Trim removes before the digits are
        ' counted.
        NumStr = Trim(Str(Number))
        Length = Len(NumStr)
        If Length > 15 Then
            Adad = "بسيار بزرگ"
        Else
            ' Left-padding to 15 characters puts each group at a fixed position: 1-3 trillions,
            ' 4-6 billions, 7-9 millions, 10-12 thousands, 13-15 units.
            For i = 1 To 15 - Length
                NumStr = "0" & NumStr
            Next i
            ' MaxLength is the group count rounded up, capped at 4. The loop fills Category(4)
            ' down to Category(1) from positions 10, 7, 4 and 1, so the lowest three digits are
            ' never read. The result therefore covers thousands and above, and printOsko appends
            ' the last group itself using Three.
            MaxLength = Int(Length / 3 + 0.99)
            If MaxLength > 4 Then MaxLength = 4
            For i = 1 To MaxLength
                Category(4 - i + 1) = Val(Mid(NumStr, 3 * (4 - i) + 1, 3))
            Next i
            Used = False
            NumStr = ""
            ' Used records whether a larger group has already been written, so the "and" joiner
            ' appears only between groups. Example: 1234000 pads to 000000001234000, MaxLength is
            ' 3, Category(3)=1 and Category(4)=234, giving "one million and two hundred
            ' thirty-four thousand".
            For i = 0 To 4
                If Category(i) Then
                    Select Case i
                        Case 1 : NumStr = NumStr & Three(Category(i)) & " تريليون" : Used = True
                        Case 2 : NumStr = NumStr & IIf(Used, " و ", "") & Three(Category(i)) & " ميليارد" : Used = True
                        Case 3 : NumStr = NumStr & IIf(Used, " و ", "") & Three(Category(i)) & " ميليون" : Used = True
                        Case 4 : NumStr = NumStr & IIf(Used, " و ", "") & Three(Category(i)) & " هزار" : Used = True
                        Case 5 : NumStr = NumStr & IIf(Used, " و ", "") & Three(Category(i))
                    End Select
                End If
            Next i
            Adad = NumStr
        End If
    End Function

    ''' <summary>
    ''' Expects a value from 0 to 999. Zero returns an empty string, which callers use to detect an
    ''' all-zero group. Four digits would index outside Temp, and a minus sign would reach CByte.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim Num As String = ""
        Dim Temp(2) As Byte
        Dim i, Length As Long
        Length = Len(Trim$(Str$(Number)))
        If Number = 0 Then
            Three = ""
        ElseIf Number = 100 Then
            Three = "يكصد"
        Else
            If Length = 2 Then Temp(0) = 0
            If Length = 1 Then
                Temp(0) = 0
                Temp(1) = 0
            End If
            ' Digits are stored right-aligned: units in Temp(2), tens in Temp(1), hundreds in
            ' Temp(0). For shorter numbers the upper slots stay 0.
            For i = 1 To Length
                Temp(2 - i + 1) = CByte(Mid$(Trim$(Str$(Number)), Length - i + 1, 1))
            Next i
            Select Case (Temp(0))
                Case 1
                    Num = "يكصد"
                Case 2
                    Num = "دويست"
                Case 3
                    Num = "سيصد"
                Case 4
                    Num = "چهارصد"
                Case 5
                    Num = "پانصد"
                Case 6
                    Num = "ششصد"
                Case 7
                    Num = "هفتصد"
                Case 8
                    Num = "هشتصد"
                Case 9
                    Num = "نهصد"
            End Select
            ' When the tens digit is 1, the teen word is chosen from the units digit, and the
            ' check below then skips a separate units word.
            Select Case (Temp(1))
                Case 1
                    Select Case (Temp(2))
                        Case 0
                            Num = Num & " و ده"
                        Case 1
                            Num = Num & " و يازده"
                        Case 2
                            Num = Num & " و دوازده"
                        Case 3
                            Num = Num & " و سيزده"
                        Case 4
                            Num = Num & " و چهارده"
                        Case 5
                            Num = Num & " و پانزده"
                        Case 6
                            Num = Num & " و شانزده"
                        Case 7
                            Num = Num & " و هفده"
                        Case 8
                            Num = Num & " و هجده"
                        Case 9
                            Num = Num & " و نوزده"
                    End Select
                Case 2
                    Num = Num & " و بيست"
                Case 3
                    Num = Num & " و سي"
                Case 4
                    Num = Num & " و چهل"
                Case 5
                    Num = Num & " و پنجاه"
                Case 6
                    Num = Num & " و شصت"
                Case 7
                    Num = Num & " و هفتاد"
                Case 8
                    Num = Num & " و هشتاد"
                Case 9
                    Num = Num & " و نود"
            End Select
            If (Not (Temp(1) = 1)) Then
                Select Case (Temp(2))
                    Case 1
                        Num = Num & " و يك"
                    Case 2
                        Num = Num & " و دو"
                    Case 3
                        Num = Num & " و سه"
                    Case 4
                        Num = Num & " و چهار"
                    Case 5
                        Num = Num & " و پنج"
                    Case 6
                        Num = Num & " و شش"
                    Case 7
                        Num = Num & " و هفت"
                    Case 8
                        Num = Num & " و هشت"
                    Case 9
                        Num = Num & " و نه"
                End Select
            End If
            ' Every tens and units word carries a three-character " و " prefix. When there is no
            ' hundreds word, starting at character 4 cuts off that leading joiner. Example: 25
            ' builds " and twenty and five" and returns "twenty and five".
            Three = IIf(Length < 3, Mid(Num, 4, Len(Num) - 3), Num)
        End If
    End Function

    ''' <summary>
    ''' Stops unless TextBox9 is at least 1. An amount in TextBox4 shorter than 16 characters is
    ''' spelled out and written to mab. A longer one writes an empty string instead.
    ''' </summary>
    Private Sub printOsko()
        If Val(TextBox9.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "حواله شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Len(Trim(TextBox4.Text)) < 16 Then
            Dim mabHorof As String
            ' Amounts over three characters are split: everything but the last three digits goes
            ' to Adad with 000 appended, and the last three go to Three. Example: 1234567 gives
            ' Adad(1234000), then "and", then Three(567), then the rial word. When the last three
            ' digits are 000, Three returns empty and the joiner is omitted.
            If Len(Trim(TextBox4.Text)) > 3 Then
                If Trim(Three(CInt(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)))) = "" Then
                    mabHorof = Adad(CDbl(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000")) & " ریال"
                Else
                    mabHorof = Adad(CDbl((Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000"))) & " و " & Three(CInt(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) & " ریال"
                End If
            Else
                ' Up to three characters go straight to Three. An empty box gives Val 0, so only
                ' the currency word is stored.
                mabHorof = Three(CInt(Trim(Val(TextBox4.Text)))) & " ریال"
            End If
            Dim command As New SqlCommand
            command.Connection = Form_voroda.con
            ' There is no WHERE clause, so every row of mab receives the same text before the
            ' report is built.
            command.CommandText = " update mab set mab=@mab "
            command.CommandType = CommandType.Text

            command.Parameters.AddWithValue("@mab", mabHorof)

            command.ExecuteNonQuery()

        Else
            Dim command As New SqlCommand
            command.Connection = Form_voroda.con
            command.CommandText = " update mab set mab=@mab "
            command.CommandType = CommandType.Text

            command.Parameters.AddWithValue("@mab", "")

            command.ExecuteNonQuery()
        End If


        Dim rpt As New havale_a_r_amvalZenvalia
        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""

        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim name4 As String = ""
        Dim dt As New DataTable
        Dim tarikh3 = Replace(TextBox2.Text, "'", "''")

        ' Each of the three lookups takes the first amzakonadegan row for one amzakonade role
        ' whose date_as to date_ta range contains the TextBox2 date, with all code columns '0'. If
        ' no row matches, that title and name stay empty.
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh3 & "' and date_ta>='" & tarikh3 & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat1 = Trim(dt.Rows(0).Item(0).ToString)

            name1 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh3 & "' and date_ta>='" & tarikh3 & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            samat2 = Trim(dt.Rows(0).Item(0).ToString)
            name2 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh3 & "' and date_ta>='" & tarikh3 & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat3 = Trim(dt.Rows(0).Item(0).ToString)
            name3 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        ' name4 comes from code_gKh in g_anbar2 for this code_a, for code_g taken from TextBox6,
        ' and for the year in codesalmali.
        dt = objDbfunctions.FunQry("select code_gKh from g_anbar2  where noe='b' and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_gKh>'0' and code_g=" & Val(TextBox6.Text) & " and salmali='" & codesalmali & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            name4 = Trim(dt.Rows(0).Item(0).ToString)
        End If

        rpt.SetParameterValue("samat1", samat1)
        rpt.SetParameterValue("name1", name1)
        rpt.SetParameterValue("samat2", samat2)
        rpt.SetParameterValue("name2", name2)
        rpt.SetParameterValue("samat3", samat3)
        rpt.SetParameterValue("name3", name3)


        rpt.SetParameterValue("TadadAshar", TadadAshar)
        rpt.SetParameterValue("TadadMablagVahed", TadadMablagVahed)

        rpt.SetParameterValue("name4", name4)
        rep_set.seting(rpt, "", "", "", "")
        Dim sharta As String = ""
        Dim dtsl As New DataTable
        ' Collects every fiscal-year code that shares Classfrm.code_dy, so the report is not
        ' limited to one year. Example: codes 3 and 4 give " and ( {havale_a.salmali}=3 or
        ' {havale_a.salmali}=4 )". If no rows match, sharta stays empty and adds no year filter.
        dtsl = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" + Replace(Classfrm.code_dy, "'", "''") + "' ", ClsFunction.DataType.DataTable)
        If dtsl.Rows.Count > 0 Then
            For i As Integer = 0 To dtsl.Rows.Count - 1

                If i = 0 Then
                    sharta = " {havale_a.salmali}=" & Val(dtsl.Rows(i).Item(0).ToString) & "  "
                Else
                    sharta = sharta & " or  {havale_a.salmali}=" & Val(dtsl.Rows(i).Item(0).ToString) & "  "
                End If

            Next
            sharta = " and (" & sharta & " )"
        End If


        ' When TextBox1 is empty, no selection formula is set, so the report is not narrowed to
        ' one record.
        If TextBox1.Text <> "" Then
            rpt.RecordSelectionFormula = "{havale_a.noe}='b' " & " and {havale_a.code_h}=" & Val(TextBox1.Text) & " and {havale_a.code_a}=" & Val(TextBox7.Text) & sharta
        End If

        ' ShowDialog blocks until the viewer closes. The report source is then detached from the
        ' reused viewer before the report is closed and disposed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rpt.Close()
        rpt.Dispose()
    End Sub


End Class
