' Adds grid editing, a quantity cap, amount-in-words, printing and row insertion to a form whose
' lines are stored in the SQL table factor_b_kharid2, all through the shared connection
' Form_voroda.con. check_tadad2 sums quantities from factor_kharid2 and factor_b_kharid2 for the
' current grid row and writes a capped value into TextBox21, whose TextChanged handler then
' reformats it with thousands separators. print spells the TextBox11 amount in Persian words by
' joining Adad, which covers the thousands and larger groups, with Three, which covers the last
' three digits. It stores that text in table mab and opens the factor_b_kharid report filtered to
' the invoice in TextBox1. The key handlers send F2, F4, F5, F6 and F8 to the form's actions, and
' ToolStripMenuItem1 renumbers column r to open a blank line above the current row.
Imports System.Data.SqlClient
Partial Public Class Form_factor_b_kharid_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' check_tadad2 reads this right after it calls check_tadad(), and shows whichever is smaller:
    ''' this value or the purchased-minus-returned quantity.
    ''' </summary>
    Dim sum_tadad As Single

#Region " check_tadad"

    ''' <summary>
    ''' tfo is the sum of tadad in factor_kharid2 minus the sum in factor_b_kharid2, both for the
    ''' current row's cell 4 (code_a), cell 2 (code_k), cell 1 (code_f) and the fiscal year
    ''' codesalmali.
    ''' </summary>
    Private Function check_tadad2() As Boolean
        Dim adp As New SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        adp.SelectCommand.CommandText = "SELECT sum(tadad) FROM factor_kharid2  where code_a=@code_a and code_k=@code_k  and code_f=@code_f and  salmali=@salmali"
        adp.SelectCommand.Parameters.AddWithValue("@code_a", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
        adp.SelectCommand.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
        ' Val then CStr normalises the cell, so "007" is sent as "7" and non-numeric text is sent
        ' as "0".
        adp.SelectCommand.Parameters.AddWithValue("@code_f", CStr(Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)))
        adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "factor_kh22")
        ' The adapter and its parameters are reused and only CommandText changes, so the second
        ' query filters on the same four values.
        adp.SelectCommand.CommandText = "SELECT sum(tadad) FROM factor_b_kharid2  where code_a=@code_a and code_k=@code_k and code_f=@code_f and  salmali=@salmali"
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "factor_b_kharid22")
        Dim tfo As Single
        ' SUM over no matching rows gives NULL, which ToString turns into "" and Val turns into 0.
        ' Example: 12 bought and 5 already in factor_b_kharid2 gives tfo = 7.
        tfo = Val(ds.Tables("factor_kh22").Rows(0).Item(0).ToString) - Val(ds.Tables("factor_b_kharid22").Rows(0).Item(0).ToString)
        check_tadad()

        ' Keeps the smaller value. With sum_tadad 10 and tfo 7, 10 - 7 > 0, so 7 is shown. With
        ' sum_tadad 4, 4 is shown. Equal values take the Else branch.
        If sum_tadad - tfo > 0 Then
            TextBox21.Text = tfo
        Else
            TextBox21.Text = sum_tadad
        End If
        ds = Nothing
    End Function

#End Region
#Region "DataGridView1_CellEnter"

    ''' <summary>
    ''' Entering column 1 locks it when the row's cell 9 is non-zero. Entering column 2 or 4 locks
    ''' column 2 when cell 1 is not "0". Entering any other column unlocks them. Any exception, such
    ''' as a null cell value, is swallowed, so navigation carries on.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            If DataGridView1.Rows.Count > 0 Then
                If DataGridView1.CurrentCell.ColumnIndex = 1 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) <> 0 Then
                    DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                Else
                    DataGridView1.CurrentRow.Cells(1).ReadOnly = False
                End If
                If (DataGridView1.CurrentCell.ColumnIndex = 2 Or DataGridView1.CurrentCell.ColumnIndex = 4) And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "0" Then
                    DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                Else
                    DataGridView1.CurrentRow.Cells(2).ReadOnly = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub TextBox21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged

        ' Commas are removed first because Val stops at the first comma, so "1,234" would read as
        ' 1. Example: "1234567.5" becomes "1,234,567.5".
        TextBox21.Text = Format(Val(Replace(TextBox21.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Puts the caret at the end, since replacing Text would otherwise leave it at the start
        ' while the user is typing.
        TextBox21.SelectionStart = Len(TextBox21.Text)
        ' Zero or unparseable input clears the box instead of leaving a formatted zero.
        If Val(TextBox21.Text) = 0 Then
            TextBox21.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Spells in Persian only the thousand, million, billion and trillion groups of Number.
    ''' Characters 13-15 are never read, so callers pass the value with "000" in place of its last
    ''' three digits and spell those digits with Three. Zero returns the word for zero, and more
    ''' than 15 characters returns a fixed "very large" phrase.
    ''' </summary>
    Function Adad(ByVal Number As Double) As String
        If Number = 0 Then Adad = "صفر" : Exit Function
        Dim GroupM(4) As Double
        Dim FinalString As String
        Dim ShowAnd As Boolean
        Dim ZeroCount As Byte
        Dim i As Byte
        Dim GroupCount As Byte
        Dim StrNumber As String = Trim(Str(Number))
        Dim NumLen As Byte = Len(StrNumber)
        If NumLen > 15 Then Return ("بسيار بزرگ")
        ' Left-pads to 15 characters so each group sits at a fixed position: 1-3 trillions, 4-6
        ' billions, 7-9 millions, 10-12 thousands, 13-15 units.
        ZeroCount = 15 - NumLen
        For i = 1 To ZeroCount
            StrNumber = "0" + StrNumber
        Next
        ' Rounds NumLen/3 up, so 7 digits gives Int(3.32) = 3 groups and 3 digits gives 1. The
        ' result is capped at the four group slots that are read.
        GroupCount = Int(NumLen / 3 + 0.99)
        If GroupCount > 4 Then GroupCount = 4
        For i = 1 To GroupCount
            ' i = 1 reads characters 10-12 into GroupM(4), and i = 4 reads characters 1-3 into
            ' GroupM(1). Example: 1250000 pads to 000000001250000, giving GroupM(4) = 250 and
            ' GroupM(3) = 1.
            GroupM(4 - i + 1) = Val(Mid(StrNumber, 3 * (4 - i) + 1, 3))
        Next
        ShowAnd = False
        FinalString = ""
        ' Works from the largest group down. ShowAnd puts " و " (and) in front only after an
        ' earlier group has been written, so 1250000 reads "one million and two hundred and fifty
        ' thousand".
        For i = 0 To 4
            If GroupM(i) <> 0 Then
                Select Case i
                    Case 1
                        FinalString = FinalString & Three(GroupM(i)) & " تريليون"
                        ShowAnd = True
                    Case 2
                        FinalString = FinalString & (IIf(ShowAnd, " و ", "")) & Three(GroupM(i)) & " ميليارد"
                        ShowAnd = True
                    Case 3
                        FinalString = FinalString & (IIf(ShowAnd, " و ", "")) & Three(GroupM(i)) & " ميليون"
                        ShowAnd = True
                    Case 4
                        FinalString = FinalString & (IIf(ShowAnd, " و ", "")) & Three(GroupM(i)) & " هزار"
                        ShowAnd = True
                    Case 5
                        FinalString = FinalString & (IIf(ShowAnd, " و ", "")) & Three(GroupM(i))
                End Select
            End If
        Next
        Return (FinalString)
    End Function

    ''' <summary>
    ''' Spells 0 to 999 in Persian, with Digit(0) as hundreds, Digit(1) as tens and Digit(2) as
    ''' units. Zero returns "". A value above 999 needs more slots than Digit has and throws.
    ''' </summary>
    Function Three(ByVal Number As Integer) As String
        Three = ""
        Dim Digit(2) As Byte
        Dim NumLen As Long = Len(Trim(Str(Number)))
        If Number = 0 Then Return ("")
        If Number = 100 Then Return ("يكصد")
        ' Short numbers are right-aligned in Digit, so the leading slots they don't fill are
        ' zeroed.
        If NumLen = 2 Then Digit(0) = 0
        If NumLen = 1 Then
            Digit(0) = 0
            Digit(1) = 0
        End If
        Dim i As Long
        For i = 1 To NumLen
            ' Reads characters from the right, so i = 1 puts the last digit into Digit(2). Each
            ' one-character string is converted to Byte.
            Digit(2 - i + 1) = Mid(Trim(Str(Number)), NumLen - i + 1, 1)
        Next
        Select Case Digit(0)
            Case 1 : Three = "يكصد"
            Case 2 : Three = "دويست"
            Case 3 : Three = "سيصد"
            Case 4 : Three = "چهارصد"
            Case 5 : Three = "پانصد"
            Case 6 : Three = "ششصد"
            Case 7 : Three = "هفتصد"
            Case 8 : Three = "هشتصد"
            Case 9 : Three = "نهصد"
        End Select
        ' A tens digit of 1 takes a teens word chosen by the units digit (315 gives "three hundred
        ' and fifteen"), and the units step below is skipped for it.
        Select Case Digit(1)
            Case 1
                Select Case Digit(2)
                    Case 0 : Three = Three & " و ده"
                    Case 1 : Three = Three & " و يازده"
                    Case 2 : Three = Three & " و دوازده"
                    Case 3 : Three = Three & " و سيزده"
                    Case 4 : Three = Three & " و چهارده"
                    Case 5 : Three = Three & " و پانزده"
                    Case 6 : Three = Three & " و شانزده"
                    Case 7 : Three = Three & " و هفده"
                    Case 8 : Three = Three & " و هجده"
                    Case 9 : Three = Three & " و نوزده"
                End Select
            Case 2 : Three = Three & " و بيست"
            Case 3 : Three = Three & " و سي"
            Case 4 : Three = Three & " و چهل"
            Case 5 : Three = Three & " و پنجاه"
            Case 6 : Three = Three & " و شصت"
            Case 7 : Three = Three & " و هفتاد"
            Case 8 : Three = Three & " و هشتاد"
            Case 9 : Three = Three & " و نود"
        End Select
        If Digit(1) <> 1 Then
            Select Case Digit(2)
                Case 1 : Three = Three & " و يك"
                Case 2 : Three = Three & " و دو"
                Case 3 : Three = Three & " و سه"
                Case 4 : Three = Three & " و چهار"
                Case 5 : Three = Three & " و پنج"
                Case 6 : Three = Three & " و شش"
                Case 7 : Three = Three & " و هفت"
                Case 8 : Three = Three & " و هشت"
                Case 9 : Three = Three & " و نه"
            End Select
        End If
        ' Tens and units words begin with the 3-character joiner " و ". When there is no hundreds
        ' word (NumLen < 3), that joiner is cut off, so 12 gives "twelve" and not " and twelve".
        Three = IIf(NumLen < 3, Mid(Three, 4, Len(Three) - 3), Three)
        Return (Three)
    End Function

#Region "print"

    ''' <summary>
    ''' When TextBox9 is empty, printing stops and a message says the invoice is not registered.
    ''' </summary>
    Private Sub print()
        If Trim(TextBox9.Text) = "" Then

            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
  MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim khat As String
        ' Builds the rial amount in words when TextBox11 has fewer than 16 characters; longer
        ' values store an empty string.
        If Len(Trim(TextBox11.Text)) < 16 Then
            If Len(Trim(TextBox11.Text)) > 3 Then
                ' Everything before the last three digits goes to Adad with "000" appended, and
                ' the last three digits go to Three. If those three digits are zero, Three returns
                ' "" and no joiner is added. Example: "1250300" gives Adad(1250000) & " و " &
                ' Three(300) & " ریال".
                If Trim(Three(CInt((Mid(Trim(TextBox11.Text), Len(Trim(TextBox11.Text)) - 2, 3))))) = "" Then
                    khat = Adad(Mid(Trim(TextBox11.Text), 1, Len(Trim(TextBox11.Text)) - 3) & "000") & " ریال"
                Else
                    khat = Adad(Mid(Trim(TextBox11.Text), 1, Len(Trim(TextBox11.Text)) - 3) & "000") & " و " & Three(CInt(Mid(Trim(TextBox11.Text), Len(Trim(TextBox11.Text)) - 2, 3))) & " ریال"
                End If
            Else
                khat = Three(CInt(Trim(Val(TextBox11.Text)))) & " ریال"
            End If

            Dim cmd_khat As New SqlCommand
            cmd_khat.Connection = Form_voroda.con
            ' There is no WHERE clause, so the text overwrites column mab in every row of table
            ' mab.
            cmd_khat.CommandText = " update mab set mab=@mab "
            cmd_khat.CommandType = CommandType.Text
            cmd_khat.Parameters.AddWithValue("@mab", khat)
            cmd_khat.ExecuteNonQuery()
        Else
            Dim cmd_khat As New SqlCommand
            cmd_khat.Connection = Form_voroda.con
            cmd_khat.CommandText = " update mab set mab=@mab "
            cmd_khat.CommandType = CommandType.Text
            cmd_khat.Parameters.AddWithValue("@mab", "")
            cmd_khat.ExecuteNonQuery()
        End If


        Dim frm As New factor_b_kharid
        REP_set.seting(frm, "", "", "", "")
        If TextBox1.Text <> "" Then
            Dim mande_gabli As Decimal
            ' When CheckBox1 is checked, mande_gabli stays 0. Otherwise it is sum(mablag_bad)
            ' minus sum(mablag_bas) from sanad2 for the fiscal year in Form_main.TextBox5 and the
            ' codes in TextBox6 and TextBox7, leaving out code_s TextBox9. Each value goes through
            ' Val before it is joined into the SQL text.
            If Not CheckBox1.Checked Then
                Dim dg As New DataTable
                dg = objDbfunctions.FunQry(" select sum(mablag_bad) - sum(mablag_bas)  from sanad2 where salmali=" & Val(Trim(Form_main.TextBox5.Text)) & " and code=" & Val(TextBox6.Text) & " and code2=" & Val(TextBox7.Text) & " and code_s <>" & Val(TextBox9.Text) & "", ClsFunction.DataType.DataTable)
                If dg.Rows.Count > 0 Then
                    ' SUM over no rows returns NULL, which Val reads as 0.
                    mande_gabli = Val(dg.Rows(0).Item(0).ToString)
                End If
            End If

            frm.SetParameterValue("mande_gabli", mande_gabli)
            ' Limits the report to lines of invoice TextBox1 in fiscal year codesalmali.
            frm.RecordSelectionFormula = "{factor_b_kharid2.salmali}=" & codesalmali & " and {factor_b_kharid2.code_f_b}=" & TextBox1.Text
        End If
        Form_gozaresh.CrystalReportViewer1.ReportSource = frm
        Form_gozaresh.ShowDialog()
    End Sub

