' Builds and prints a stock-request form from a Windows Forms screen, and edits that form's
' numbered item rows in the DarkastAnbar2 table. Adad and its helper Three turn a number into
' Persian words by splitting it into three-digit groups. print looks up the signers valid on the
' date in TextBox2, passes them as Crystal Reports parameters, and filters the report to the
' current fiscal year (codesalmali), form code (TextBox1) and code_a (TextBox7); for two
' organization names it hands off to print1 instead. The insert and delete row handlers keep
' column r a gap-free 1..N sequence by renumbering the neighbouring rows before or after the
' change, then call db_show to reload. Each editing handler first compares TextBox1 with TextBox22
' and stops when they differ.
Imports System.Data.SqlClient
Partial Public Class Form_DarkhastAsAnbar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts a whole number to Persian words, returning a fixed word for zero and a "too large"
    ''' word past 15 characters. It left-pads the digits to 15, cuts them into five 3-digit groups
    ''' (trillion, billion, million, thousand, units), spells each non-zero group with Three and
    ''' joins them with " و ".
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        If Number = 0 Then Return "صفر"
        Dim I As Byte, K As Byte
        Dim Groups(4) As Double
        ' Str puts a leading space before non-negative numbers, so Trim is needed before Len can
        ' count digits.
        Dim S As String = Trim(Str(Number))
        Dim L As Byte = Len(S)
        If L > 15 Then Return "بسيار بزرگ"

        ' Left-padding to exactly 15 characters puts every group at a fixed offset: group k starts
        ' at character 3*k+1.
        For I = 1 To 15 - L
            S = "0" & S
        Next I
        ' Fills only as many groups as the digits need, counted from the units end. Example
        ' 1234567: L=7, Int(7/3+0.99)=3, S="000000001234567", so Groups(4)=567, Groups(3)=234,
        ' Groups(2)=1, and Groups(0) and Groups(1) stay 0.
        For I = 1 To Int(L / 3 + 0.99)
            Groups(5 - I) = Val(Mid(S, 3 * (5 - I) + 1, 3))
        Next I
        ' SW records that an earlier group has been written, so " و " goes only between groups and
        ' never at the start.
        Dim SW As Boolean = False
        S = ""
        For I = 0 To 4
            If Groups(I) <> 0 Then
                Select Case I
                    Case 0
                        S = S & Three(Groups(I)) & " تريليون"
                        SW = True
                    Case 1
                        S = S & IIf(SW, " و ", "") & Three(Groups(I)) & " ميليارد"
                        SW = True
                    Case 2
                        S = S & IIf(SW, " و ", "") & Three(Groups(I)) & " ميليون"
                        SW = True
                    Case 3
                        S = S & IIf(SW, " و ", "") & Three(Groups(I)) & " هزار"
                        SW = True
                    Case 4
                        ' The units group adds no scale word and leaves SW unset because no group
                        ' follows it.
                        S = S & IIf(SW, " و ", "") & Three(Groups(I))
                End Select
            End If
        Next I
        Return S
    End Function
    ''' <summary>
    ''' Spells 0..999 in Persian words. Returns "" for zero, and the hundreds word directly for 100.
    ''' Otherwise it fills Trio with the hundreds, tens and units digits, adds a hundreds word, then
    ''' tens or teens, then units, each with a leading " و ".
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim Words As String = "", Trio(0 To 2) As Byte
        Dim NumLen As Long, I As Long
        ' NumLen is the digit count; for 1- or 2-digit numbers the missing leading Trio slots are
        ' zeroed below.
        NumLen = Len(Trim(Str(Number)))
        If Number = 0 Then
            Return ("")
        ElseIf Number = 100 Then
            Return ("يكصد")
        Else
            If NumLen = 2 Then
                Trio(0) = 0
            End If
            If NumLen = 1 Then
                Trio(0) = 0
                Trio(1) = 0
            End If
            ' Walks the digits from the right, putting the last digit in Trio(2), the one before
            ' it in Trio(1), and so on. For 45 that gives Trio(1)=4 and Trio(2)=5.
            For I = 1 To NumLen
                Trio(2 - I + 1) = Mid(Trim(Str(Number)), NumLen - I + 1, 1)
            Next I
            Select Case Trio(0)
                Case 1
                    Words = "يكصد"
                Case 2
                    Words = "دويست"
                Case 3
                    Words = "سيصد"
                Case 4
                    Words = "چهارصد"
                Case 5
                    Words = "پانصد"
                Case 6
                    Words = "ششصد"
                Case 7
                    Words = "هفتصد"
                Case 8
                    Words = "هشتصد"
                Case 9
                    Words = "نهصد"
            End Select
            ' A tens digit of 1 selects a single teen word (10-19) built from the units digit; 2-9
            ' add the tens word, and 0 adds nothing here.
            Select Case Trio(1)
                Case 1
                    Select Case Trio(2)
                        Case 0
                            Words = Words & " و ده"
                        Case 1
                            Words = Words & " و يازده"
                        Case 2
                            Words = Words & " و دوازده"
                        Case 3
                            Words = Words & " و سيزده"
                        Case 4
                            Words = Words & " و چهارده"
                        Case 5
                            Words = Words & " و پانزده"
                        Case 6
                            Words = Words & " و شانزده"
                        Case 7
                            Words = Words & " و هفده"
                        Case 8
                            Words = Words & " و هجده"
                        Case 9
                            Words = Words & " و نوزده"
                    End Select
                Case 2
                    Words = Words & " و بيست"
                Case 3
                    Words = Words & " و سي"
                Case 4
                    Words = Words & " و چهل"
                Case 5
                    Words = Words & " و پنجاه"
                Case 6
                    Words = Words & " و شصت"
                Case 7
                    Words = Words & " و هفتاد"
                Case 8
                    Words = Words & " و هشتاد"
                Case 9
                    Words = Words & " و نود"
            End Select
            ' Skipped for teens because the units digit is already part of the teen word. Example
            ' 315: "سيصد" then " و پانزده".
            If Trio(1) <> 1 Then
                Select Case Trio(2)
                    Case 1
                        Words = Words & " و يك"
                    Case 2
                        Words = Words & " و دو"
                    Case 3
                        Words = Words & " و سه"
                    Case 4
                        Words = Words & " و چهار"
                    Case 5
                        Words = Words & " و پنج"
                    Case 6
                        Words = Words & " و شش"
                    Case 7
                        Words = Words & " و هفت"
                    Case 8
                        Words = Words & " و هشت"
                    Case 9
                        Words = Words & " و نه"
                End Select
            End If
            ' Without hundreds the text starts with " و " (3 characters), which is cut off.
            ' Example 45: " و چهل و پنج" becomes "چهل و پنج".
            Words = IIf(NumLen < 3, Mid(Words, 4, Len(Words) - 3), Words)
            Return (Words)
        End If
    End Function
    ''' <summary>
    ''' Printing path for the two organizations chosen in print: uses the Darkhastkar1 report and,
    ''' unlike print, sets no mahalemasraf parameter and calls rep_set.seting only with empty
    ''' arguments.
    ''' </summary>
    Private Sub print1()
        Dim report As New Darkhastkar1
        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""
        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim name4 As String = ""
        Dim dt1 As New DataTable

        ' The date in TextBox2 is placed in the SQL text, so single quotes are doubled before it
        ' is concatenated.
        Dim t As String = TextBox2.Text.Replace("'", "''")
        ' Each lookup takes the first row whose date_as..date_ta range covers the date for one
        ' amzakonade role; when no row matches, the position and name stay empty strings.
        dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & t & "' and date_ta>='" & t & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            samat1 = Trim(dt1.Rows(0)(0).ToString)
            name1 = Trim(dt1.Rows(0)(1).ToString)
        End If
        dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & t & "' and date_ta>='" & t & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            samat2 = Trim(dt1.Rows(0)(0).ToString)
            name2 = Trim(dt1.Rows(0)(1).ToString)
        End If
        dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & t & "' and date_ta>='" & t & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            samat3 = Trim(dt1.Rows(0)(0).ToString)
            name3 = Trim(dt1.Rows(0)(1).ToString)
        End If

        dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & t & "' and date_ta>='" & t & "' and amzakonade=N'کارپرداز'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            name4 = Trim(dt1.Rows(0)(1).ToString)
        End If
        ' Parameter names have to match the ones defined in the report, or SetParameterValue
        ' fails.
        report.SetParameterValue("samat1", samat1)
        report.SetParameterValue("name1", name1)
        report.SetParameterValue("samat2", samat2)
        report.SetParameterValue("name2", name2)
        report.SetParameterValue("samat3", samat3)
        report.SetParameterValue("name3", name3)
        report.SetParameterValue("TadadAshar", modPublic.TadadAshar)
        report.SetParameterValue("TadadMablagVahed", modPublic.TadadMablagVahed)
        ' The organization name is passed with the word "شهرداری " removed.
        report.SetParameterValue("NameShahrdari", modPublic.nameshekat.Replace("شهرداری ", ""))


        rep_set.seting(report, "", "", "", "")


        ' Restricts the report to records of the current fiscal year, form code and code_a; Val
        ' makes non-numeric text boxes yield 0.
        report.RecordSelectionFormula = "{DarkastKar.salmali}=" & codesalmali & " and {DarkastKar.code_g}=" & Val(TextBox1.Text) & " and {DarkastKar.code_a}=" & Val(TextBox7.Text)

        ' The report is shown in the shared Form_gozaresh viewer, modally, so this call waits
        ' until the viewer closes.
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()

    End Sub
    ''' <summary>
    ''' Prints the current form. It refuses when TextBox10 is below 1, which the message reports as
    ''' an unregistered sheet. Any exception from the lookups or the report is shown in a message
    ''' box instead of being thrown.
    ''' </summary>
    Private Sub print()
        Try
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "برگه شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                Exit Sub
            End If
            ' These two organization names use print1 and its Darkhastkar1 layout, then return.
            If nameshekat = "سازمان نمونه الف" Or nameshekat = "سازمان نمونه ب" Then

                Call print1()

                Exit Sub
            End If
            Dim report As New DarkhastAnbar
            rep_set.seting(report, "", "", "", "")


            Dim samat1 As String = ""
            Dim samat2 As String = ""
            Dim samat3 As String = ""
            Dim name1 As String = ""
            Dim name2 As String = ""
            Dim name3 As String = ""
            Dim name4 As String = ""
            Dim dt1 As New DataTable

            Dim t As String = TextBox2.Text.Replace("'", "''")
            dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & t & "' and date_ta>='" & t & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                samat1 = Trim(dt1.Rows(0)(0).ToString)
                name1 = Trim(dt1.Rows(0)(1).ToString)
            End If
            dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & t & "' and date_ta>='" & t & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                samat2 = Trim(dt1.Rows(0)(0).ToString)
                name2 = Trim(dt1.Rows(0)(1).ToString)
            End If
            dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & t & "' and date_ta>='" & t & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                samat3 = Trim(dt1.Rows(0)(0).ToString)
                name3 = Trim(dt1.Rows(0)(1).ToString)
            End If

            dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & t & "' and date_ta>='" & t & "' and amzakonade=N'کارپرداز'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                name4 = Trim(dt1.Rows(0)(1).ToString)
            End If
            report.SetParameterValue("samat1", samat1)
            report.SetParameterValue("name1", name1)
            report.SetParameterValue("samat2", samat2)
            report.SetParameterValue("name2", name2)
            report.SetParameterValue("samat3", samat3)
            report.SetParameterValue("name3", name3)
            ' mahalemasraf comes from the t6 text box and is sent only by this report.
            report.SetParameterValue("mahalemasraf", t6.Text.Trim)
            report.SetParameterValue("TadadAshar", modPublic.TadadAshar)
            report.SetParameterValue("TadadMablagVahed", modPublic.TadadMablagVahed)
            ' rep_set.seting gets the form date and the role labels; for one organization name the
            ' "دوم" label is passed empty.
            If Not Fensaro.set_data.name_shercat = "سازمان نمونه ج" Then
                rep_set.seting(report, TextBox2.Text, "", "دوم", "سوم")
            Else
                rep_set.seting(report, TextBox2.Text, "", "", "سوم")

            End If
            ' Same record filter as print1, but against the DarkastAnbar table of this report.
            report.RecordSelectionFormula = "{DarkastAnbar.salmali}=" & codesalmali & " and {DarkastAnbar.code_g}=" & Val(TextBox1.Text) & " and {DarkastAnbar.code_a}=" & Val(TextBox7.Text)

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' The toolbar print button goes straight to print.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
   Handles PrintToolStripButton.Click
        print()

    End Sub
    ''' <summary>
    ''' Inserts a blank item (tadad 0) at the current grid row's number and shifts that row and
    ''' every later one down by one. It runs only while TextBox10 is 0; otherwise it reports that
    ''' the form is registered.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' When TextBox1 and TextBox22 differ, the message reports the code as open by another
        ' user, and nothing is edited.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            Exit Sub
        End If
        If Trim(TextBox1.Text) <> "" Then

            If Val(TextBox10.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    ' Renumbers from the last row down to the current one, setting r to r+1. Going
                    ' downward means each target number has already been vacated. Example rows
                    ' 1..5 with row 3 current: 5→6, 4→5, 3→4, then the new row takes r=3.
                    ' Rows.Count is treated as the highest r.
                    For x As Integer = DataGridView1.Rows.Count To DataGridView1.CurrentRow.Cells(0).Value Step -1
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update DarkastAnbar2 set r=@r " & _
                    " where  code_a=@code_a and code_g=@code_g and salmali=@salmali and r=@r_old"

                        cmd.CommandType = CommandType.Text

                        ' Each loop pass builds a fresh command, so no parameters are carried over
                        ' from the previous pass.
                        cmd.Parameters.AddWithValue("@r", x + 1)
                        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                        cmd.Parameters.AddWithValue("@code_g", CStr(Val(TextBox1.Text)))
                        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd.Parameters.AddWithValue("@r_old", CStr(x))


                        cmd.ExecuteNonQuery()
                    Next
                    ' The insert takes salmali from Form_main.TextBox5, while the renumbering
                    ' updates above use codesalmali.
                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = Form_voroda.con

                    cmd1.CommandText = "insert into DarkastAnbar2(salmali,code_g,r,tadad,code_a)values(@salmali,@code_g,@r,@tadad,@code_a)"
                    cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd1.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
                    ' The new row reuses the number the current row held before the shift, filling
                    ' the gap the loop opened.
                    cmd1.Parameters.AddWithValue("@r", Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmd1.Parameters.AddWithValue("@tadad", 0)
                    cmd1.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                    cmd1.ExecuteNonQuery()
                    ' db_show reloads the grid so it matches the renumbered table.
                    db_show()
                End If

            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletes the current grid row after a Yes/No confirmation, then closes the gap by moving
    ''' every later row up by one. Like insert, it runs only while TextBox10 is 0 and the ownership
    ''' check passes.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            Exit Sub
        End If
        If Val(TextBox10.Text) = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                ' The question shows the current row's number from column 0; only a Yes answer
                ' deletes anything.
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = Form_voroda.con

                    ' Deletes by r together with form code, code_a and fiscal year, so only this
                    ' form's row with that number is removed.
                    cmd1.CommandText = " delete from DarkastAnbar2 where r=@r and code_g=@code_g and code_a=@code_a and salmali=@salmali"
                    cmd1.CommandType = CommandType.Text
                    cmd1.Parameters.AddWithValue("@r", CStr(Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)))
                    cmd1.Parameters.AddWithValue("@code_g", CStr(Val(TextBox1.Text)))
                    cmd1.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                    cmd1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cmd1.ExecuteNonQuery()

                    Dim adp As New SqlDataAdapter
                    Dim dts As New DataSet

                    ' Renumbers upward, from the row after the deleted one to Rows.Count, setting
                    ' r to r-1; each target number has just been freed. Example rows 1..5 with 3
                    ' deleted: 4→3, then 5→4. The grid is not reloaded until the loop ends, so
                    ' CurrentRow and Rows.Count still describe the rows before the delete.
                    For x As Integer = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) + 1 To DataGridView1.Rows.Count

                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update DarkastAnbar2 set r=@r " & _
                    " where  code_a=@code_a and code_g=@code_g and salmali=@salmali and r=@r_old"

                        cmd.CommandType = CommandType.Text

                        cmd.Parameters.AddWithValue("@r", x - 1)
                        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                        cmd.Parameters.AddWithValue("@code_g", CStr(Val(TextBox1.Text)))
                        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd.Parameters.AddWithValue("@r_old", CStr(x))


                        cmd.ExecuteNonQuery()

                    Next


                    ' Refreshing is needed because the grid still shows the deleted row and the
                    ' old numbers.
                    db_show()

                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Every key release in the code box runs insertaval while the box holds non-blank text.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If Trim(TextBox1.Text) <> "" Then
            insertaval()

        End If
    End Sub

    ''' <summary>
    ''' Opens Form_tarif_kala_a modally, after the same ownership check on TextBox1 and TextBox22 as
    ''' the row editors.
    ''' </summary>
    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            Exit Sub
        End If


        Form_tarif_kala_a.ShowDialog()
    End Sub
End Class
