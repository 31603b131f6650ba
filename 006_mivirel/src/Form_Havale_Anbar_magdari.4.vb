' Backs a form that edits numbered rows of the table havale_a_m2, keyed by codesalmali, code_h
' (TextBox1) and code_a (TextBox7). Adad spells a number as Farsi words by cutting it into
' three-digit groups, and Three spells each group. Inserting and deleting rows renumbers column r
' so the numbers stay contiguous, then calls db_show to reload the grid. Row edits need TextBox1
' to equal TextBox22 and TextBox9 to be zero. Printing filters a Crystal report to the current
' code_h and code_a, and the navigation buttons jump to the lowest or highest code_h.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_Havale_Anbar_magdari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Example: 1250000 gives Str "1250000" (Trim removes the leading space Str adds for positive
    ''' numbers), so LenNum is 7. Padding gives "000000001250000" and R3 = Int(7/3+0.99) = 3. The
    ''' groups read are N(4)=0, N(3)=250 and N(2)=1, and N(0) and N(1) stay 0 from ReDim. The output
    ''' is Three(1) plus the million word, then the joiner, Three(250) and the thousand word, and
    ''' the zero last group is skipped.
    ''' </summary>
    Function Adad(ByVal Number As Double) As String
        Dim UseAnd As Boolean 'Add 'and ' to text
        Dim Count As Byte
        Dim N As Double()
        ReDim N(4)
        Dim S As String
        Dim LenNum As Byte
        Dim R3 As Byte
        ' Zero is handled first because Three returns an empty string for 0, so the group loop
        ' would otherwise produce nothing.
        If Number = 0 Then
            Adad = "صفر" : Exit Function
        End If
        S = Trim(Str(Number))
        LenNum = Len(S)
        ' The limit counts characters of the Str output, because the padded string has exactly
        ' five three-character slots.
        If LenNum > 15 Then
            Adad = "بسيار بزرگ" 'Number too large
        Else
            ' Left padding to 15 characters puts group i (0 = trillions … 4 = units) at characters
            ' 3i+1 to 3i+3.
            For Count = 1 To 15 - LenNum
                S = "0" & S
            Next Count
            ' This is a ceiling of LenNum/3 for lengths 1 to 15, so only the slots that hold real
            ' digits are read.
            R3 = Int(LenNum / 3 + 0.99) 'Number of three digits
            For Count = 1 To R3
                N(5 - Count) = Val(Mid(S, 3 * (5 - Count) + 1, 3))
            Next Count
            ' UseAnd puts the joiner only between groups, never before the first non-zero one.
            UseAnd = False
            Adad = ""
            For Count = 0 To 4
                If N(Count) <> 0 Then
                    Select Case Count
                        Case 0
                            Adad = Adad & Three(N(Count)) & " تريليون"
                            UseAnd = True
                        Case 1
                            Adad = Adad & IIf(UseAnd, " و ", "") & Three(N(Count)) & " ميليارد"
                            UseAnd = True
                        Case 2
                            Adad = Adad & IIf(UseAnd, " و ", "") & Three(N(Count)) & " ميليون"
                            UseAnd = True
                        Case 3
                            Adad = Adad & IIf(UseAnd, " و ", "") & Three(N(Count)) & " هزار"
                            UseAnd = True
                        Case 4
                            Adad = Adad & IIf(UseAnd, " و ", "") & Three(N(Count))
                    End Select
                End If
            Next Count
        End If
    End Function
    ''' <summary>
    ''' Digits(0), (1) and (2) hold the hundreds, tens and units. The result is built as the
    ''' hundreds word followed by " و "-prefixed tens, teen and unit words.
    ''' </summary>
    Function Three(ByVal Number As Integer) As String
        '*************************************************************
        'Converts 1 to 3 digit numbers into its equivalent text Farsi
        '*************************************************************
        Dim X, Length As Long
        Three = ""
        Dim Digits(2) As Byte
        Length = Len(Trim(Str(Number)))
        If Number = 0 Then
            Exit Function
        ElseIf Number = 100 Then
            Three = "يكصد" : Exit Function
        ElseIf Length = 2 Then
            Digits(0) = 0
        ElseIf Length = 1 Then
            Digits(0) = 0 : Digits(1) = 0
        End If
        ' Digits are copied from the right. For 47, Length is 2, X=1 puts 7 into Digits(2) and X=2
        ' puts 4 into Digits(1). Mid$ returns a one-character string that is converted to Byte.
        For X = 1 To Length
            Digits(2 - X + 1) = Mid$(Trim(Str(Number)), Length - X + 1, 1)
        Next
        Select Case Digits(0)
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
        ' A tens digit of 1 picks a single teen word from the units digit, so the units block
        ' below is skipped for it.
        Select Case Digits(1)
            Case 1
                Select Case Digits(2)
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
        If Digits(1) <> 1 Then
            Select Case Digits(2)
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
        ' With fewer than three digits there is no hundreds word, so the text starts with the
        ' three-character " و " joiner, which is cut off. For example, 47 builds " و چهل و هفت"
        ' and returns "چهل و هفت".
        Three = IIf(Length < 3, Mid(Three, 4, Len(Three) - 3), Three)
        Return Three
    End Function
    ''' <summary>
    ''' Printing is refused until TextBox9 holds a value of at least 1. With an empty TextBox1 the
    ''' report opens with no record filter.
    ''' </summary>
    Private Sub print()
        If Val(TextBox9.Text) < 1 Then Pmsgbox.ShowMessage(1, "حواله شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub

        Dim rp As ReportDocument = New ReportDocument
        rp.Load(Form_voroda.directory & "\report\havale_a_m.rpt")
        Call rep_set.seting(rp, "", "", "", "")


        If TextBox1.Text <> "" Then
            rp.RecordSelectionFormula = "{havale_a_m.salmali}=" & codesalmali & " and {havale_a_m.code_h}=" & Val(TextBox1.Text) & " and {havale_a_m.code_a}=" & Val(TextBox7.Text)
        End If

        ' ShowDialog blocks until the viewer closes. The source is detached before the report is
        ' closed and disposed, so the viewer never keeps a disposed document.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rp
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rp.Close()
        rp.Dispose()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Call print()
    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Each change strips the commas and regroups the digits, so typing 1234567 shows
        ' "1,234,567". Reformatted text formats to itself, so setting Text here does not keep
        ' re-triggering. The caret is moved to the end so typing continues after the last digit.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If TextBox5.Text = "0" Then TextBox5.Clear()
    End Sub
    ''' <summary>
    ''' Drives Form_kardaks_kalaa1 as a calculator. It resets it, sets code_a and the two row
    ''' values, then runs kardaks and reads t_m into TextBox21. The inputs must be set before
    ''' kardaks() runs. It then resets the form again and loads the kardaks rows with negative t_m
    ''' into mojo.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try
            Form_kardaks_kalaa1.new1()

            Form_kardaks_kalaa1.TextBox6.Text = Val(TextBox7.Text)
            ' Cells 5 and 8 of the current row feed the stock card. With no current row the
            ' exception is caught, TextBox21 is cleared and the error is shown.
            Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
            Form_kardaks_kalaa1.TextBox13.Text = ""
            Form_kardaks_kalaa1.TextBox4.Text = ""
            Form_kardaks_kalaa1.kardaks()

            TextBox21.Text = Form_kardaks_kalaa1.t_m

            Form_kardaks_kalaa1.new1()
            mojo = objDbfunctions.FunQry("SELECT t_m FROM kardaks where t_m<0 ", ClsFunction.DataType.DataTable)
        Catch ex As Exception
            TextBox21.Clear()
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Function
    ''' <summary>
    ''' Inserts an empty row (tadad 0) at the current row's number, pushing that row and every later
    ''' row up by one. Example: with 5 rows and row 3 current, r goes 5→6, 4→5, 3→4, then a new r=3
    ''' is inserted.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' A mismatch between TextBox1 and TextBox22 is reported as the code being open by another
        ' user, and nothing is changed.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) <> "" Then
            If Val(TextBox9.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    ' The loop counts down so that each row is moved into a number already
                    ' vacated. Counting up would shift row 3 onto 4 and then move both rows with
                    ' r=4.
                    For i As Integer = DataGridView1.Rows.Count To DataGridView1.CurrentRow.Cells(0).Value() Step -1
                        Dim com As SqlCommand
                        com = New SqlCommand
                        com.Connection = Form_voroda.con
                        com.CommandText = " update havale_a_m2 set r=@r  where  code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali=@salmali and r='" & i & "'"
                        com.CommandType = CommandType.Text
                        com.Parameters.AddWithValue("@r", (i + 1))
                        com.Parameters.AddWithValue("@salmali", codesalmali)
                        com.ExecuteNonQuery()
                    Next
                    Dim com2 As SqlCommand
                    com2 = New SqlCommand
                    com2.Connection = Form_voroda.con
                    com2.CommandText = "insert into havale_a_m2(salmali,code_h,r,tadad,code_a)values(@salmali,@code_h,@r,@tadad,@code_a)"
                    com2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    com2.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
                    com2.Parameters.AddWithValue("@r", (Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)))
                    com2.Parameters.AddWithValue("@tadad", 0)
                    com2.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))

                    com2.ExecuteNonQuery()
                    Call db_show()
                End If
            Else : Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current row after confirmation, then pulls every later row down by one. Example:
    ''' with 5 rows, deleting 3 removes r=3, then moves 4→3 and 5→4.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim com As SqlCommand
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextBox9.Text) = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                    com = New SqlCommand
                    com.Connection = Form_voroda.con
                    com.CommandText = " delete from havale_a_m2 where r='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'and code_h='" & Val(TextBox1.Text) & "' and code_a=" & Val(TextBox7.Text) & " and salmali=@salmali"
                    com.Parameters.AddWithValue("@salmali", codesalmali)
                    com.CommandType = CommandType.Text
                    com.ExecuteNonQuery()

                    Dim com1 As SqlDataAdapter = New SqlDataAdapter
                    Dim ds As DataSet = New DataSet
                    ' Rows.Count and the current row are still those from before the delete,
                    ' because the grid is reloaded only after the loop. The loop counts up so each
                    ' row moves into the slot freed just before it.
                    For i As Integer = (Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) + 1) To DataGridView1.Rows.Count
                        Dim com2 As SqlCommand
                        com2 = New SqlCommand
                        com2.Connection = Form_voroda.con
                        com2.CommandText = " update havale_a_m2 set r=@r  where  code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali=@salmali and r='" & i & "'"
                        com2.CommandType = CommandType.Text
                        com2.Parameters.AddWithValue("@r", (i - 1))
                        com2.Parameters.AddWithValue("@salmali", codesalmali)
                        com2.ExecuteNonQuery()
                    Next
                    Call db_show()
                End If
            End If
        Else : Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub

    ''' <summary>
    ''' Each key release in a non-empty TextBox1 calls insert_aval, so it runs once per keystroke.
    ''' </summary>
    Private Sub tex1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If Trim(TextBox1.Text) = "" Then Exit Sub
        Call insert_aval()
    End Sub
    ''' <summary>
    ''' Function-key shortcuts: F4 sabt_a, F5 del, F2 ne, F8 b_sabt, F6 print.
    ''' </summary>
    Private Sub me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F4 Then Call sabt_a()
        If e.KeyCode = Keys.F5 Then Call del()
        If e.KeyCode = Keys.F2 Then Call ne()
        If e.KeyCode = Keys.F8 Then Call b_sabt()
        If e.KeyCode = Keys.F6 Then Call print()
    End Sub
    ''' <summary>
    ''' Uses the same regrouping as TextBox5 but never clears a "0", so a value of zero stays
    ''' visible here.
    ''' </summary>
    Private Sub TextBox21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        TextBox21.Text = Format(Val(Replace(TextBox21.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox21.SelectionStart = Len(TextBox21.Text)
    End Sub
    ''' <summary>
    ''' Keeps the value of cell 4 from before the edit in mojode. Failures such as a missing current
    ''' row are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            mojode = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' A value the grid cannot convert shows a request for numeric input. CancelEdit then restores
    ''' the cell's previous value.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Focus that enters TextBox7 or TextBox10 is sent on to the navigator's Save button, so these
    ''' boxes are skipped when tabbing.
    ''' </summary>
    Private Sub TextBox7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.Enter, TextBox10.Enter
        Me.ActiveControl = BindingNavigator1
        SaveToolStripButton.Select()
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged

    End Sub

    ''' <summary>
    ''' Uses the same TextBox1/TextBox22 ownership check as the row edits before opening the dialog.
    ''' </summary>
    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_kala_a.ShowDialog()

    End Sub

    ''' <summary>
    ''' Uses the same ownership check before opening the dialog.
    ''' </summary>
    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_anbar_a1.ShowDialog()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Leaving is allowed when TextBox9 is filled, TextBox1 is empty or the grid has no rows. A
        ' form with rows that is not yet registered keeps the user on it.
        If (Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1) Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Loads the lowest code_h for the current code_a and codesalmali into TextBox1. Any
            ' exception clears TextBox1 instead.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_h) FROM  havale_a_m1  where  code_a=" & Val(TextBox7.Text) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString())

        Catch ex As Exception
            TextBox1.Clear()
        End Try

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Uses the same leave guard as the first-record button.
        If (Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1) Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Loads the highest code_h for the current code_a and codesalmali. Any exception
            ' clears TextBox1.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_h) FROM  havale_a_m1  where  code_a=" & Val(TextBox7.Text) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString())
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub


End Class