#End Region
    ''' <summary>
    ''' Hotkeys shared by the form's controls: F4 sabt_a, F5 del, F8 bargasht_sabt, F2 ne, F6 print.
    ''' A key release carries a single KeyCode, so at most one of them runs.
    ''' </summary>
    Private Sub Button10_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox22.KeyUp, TextBox21.KeyUp, TextBox18.KeyUp, ComboBox1.KeyUp, TextBox17.KeyUp, TextBox14.KeyUp, TextBox13.KeyUp, TextBox11.KeyUp, TextBox9.KeyUp, ButtonX3.KeyUp, ButtonX1.KeyUp, TextBox8.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp, TextBox2.KeyUp, TextBox20.KeyUp, BindingNavigator1.KeyUp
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
    ''' TextBox1 gets the same hotkeys. After any key release, hotkeys included, insert_aval runs
    ''' whenever TextBox1 is not empty.
    ''' </summary>
    Private Sub Button10_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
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
        If Trim(TextBox1.Text) <> "" Then
            insert_aval()
        End If
    End Sub

    ''' <summary>
    ''' Stops with an error when TextBox1 and TextBox22 differ, and the message says the invoice is
    ''' open by another user. Rows change only when TextBox9 is 0; otherwise the user is told the
    ''' invoice is registered.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
   MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If (Trim(TextBox1.Text) <> "") And DataGridView1.Rows.Count > 0 Then
            If Val(TextBox9.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    ' Raises r by one, from Rows.Count down to the current row's r. Going downward
                    ' means each row moves into a number that has already been freed. Example:
                    ' with r 1 to 5 and current r 3, the updates are 5→6, 4→5 and 3→4, which frees
                    ' 3.
                    For i As Integer = DataGridView1.Rows.Count To CInt(DataGridView1.CurrentRow.Cells(0).Value) Step -1
                        Dim cmd_u As New SqlCommand
                        cmd_u.Connection = Form_voroda.con
                        cmd_u.CommandText = " update factor_b_kharid2 set r=@r  where code_f_b=@code_f_b and salmali=@salmali and r=@r_old"
                        cmd_u.CommandType = CommandType.Text
                        cmd_u.Parameters.AddWithValue("@r", i + 1)
                        cmd_u.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                        cmd_u.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd_u.Parameters.AddWithValue("@r_old", CStr(i))
                        cmd_u.ExecuteNonQuery()
                    Next
                    Dim cmd_k As New SqlCommand
                    cmd_k.Connection = Form_voroda.con
                    cmd_k.CommandText = "insert into factor_b_kharid2(salmali,code_f_b,r,tadad,mablag_v,code_f,code_k,code_a)values(@salmali,@code_f_b,@r,@tadad,@mablag_v,@code_f,@code_k,@code_a)"
                    cmd_k.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd_k.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                    ' The new line takes the current row's former r, with zero quantity, amount
                    ' and codes.
                    cmd_k.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmd_k.Parameters.AddWithValue("@tadad", 0)
                    cmd_k.Parameters.AddWithValue("@mablag_v", 0)
                    cmd_k.Parameters.AddWithValue("@code_f", 0)
                    cmd_k.Parameters.AddWithValue("@code_k", 0)
                    cmd_k.Parameters.AddWithValue("@code_a", 0)
                    cmd_k.ExecuteNonQuery()
                Else
                    Dim cmd_k As New SqlCommand
                    cmd_k.Connection = Form_voroda.con
                    cmd_k.CommandText = "insert into factor_b_kharid2(salmali,code_f_b,r,tadad,mablag_v,code_f,code_k,code_a)values(@salmali,@code_f_b,@r,@tadad,@mablag_v,@code_f,@code_k,@code_a)"
                    cmd_k.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd_k.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                    cmd_k.Parameters.AddWithValue("@r", 1)
                    cmd_k.Parameters.AddWithValue("@tadad", 0)
                    cmd_k.Parameters.AddWithValue("@mablag_v", 0)
                    cmd_k.Parameters.AddWithValue("@code_f", 0)
                    cmd_k.Parameters.AddWithValue("@code_k", 0)
                    cmd_k.Parameters.AddWithValue("@code_a", 0)
                    cmd_k.ExecuteNonQuery()
                End If
                ' Saves the row index before db_show(). If there is no current cell, lb stays 0,
                ' and focus then returns to column 1 at that index.
                Dim lb As Integer
                Try
                    lb = DataGridView1.CurrentCell.RowIndex
                Catch ex As Exception

                End Try
                db_show()
                DataGridView1.CurrentCell = DataGridView1.Rows(lb).Cells(1)
            Else
                Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
  MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

End Class
