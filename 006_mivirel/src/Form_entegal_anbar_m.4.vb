' Edits one transfer document between a source and a destination warehouse, stored as numbered
' lines (column r) in entegal_anbar_m and keyed by code and salmali. Direct SQL commands use the
' shared connection Form_voroda.con. The save, revert, insert-line and delete-line actions first
' require TextBox1 to match TextBox22. They then act according to whether the document is
' registered, which is tracked by sabt in the table, by TextBox10 and by DataGridView1.ReadOnly.
' Registering and reverting toggle sabt and then call sabt1, while line insert and delete renumber
' r in the table before db_show reloads the grid. Adad and Three spell a number in Persian words,
' and print opens a report filtered to the current document.
Imports System.Data.SqlClient
Partial Public Class Form_entegal_anbar_m
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any failure in sabt2 or in the query is shown to the user, and TextBox5 keeps its previous total.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' sabt2 runs first, so the total is read after whatever it does to the table. SUM without
        ' GROUP BY always returns exactly one row, so the Rows.Count check passes even when no
        ' lines match. In that case the NULL sum leaves TextBox5 empty, because DBNull.ToString
        ' gives an empty string.
        Try
            sabt2()
            Dim da2 As New SqlDataAdapter
            Dim ds2 As New DataSet
            da2.SelectCommand = New SqlCommand
            da2.SelectCommand.Connection = Form_voroda.con
            da2.SelectCommand.CommandText = "SELECT sum(tadad) FROM  entegal_anbar_m where code=@code and salmali=@salmali"
            ' The code goes through Val here but is passed as raw text in the other commands, so a
            ' non-numeric TextBox1 becomes 0 only in this query.
            da2.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox1.Text))
            da2.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da2.SelectCommand.CommandType = CommandType.Text
            ' factor_kh921 is only the name of the DataTable inside ds2, not a database table.
            da2.Fill(ds2, "factor_kh921")
            If ds2.Tables("factor_kh921").Rows.Count > 0 Then
                TextBox5.Text = Trim(ds2.Tables("factor_kh921").Rows(0).Item(0).ToString)
            End If
            ds2 = Nothing
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
    End Sub
    Private Sub sabt()
        ' The save goes ahead only while the trimmed TextBox1 and TextBox22 hold the same code;
        ' otherwise the message reports the code as opened by another user.
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then

            ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        ' When b_hasab is False the method ends without any message. A TextBox10 of "1" marks the
        ' document as already registered and leads to the else branch.
        If Form_moro_asnad_a.b_hasab Then
            If Not Trim(TextBox10.Text) = "1" Then
                ' TextBox3, TextBox7 and TextBox5 must all be non-blank after trimming; TextBox5
                ' holds the tadad total refreshed after each cell edit.
                If Not Trim(TextBox3.Text) = "" And Not Trim(TextBox7.Text) = "" And Not Trim(TextBox5.Text) = "" Then


                    ' Warehouses are compared as numbers through Val, so "05" equals "5", and two
                    ' blank boxes both give 0 and are rejected as equal.
                    If Val(TextBox6.Text) = Val(TextBox8.Text) Then

                        ShowMessage(1, "انبار مبدا و مقصد نمی توانند با هم برابر باشند", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Sub
                    Else
                        ' data() acts as a gate: a False result stops before the confirmation
                        ' prompt and before anything is written.
                        If Not data() Then
                            Exit Sub
                        End If
                        If Not ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then Exit Sub
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        ' The flag is written before sabt1 runs. The catch below reuses this same
                        ' command with only @sabt changed to 0 to undo it, so the code and salmali
                        ' parameters set here also serve the undo.
                        cmd.CommandText = " update entegal_anbar_m set sabt=@sabt where code=@code and salmali=@salmali"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@sabt", 1)
                        cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd.ExecuteNonQuery()

                        ' If sabt1 throws, sabt is set back to 0, the error is shown and the steps
                        ' below are skipped.
                        Try
                            sabt1()
                        Catch ex As Exception
                            cmd.Parameters("@sabt").Value = 0
                            cmd.ExecuteNonQuery()
                            ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                            Exit Sub

                        End Try


                        ' These three steps run only after sabt1 succeeded. Setting TextBox10 to
                        ' "1" makes later saves show the already-registered message instead of
                        ' writing again.
                        del_k()
                        db_show()
                        TextBox10.Text = "1"
                    End If
                Else

                    ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Exit Sub
                End If

            Else
                ' An already-registered document gets an information message and nothing is
                ' written.
                ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            End If

        End If
    End Sub
    Private Sub b_sabt()
        ' Reverting is refused by the same TextBox1/TextBox22 check as saving.
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then

            ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab Then

            Dim dtds As DataTable
            dtds = New DataTable
            Dim daq As New SqlDataAdapter
            daq.SelectCommand = New SqlCommand
            daq.SelectCommand.Connection = Form_voroda.con
            ' Any row in entegal_anbar with the same salmali and code blocks the revert; the
            ' message reports the transfer as already valued in rials.
            daq.SelectCommand.CommandText = "SELECT *   FROM  entegal_anbar   where  salmali=@salmali  and code=@code"
            daq.SelectCommand.CommandType = CommandType.Text
            daq.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            daq.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            daq.Fill(dtds)
            If dtds.Rows.Count > 0 Then
                ShowMessage(1, "انتقال انبار فوق ریالی شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub

            End If


            If Not TextBox1.Text = "" Then
                ' Only a document whose TextBox10 is 1 can be reverted. Val turns blank or
                ' non-numeric text into 0, which gets the not-registered message.
                If Val(TextBox10.Text) = 1 Then
                    If ShowMessage(1, "آیا فرم شماره" & TextBox1.Text & "برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update entegal_anbar_m set sabt=@sabt where code=@code and salmali=@salmali"
                        cmd.CommandType = CommandType.Text
                        ' The flag is reset to 0 before sabt1 runs, the same write-then-sabt1
                        ' order that sabt uses.
                        cmd.Parameters.AddWithValue("@sabt", 0)
                        cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd.ExecuteNonQuery()

                        sabt1()

                        TextBox10.Text = "0"
                    End If
                Else

                    ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                End If
            End If
        End If
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        ' The toolbar Save button only delegates; every check lives in sabt.
        sabt()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The toolbar revert button only delegates to b_sabt.
        b_sabt()
    End Sub
    ''' <summary>
    ''' Spells a whole number in Persian words by cutting its digits into five three-digit groups
    ''' (trillion, billion, million, thousand, units), spelling each non-zero group with Three and
    ''' appending the group's scale word.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        Dim Y As Boolean, X As Byte, Temp(4) As Double, Current As Byte, Length As Byte, Temps As String
        ' Zero is handled up front because the grouping below would leave every group 0 and return
        ' an empty string.
        If Number = 0 Then Adad = "صفر" : Exit Function
        ' Str$ gives the plain digits. More than 15 characters is beyond five three-digit groups
        ' and returns a fixed too-large text.
        Temps = Trim(Str$(Number))
        Length = Len(Temps)
        If Length > 15 Then Adad = "بسيار بزرگ" : Exit Function
        ' Left-padding with zeros to 15 characters puts the units group at positions 13-15 and the
        ' thousands at 10-12, so group 5-X starts at 3*(5-X)+1.
        For X = 1 To 15 - Length
            Temps = "0" & Temps
        Next X
        ' Int(Length/3 + 0.99) counts the groups that contain digits. For 1234567, Length 7 gives
        ' Int(3.32) = 3, which fills Temp(4)=567, Temp(3)=234 and Temp(2)=1, while Temp(0) and
        ' Temp(1) stay 0.
        For X = 1 To Int(Length / 3 + 0.99)
            Temp(5 - X) = Val(Mid$(Temps, 3 * (5 - X) + 1, 3))
        Next X
        ' Y records that a group has already been written, so " و " goes only between non-zero
        ' groups. Zero groups are skipped, so 1000005 yields the million part and the units part
        ' joined by one و.
        Y = False : Temps = ""
        For X = 0 To 4
            If Not Temp(X) = 0 Then
                Select Case X
                    Case 0
                        Temps = Temps & Three(Temp(X)) & " تريليون"
                        Y = True
                    Case 1
                        Temps = Temps & IIf(Y, " و ", "") & Three(Temp(X)) & " ميليارد"
                        Y = True
                    Case 2
                        Temps = Temps & IIf(Y, " و ", "") & Three(Temp(X)) & " ميليون"
                        Y = True
                    Case 3
                        Temps = Temps & IIf(Y, " و ", "") & Three(Temp(X)) & " هزار"
                        Y = True
                    Case 4
                        Temps = Temps & IIf(Y, " و ", "") & Three(Temp(X))
                End Select
            End If
        Next X
        Adad = Temps
    End Function
    ''' <summary>
    ''' Spells 1-999 in Persian words from the hundreds, tens and ones digits. Each tens or ones
    ''' part is appended with a leading " و ", and for numbers under 100 that first prefix is cut
    ''' off at the end.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim Length As Long, X As Long, Temp(2) As Byte
        Three = ""
        Length = Len(Trim$(Str$(Number)))
        ' Zero returns empty, so a zero group adds nothing to Adad, and 100 is returned directly.
        If Number = 0 Then Three = "" : Exit Function
        If Number = 100 Then Three = "يكصد" : Exit Function
        If Length = 2 Then Temp(0) = 0
        If Length = 1 Then Temp(0) = 0 : Temp(1) = 0
        ' Digits are read from the right: X=1 puts the last digit in Temp(2) (ones), X=2 the tens
        ' in Temp(1) and X=3 the hundreds in Temp(0). For 45 this gives Temp = 0, 4, 5.
        For X = 1 To Length
            Temp(3 - X) = CByte(Mid$(Trim$(Str$(Number)), Length - X + 1, 1))
        Next X
        ' Subtracting 1 maps digits 1-9 to cases 0-8, so a zero hundreds digit matches no case and
        ' adds nothing.
        Select Case Temp(0) - 1
            Case 0 : Three = "يكصد"
            Case 1 : Three = "دويست"
            Case 2 : Three = "سيصد"
            Case 3 : Three = "چهارصد"
            Case 4 : Three = "پانصد"
            Case 5 : Three = "ششصد"
            Case 6 : Three = "هفتصد"
            Case 7 : Three = "هشتصد"
            Case 8 : Three = "نهصد"
        End Select
        ' A tens digit of 1 picks the teen word from the ones digit instead of a tens word. The
        ' ones block below is then skipped so that 15 is not spelled as ten and five.
        Select Case Temp(1) - 1
            Case 0
                Select Case Temp(2)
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
            Case 1 : Three = Three & " و بيست"
            Case 2 : Three = Three & " و سي"
            Case 3 : Three = Three & " و چهل"
            Case 4 : Three = Three & " و پنجاه"
            Case 5 : Three = Three & " و شصت"
            Case 6 : Three = Three & " و هفتاد"
            Case 7 : Three = Three & " و هشتاد"
            Case 8 : Three = Three & " و نود"
        End Select
        If Not Temp(1) = 1 Then
            Select Case Temp(2) - 1
                Case 0 : Three = Three & " و يك"
                Case 1 : Three = Three & " و دو"
                Case 2 : Three = Three & " و سه"
                Case 3 : Three = Three & " و چهار"
                Case 4 : Three = Three & " و پنج"
                Case 5 : Three = Three & " و شش"
                Case 6 : Three = Three & " و هفت"
                Case 7 : Three = Three & " و هشت"
                Case 8 : Three = Three & " و نه"
            End Select
        End If
        ' The " و " prefix is three characters long. Only numbers under 100 start with it, because
        ' three-digit numbers open with the bare hundreds word: 45 builds " و چهل و پنج", and Mid
        ' from position 4 leaves "چهل و پنج".
        Three = IIf(Length < 3, Mid(Three, 4, Len(Three) - 3), Three)
    End Function
    Private Sub print()
        ' A read-only grid is treated here as a registered document; only then is printing
        ' allowed.
        If Not DataGridView1.ReadOnly Then
            ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        Dim rpt As New entegal_b_a_m
        seting(rpt, "", "", "", "")

        If Not TextBox1.Text = "" Then
            ' The code text is inserted unquoted, as a number, into the Crystal Reports selection
            ' formula; with an empty code no filter is set here.
            rpt.RecordSelectionFormula = "{entegal_anbar_m.salmali}=" & codesalmali & " and {entegal_anbar_m.code}=" & TextBox1.Text
        End If
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()

    End Sub
    ''' <summary>
    ''' Runs Form_kardaks_kalaa1 for the current grid line. It resets that form with new1, gives it
    ''' the warehouse from TextBox6 and the line's cells 5 and 6 as c_g_k and c_m_k, clears its
    ''' TextBox13 and TextBox4, runs kardaks and copies t_m into TextBox21. new1 is then called
    ''' again to reset the form.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try
            Form_kardaks_kalaa1.new1()

            Form_kardaks_kalaa1.TextBox6.Text = Val(TextBox6.Text)
            Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            Form_kardaks_kalaa1.TextBox13.Text = ""
            Form_kardaks_kalaa1.TextBox4.Text = ""
            Form_kardaks_kalaa1.kardaks()
            TextBox21.Text = Form_kardaks_kalaa1.t_m
            Form_kardaks_kalaa1.new1()
            ' mojo receives the kardaks rows whose t_m is negative. Any exception in this method
            ' is swallowed, leaving TextBox21 and mojo as they were.
            mojo = objDbfunctions.FunQry("SELECT t_m FROM kardaks where t_m<0 ", ClsFunction.DataType.DataTable)
        Catch ex As Exception

        End Try
    End Function
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then

            ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' A line is inserted only when a code is present, the grid has rows and the document is
        ' not registered (grid not read-only).
        If Not Trim(TextBox1.Text) = "" And DataGridView1.Rows.Count > 0 Then
            If Not DataGridView1.ReadOnly Then
                If DataGridView1.Rows.Count > 0 Then
                    For i As Integer = DataGridView1.Rows.Count To DataGridView1.CurrentRow.Cells(0).Value Step -1
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update entegal_anbar_m set r=@r  where code=@code and salmali=@salmali and r=@r_old"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@r", i + 1)
                        cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd.Parameters.AddWithValue("@r_old", i)
                        cmd.ExecuteNonQuery()
                    Next
                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = Form_voroda.con
                    ' The new line takes the freed r and copies the date and both warehouse codes
                    ' from the header boxes. Its salmali comes from Form_main.TextBox5 rather than
                    ' codesalmali, so the two must hold the same value for it to share the key the
                    ' other commands use.
                    cmd1.CommandText = "insert into entegal_anbar_m(salmali,code,date,code_a1,code_a2,r)values(@salmali,@code,@date,@code_a1,@code_a2,@r)"
                    cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd1.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd1.Parameters.AddWithValue("@date", TextBox2.Text)
                    cmd1.Parameters.AddWithValue("@code_a1", TextBox6.Text)
                    cmd1.Parameters.AddWithValue("@code_a2", TextBox8.Text)
                    cmd1.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))

                    cmd1.ExecuteNonQuery()
                    db_show()
                End If
            Else
                ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
        End If
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then

            ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        If Not DataGridView1.ReadOnly Then

            If DataGridView1.Rows.Count > 0 Then
                ' The prompt names the current line's r from cell 0, which the delete and the
                ' renumbering below also use.
                If ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then
                    Dim da2 As New SqlDataAdapter
                    da2.SelectCommand = New SqlCommand
                    da2.SelectCommand.Connection = Form_voroda.con
                    Dim dtds As New DataSet
                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " delete from entegal_anbar_m where r=@r and code=@code and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@r", Convert.ToString(DataGridView1.CurrentRow.Cells(0).Value))
                    cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd.ExecuteNonQuery()
                    Dim ds2 As New DataSet
                    For i As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1 To DataGridView1.Rows.Count
                        Dim cmd1 As New SqlCommand
                        cmd1.Connection = Form_voroda.con
                        cmd1.CommandText = " update entegal_anbar_m set r=@r  where code=@code and salmali=@salmali and r=@r_old"
                        cmd1.CommandType = CommandType.Text
                        cmd1.Parameters.AddWithValue("@r", i - 1)
                        cmd1.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd1.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd1.Parameters.AddWithValue("@r_old", i)
                        cmd1.ExecuteNonQuery()
                    Next

                    ' sabt1 and db_show run only after renumbering, so the reloaded grid shows
                    ' contiguous r values.
                    sabt1()
                    db_show()
                End If
            End If
        Else
            ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    Private Sub TextBox21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        ' Commas are stripped first because Val stops at the first comma. The value is then
        ' reformatted with thousands separators, so 1234567 shows as 1,234,567, and the caret is
        ' moved to the end after the text is replaced.
        TextBox21.Text = Format(Val(Replace(TextBox21.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox21.SelectionStart = Len(TextBox21.Text)
    End Sub
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit

        ' mojode captures cell 4 of the current row before the edit begins, so the pre-edit value
        ' is still held when CellValueChanged fires.
        mojode = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
    End Sub


End Class
