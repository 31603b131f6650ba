' Implements the save/unsave, print, amount-formatting and row-insert actions of an internal
' expense transfer form, working against SQL Server through the shared connection on Form_voroda.
' TextBox1 holds the form code, and each action that writes first checks that it matches
' TextBox22. TextBox9 holds the linked voucher code, and that value drives the rest: while it is
' nonzero the grid and inputs are locked, printing requires it, and the unsave path clears it.
' Amounts in TextBox4 are spelled out in Persian words by Adad and Three, written into the mab
' table, and then shown through a Crystal report filtered to this form and fiscal year.
Imports System.Data.SqlClient
Partial Public Class Form_havala_masraf_dakhalia
    Inherits System.Windows.Forms.Form

    Private Sub b_sabt()
        ' A mismatch between the form code and TextBox22 is treated as the record being open by
        ' another user, so nothing is changed.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf Trim(TextBox9.Text) <> "" And Trim(TextBox9.Text) <> "-1" Then
            Dim DAtable As New SqlClient.SqlDataAdapter()
            Dim DSs As New DataSet()
            DAtable.SelectCommand = New SqlCommand
            DAtable.SelectCommand.Connection = Form_voroda.con
            DAtable.SelectCommand.CommandText = "SELECT sabt,falag FROM sanad1 where code_s=@code_s and   salmali=@salmali"
            DAtable.SelectCommand.Parameters.AddWithValue("@code_s", Val(TextBox9.Text))
            DAtable.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            DAtable.SelectCommand.CommandType = CommandType.Text
            DAtable.Fill(DSs, "sanad1")
            ' Column 1 (falag) equal to "1" marks the voucher as open elsewhere. Rows(0) assumes
            ' the voucher row exists.
            If DSs.Tables("sanad1").Rows(0).Item(1).ToString = "1" Then
                Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & " توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' A voucher whose sabt flag is set must be reversed in the voucher screen before this
            ' form can be unlinked.
            If DSs.Tables("sanad1").Rows(0).Item(0) = True Then
                Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & "ثبت شده است لطفا سند فوق را برگشت دهید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            ElseIf Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Dim com10 As New SqlClient.SqlCommand
                com10.Connection = Form_voroda.con
                ' Deletes only the voucher lines that came from this form: those whose reference
                ' number is this form's code, whose fixed type literal matches, and whose fiscal
                ' year matches.
                com10.CommandText = " delete from  sanad2  where code_s=@code_s and  sh_atf=@sh_atf and noe_atf='ح.م.د' and salmali=@salmali"
                com10.CommandType = CommandType.Text
                com10.Parameters.AddWithValue("@code_s", Val(TextBox9.Text))
                com10.Parameters.AddWithValue("@sh_atf", TextBox1.Text)
                com10.Parameters.AddWithValue("@salmali", codesalmali)
                com10.ExecuteNonQuery()

                Dim com11 As New SqlClient.SqlCommand
                com11.Connection = Form_voroda.con
                ' Blanks the voucher link on the header row so the form is treated as unregistered
                ' again.
                com11.CommandText = " update havala_masraf_dakhali1 set sanad=@sanad where code_h=@code_h and salmali=@salmali"
                com11.CommandType = CommandType.Text
                com11.Parameters.AddWithValue("@sanad", "")
                com11.Parameters.AddWithValue("@code_h", CStr(Val(TextBox1.Text)))
                com11.Parameters.AddWithValue("@salmali", codesalmali)
                com11.ExecuteNonQuery()

                ' Clearing TextBox9 fires TextBox9_TextChanged, which unlocks the grid and the
                ' inputs.
                TextBox9.Text = ""
            End If
            DSs = Nothing
        Else
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        ' Val of "" is 0, so both an empty code and "0" take the editable branch.
        If Val(TextBox9.Text) <> 0 Then
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox3.Enabled = False

            TextBox6.Enabled = False
        Else
            DataGridView1.ReadOnly = False

            ' Even when the grid is editable, columns 0, 2, 4, 5, 7 and 8 stay read-only, so the
            ' user can only edit the remaining columns.
            DataGridView1.Columns(8).ReadOnly = True
            DataGridView1.Columns(5).ReadOnly = True
            DataGridView1.Columns(4).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(7).ReadOnly = True

            TextBox2.Enabled = True
            TextBox3.Enabled = True

            TextBox6.Enabled = True

        End If
        ' Clearing a literal "0" raises this handler again with empty text, which lands in the
        ' same editable branch.
        If Trim(TextBox9.Text) = "0" Then TextBox9.Clear()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If Val(TextBox9.Text) > 0 Then
            Form_sanada.TextBox1.Text = TextBox9.Text
            Form_sanada.TextBox1.SelectAll()
            ' The check avoids calling ShowDialog on a form that is already shown, which WinForms
            ' rejects with an exception.
            If Form_sanada.Visible = False Then

                Form_sanada.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Spells the thousands-and-above part of a number in Persian words by splitting it into
    ''' three-digit groups. The last three digits are never read into Alfa, so callers append the
    ''' units group themselves, as print does.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        ' Zero returns the word for zero, and strings longer than 15 characters return a "very
        ' large" text instead of words.
        If Number = 0 Then Adad = "صفر" : Exit Function
        Dim Loop1 As Byte, Length As Byte, Flag As Boolean
        Dim Alfa(4) As Double
        Dim strNum As String
        strNum = Trim(Str(Number))
        Length = Len(strNum)
        If Length > 15 Then Adad = "بسيار بزرگ" : Exit Function
        ' Left-pads to 15 digits so that the groups sit at fixed positions 1, 4, 7 and 10
        ' (positions 13 to 15 hold the units).
        For Loop1 = 1 To 15 - Length
            strNum = "0" & strNum
        Next Loop1
        For Loop1 = 1 To Math.Min(4, Int(Length / 3 + 0.99))
            ' Alfa(4) receives positions 10 to 12 (thousands) and Alfa(1) receives positions 1 to
            ' 3 (trillions). For example, 1234000 pads to 000000001234000, giving Alfa(4)=234 and
            ' Alfa(3)=1.
            Alfa(4 - Loop1 + 1) = Val(Mid(strNum, 3 * (4 - Loop1) + 1, 3))
        Next Loop1
        Flag = False : strNum = "" : Loop1 = 0
        Do
            If Alfa(Loop1) <> 0 Then
                ' Loop1 runs from 0 to 4, so Loop1-1 maps index 1 to trillion through index 4 to
                ' thousand. Flag inserts the "و" joiner only after a group has already been
                ' written.
                Select Case Loop1 - 1
                    Case 0 : strNum = strNum & Three(Alfa(Loop1)) & " تريليون" : Flag = True
                    Case 1 : strNum = strNum & IIf(Flag, " و ", "") & Three(Alfa(Loop1)) & " ميليارد" : Flag = True
                    Case 2 : strNum = strNum & IIf(Flag, " و ", "") & Three(Alfa(Loop1)) & " ميليون" : Flag = True
                    Case 3 : strNum = strNum & IIf(Flag, " و ", "") & Three(Alfa(Loop1)) & " هزار" : Flag = True
                    Case 4 : strNum = strNum & IIf(Flag, " و ", "") & Three(Alfa(Loop1))
                End Select
            End If
            Loop1 = Loop1 + 1
        Loop While Loop1 <= 4
        Adad = strNum
    End Function
    ''' <summary>
    ''' Builds the words for 0 to 999 from the hundreds digit Num(0), the tens digit Num(1) and the
    ''' units digit Num(2). Every tens and units word is prefixed with " و ".
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim Alfa As String = ""
        Dim Num(2) As Byte
        Dim Length As Long, Loop1 As Long
        Length = Len(Trim(Str(Number)))
        If Number = 0 Then Three = "" : Exit Function
        If Number = 100 Then Three = "يكصد" : Exit Function

        If Length = 2 Then Num(0) = 0
        If Length = 1 Then Num(0) = 0 : Num(1) = 0
        For Loop1 = 1 To Length
            ' Fills Num from the right: Loop1=1 puts the last digit into Num(2). For example, 47
            ' gives Num(1)=4 and Num(2)=7.
            Num(2 - Loop1 + 1) = Mid(Trim(Str(Number)), Length - Loop1 + 1, 1)
        Next Loop1

        Select Case Num(0)
            Case 1 : Alfa = "يكصد"
            Case 2 : Alfa = "دويست"
            Case 3 : Alfa = "سيصد"
            Case 4 : Alfa = "چهارصد"
            Case 5 : Alfa = "پانصد"
            Case 6 : Alfa = "ششصد"
            Case 7 : Alfa = "هفتصد"
            Case 8 : Alfa = "هشتصد"
            Case 9 : Alfa = "نهصد"
        End Select

        Select Case Num(1)
            ' A tens digit of 1 picks a single word for 10 to 19 from the units digit, which is
            ' why the units step below is skipped when Num(1)=1.
            Case 1
                Select Case Num(2)
                    Case 0 : Alfa = Alfa & " و ده"
                    Case 1 : Alfa = Alfa & " و يازده"
                    Case 2 : Alfa = Alfa & " و دوازده"
                    Case 3 : Alfa = Alfa & " و سيزده"
                    Case 4 : Alfa = Alfa & " و چهارده"
                    Case 5 : Alfa = Alfa & " و پانزده"
                    Case 6 : Alfa = Alfa & " و شانزده"
                    Case 7 : Alfa = Alfa & " و هفده"
                    Case 8 : Alfa = Alfa & " و هجده"
                    Case 9 : Alfa = Alfa & " و نوزده"
                End Select
            Case 2 : Alfa = Alfa & " و بيست"
            Case 3 : Alfa = Alfa & " و سي"
            Case 4 : Alfa = Alfa & " و چهل"
            Case 5 : Alfa = Alfa & " و پنجاه"
            Case 6 : Alfa = Alfa & " و شصت"
            Case 7 : Alfa = Alfa & " و هفتاد"
            Case 8 : Alfa = Alfa & " و هشتاد"
            Case 9 : Alfa = Alfa & " و نود"
        End Select

        If Num(1) <> 1 Then
            Select Case Num(2)
                Case 1 : Alfa = Alfa & " و يك"
                Case 2 : Alfa = Alfa & " و دو"
                Case 3 : Alfa = Alfa & " و سه"
                Case 4 : Alfa = Alfa & " و چهار"
                Case 5 : Alfa = Alfa & " و پنج"
                Case 6 : Alfa = Alfa & " و شش"
                Case 7 : Alfa = Alfa & " و هفت"
                Case 8 : Alfa = Alfa & " و هشت"
                Case 9 : Alfa = Alfa & " و نه"
            End Select
        End If
        ' Without a hundreds word, the text starts with " و ", so the first three characters are
        ' dropped. For example, 15 gives " و پانزده", which becomes "پانزده".
        Alfa = IIf(Length < 3, Mid(Alfa, 4, Len(Alfa) - 3), Alfa)
        Return Alfa
    End Function
    Private Sub print()
        ' An empty voucher code means the form is not registered, so printing is refused.
        If Trim(TextBox9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "حواله شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            ' Amounts of 16 or more characters, counting the commas, store an empty text instead
            ' of words.
            If Len(Trim(TextBox4.Text)) < 16 Then
                Dim str_m As String

                If Len(Trim(TextBox4.Text)) > 3 Then
                    ' TextBox4 is grouped in threes, so its last three characters are always
                    ' digits. When they are "000", the text ends after the Adad part, without a
                    ' trailing "و".
                    If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                        ' The last three digits are replaced with "000" because Adad ignores the
                        ' units group. For example, 1,234,567 becomes Adad(1,234,000), then " و ",
                        ' then Three(567), then the currency word.
                        str_m = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " ریال"
                    Else
                        str_m = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) & " ریال"
                    End If
                Else
                    str_m = Three(Trim(Val(TextBox4.Text))) & " ریال"
                End If

                Dim com As New SqlClient.SqlCommand
                com.Connection = Form_voroda.con
                ' The update has no WHERE clause, so it sets the column on every row of mab. The
                ' report reads the amount in words from that table.
                com.CommandText = " update mab set mab=@mab "
                com.CommandType = CommandType.Text
                com.Parameters.AddWithValue("@mab", str_m)
                com.ExecuteNonQuery()

            Else
                Dim com As New SqlClient.SqlCommand
                com.Connection = Form_voroda.con
                com.CommandText = " update mab set mab=@mab "
                com.CommandType = CommandType.Text
                com.Parameters.AddWithValue("@mab", "")
                com.ExecuteNonQuery()

            End If


            Dim crr As New havale_m_d
            rep_set.seting(crr, "", "", "", "")
            If TextBox1.Text <> "" Then
                ' Limits the report to the detail rows of this form code in the current fiscal
                ' year.
                crr.RecordSelectionFormula = "{havala_masraf_dakhali2.salmali}=" & codesalmali & " and {havala_masraf_dakhali2.code_h}=" & TextBox1.Text
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = crr
            Form_gozaresh.ShowDialog()
        End If
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' Strips the commas and regroups the digits in threes. Setting Text moves the caret, so
        ' the next line puts it back at the end.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        If TextBox4.Text = "0" Then TextBox4.Clear()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        Dim p As Integer = InStr(TextBox5.Text, ".")
        If p > 0 Then
            ' When there is a decimal point, only the integer part is regrouped and at most two
            ' characters after the point are kept. For example, 1234.567 becomes 1,234.56.
            TextBox5.Text = Format(Val(Replace(Mid(TextBox5.Text, 1, p - 1), ",", "")), "###,###,###,###,###,##0") & Mid(TextBox5.Text, p, 3)
        Else
            TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        End If
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If TextBox5.Text = "0" Then TextBox5.Clear()
    End Sub
    ''' <summary>
    ''' Uses Form_kardaks_kalaa1 to compute the stock of the item in the current grid row, taken
    ''' from cells 1, 9 and 10. The result t_m goes into TextBox21, and that form is then reset. Any
    ''' exception is shown as an error message.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try


            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.TextBox6.Text = Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            Form_kardaks_kalaa1.TextBox13.Text = ""
            Form_kardaks_kalaa1.TextBox4.Text = ""
            Form_kardaks_kalaa1.kardaks()
            TextBox21.Text = Form_kardaks_kalaa1.t_m
            Form_kardaks_kalaa1.new1()

            ' Stores the kardaks rows with negative t_m in mojo.
            mojo = objDbfunctions.FunQry("SELECT t_m FROM kardaks where t_m<0 ", ClsFunction.DataType.DataTable)

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Function

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) <> "" Then
            ' Rows can only be inserted while the form has no voucher.
            If Val(TextBox9.Text) = 0 Then

                If DataGridView1.Rows.Count > 0 Then
                    ' Shifts the row numbers from the last row down to the current row up by one.
                    ' Going downward means each number is moved before the row below it takes that
                    ' number. For example, with 5 rows and current row 3, the updates run 5→6,
                    ' then 4→5, then 3→4.
                    For i As Integer = DataGridView1.Rows.Count To CInt(DataGridView1.CurrentRow.Cells(0).Value) Step -1

                        Dim com1 As New SqlClient.SqlCommand
                        com1.Connection = Form_voroda.con
                        com1.CommandText = " update havala_masraf_dakhali2 set r=@r  where code_h=@code_h and salmali=@salmali and r=@r_old"
                        com1.CommandType = CommandType.Text
                        com1.Parameters.AddWithValue("@r", i + 1)
                        com1.Parameters.AddWithValue("@code_h", CStr(Val(TextBox1.Text)))
                        com1.Parameters.AddWithValue("@salmali", codesalmali)
                        com1.Parameters.AddWithValue("@r_old", CStr(i))
                        com1.ExecuteNonQuery()
                    Next

                    Dim com As New SqlClient.SqlCommand
                    com.Connection = Form_voroda.con
                    com.CommandText = "insert into havala_masraf_dakhali2(salmali,code_h,r,tadad,mablag_v)values(@salmali,@code_h,@r,@tadad,@mablag_v)"
                    com.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    com.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
                    ' The new blank row takes the current row's old number, so it appears above
                    ' the row the user selected.
                    com.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))

                    com.Parameters.AddWithValue("@tadad", 0)
                    com.Parameters.AddWithValue("@mablag_v", 0)
                    com.ExecuteNonQuery()

                    ' Reloads the grid so the renumbered rows and the new row are shown.
                    db_show()

                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
    End Sub


End Class
