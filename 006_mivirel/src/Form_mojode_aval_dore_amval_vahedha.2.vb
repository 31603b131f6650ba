' Registers, unregisters, prints and edits the opening-period balance rows in
' mojode_aval_dore_amval_vahedha for one document code, held in TextBox1. sabt and b_sabt set the
' sabt flag on every row of that code. They keep TextBox10 in step (1 registered, 0 not) and call
' sabt1, del_k and db_show around the update. print turns the amount in TextBox4 into Persian
' words with Adad and Three, writes them to the mab table and opens a Crystal report. The menu
' handler inserts a row by renumbering r. sabt, b_sabt and the insert need TextBox1 to equal
' TextBox22, and all SQL runs on Form_voroda.con.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Partial Public Class Form_mojode_aval_dore_amval_vahedha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sabt refuses to register while this box is blank after trimming.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Supplies the date column of rows inserted by ToolStripMenuItem1_Click.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Holds the Shamsi date that sabt checks through ShamsiToMiladi and then writes to DateTahvil.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Registers the current code: passes the lock, date and b_sabt checks, then requires TextBox10
    ''' to be 0 and TextBox1, TextBox7 and TextBox4 to be filled before it asks for confirmation and
    ''' sets sabt=1.
    ''' </summary>
    Private Sub sabt()
        ' When TextBox1 and TextBox22 differ, the code is reported as opened by namekarbar and
        ' nothing is written.
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' A date that ShamsiToMiladi cannot turn into a valid date is cleared so that the user
            ' must re-enter it.
            If Not IsDate(ShamsiToMiladi(TextBox3.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Text = ""
                Exit Sub
            End If
            ' When b_hasab is not True, the method ends without any message.
            If Form_moro_asnad_a.b_hasab = True Then
                If Val(TextBox10.Text) = 0 Then
                    If TextBox1.Text <> "" And Trim(TextBox7.Text) <> "" And Trim(TextBox4.Text) <> "" Then
                        Dim dattable As New DataTable
                        Dim dt1 As New DataTable
                        ' If any sabt_asnad row has ShAmval='1', rows with sh_amval=0 also count
                        ' as incomplete in the query below.
                        dt1 = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)
                        If dt1.Rows.Count > 0 Then
                            ' shartsalmalideh is pasted straight in front of "code=", so it must
                            ' be empty or end with a conjunction for this SQL to parse; the same
                            ' holds for every query in this file that uses it.
                            dattable = objDbfunctions.FunQry(" select * from  mojode_aval_dore_amval_vahedha  where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "  and (sh_amval=0 or  mablag_k=0 or mablag_k is null or code_k='' or code_k is null) ", ClsFunction.DataType.DataTable)
                        Else
                            dattable = objDbfunctions.FunQry(" select * from  mojode_aval_dore_amval_vahedha  where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "  and (mablag_k=0 or mablag_k is null or code_k='' or code_k is null) ", ClsFunction.DataType.DataTable)
                        End If
                        ' If incomplete rows exist, the user gets a warning that such rows are
                        ' dropped on registration and can still cancel. Otherwise a plain yes/no
                        ' confirmation is shown.
                        If dattable.Rows.Count > 0 Then
                            If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                                Exit Sub
                            End If
                        Else
                            If Not Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then Exit Sub
                        End If


                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        ' Updates all rows of the code at once, stamping the same delivery date on
                        ' each.
                        cmd.CommandText = " update mojode_aval_dore_amval_vahedha set sabt=@sabt,DateTahvil=@DateTahvil where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "   "
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@sabt", 1)
                        cmd.Parameters.AddWithValue("@DateTahvil", TextBox3.Text)
                        cmd.ExecuteNonQuery()
                        ' sabt1, del_k and db_show run only after the flag is written. TextBox10
                        ' is set to 1 last, so a later sabt call reports the form as already
                        ' registered.
                        sabt1()
                        del_k()
                        Form_filter_MojodiavaldoreAmvalVahed.s = ""
                        ToolStripButton3.Enabled = False
                        db_show()
                        TextBox10.Text = "1"
                    Else
                        Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                Else
                    Pmsgbox.ShowMessage(1, " فرم شماره " + TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reverses sabt after a confirmation. The order is del_k and db_show, then sabt=0 on all rows
    ''' of the code, then sabt1, resetting TextBox10 to 0 and refreshing again.
    ''' </summary>
    Private Sub b_sabt()
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab = True Then
            ' Values below 1 in TextBox10 mean the code was never registered. Every value that
            ' passes this test also passes the next check.
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Not Val(TextBox10.Text) = 0 And Not Val(TextBox10.Text) = -1 Then
                If Not TextBox1.Text = "" Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        del_k()
                        db_show()
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update mojode_aval_dore_amval_vahedha set sabt=@sabt where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "   "
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@sabt", 0)
                        cmd.ExecuteNonQuery()
                        ' TextBox10 goes back to 0 so that sabt will accept the code again.
                        sabt1()
                        TextBox10.Text = "0"
                        Form_filter_MojodiavaldoreAmvalVahed.s = ""
                        ToolStripButton3.Enabled = False
                        db_show()
                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' SaveToolStripButton triggers registration; the handler name does not match the control it
    ''' handles.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    ''' <summary>
    ''' ToolStripButton1 triggers the reverse of registration.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Builds Persian words for the groups from thousands up to trillions. The number is padded to
    ''' 15 digits and cut into three-digit groups, and the lowest group is never read into Mtrow.
    ''' For 1234567 the padded text is 000000001234567: Mtrow(4)=234 (thousands) and Mtrow(3)=1
    ''' (millions), giving one million and 234 thousand, while 567 is dropped. print therefore
    ''' passes the amount with its last three digits set to 000 and appends those digits itself.
    ''' </summary>
    Function Adad(ByVal Number As Double) As String
        If Number = 0 Then
            Adad = "صفر"
            Exit Function
        End If
        Dim LenNum As Byte, Cnt As Byte, EndStr As Byte
        Dim Mtrow(4) As Double, StrNum As String, Retval As String
        Dim NegAdad As Boolean
        StrNum = Trim(Str(Number))
        LenNum = Len(StrNum)
        ' More than 15 characters after Str returns a fixed "very large" text instead of words.
        If LenNum > 15 Then
            Adad = "بسيار بزرگ"
            Exit Function
        End If
        EndStr = 15 - LenNum
        For Cnt = 1 To EndStr
            StrNum = "0" & StrNum
        Next
        ' Int(LenNum/3+0.99) is the group count rounded up, e.g. 7 digits give 3, and it is capped
        ' at 4 groups.
        For Cnt = (1) To (Math.Min(4, Int(LenNum / 3 + 0.99)))
            Mtrow(4 - Cnt + 1) = Val(Mid(StrNum, 3 * (4 - Cnt) + 1, 3))
        Next
        ' NegAdad only records that a group has already been written, so " و " is inserted between
        ' groups but never before the first one.
        NegAdad = False
        StrNum = ""
        For Cnt = 0 To 4
            If Mtrow(Cnt) <> 0 Then
                Select Case Cnt
                    Case 1 : StrNum = StrNum & Three(Mtrow(Cnt)) & " تريليون"
                        NegAdad = True
                    Case 2
                        StrNum = StrNum & IIf(NegAdad, " و ", "") & Three(Mtrow(Cnt)) & " ميليارد"
                        NegAdad = True
                    Case 3
                        StrNum = StrNum & IIf(NegAdad, " و ", "") & Three(Mtrow(Cnt)) & " ميليون"
                        NegAdad = True
                    Case 4
                        StrNum = StrNum & IIf(NegAdad, " و ", "") & Three(Mtrow(Cnt)) & " هزار"
                        NegAdad = True
                    Case 5
                        StrNum = StrNum & IIf(NegAdad, " و ", "") & Three(Mtrow(Cnt))
                End Select
            End If
        Next
        Adad = StrNum
    End Function
    ''' <summary>
    ''' Spells 0–999 in Persian. Arow(0), Arow(1) and Arow(2) take the hundreds, tens and units
    ''' digits, filled from the right end of the number. 0 gives an empty string, which print uses
    ''' to detect a 000 tail.
    ''' </summary>
    Function Three(ByVal Number As Integer) As String
        Dim StrNum As String = "", Arow(2) As Byte, LenNum As Long, Cnt As Long
        LenNum = Len(Trim(Str(Number)))
        ' Exactly 100 is answered directly.
        If Number = 0 Then Three = "" : Exit Function
        If Number = 100 Then Three = "يكصد" : Exit Function
        If LenNum = 2 Then Arow(0) = 0
        If LenNum = 1 Then Arow(0) = 0 : Arow(1) = 0
        For Cnt = (1) To (LenNum)
            Arow(2 - Cnt + 1) = Mid(Trim(Str(Number)), LenNum - Cnt + 1, 1)
        Next

        Select Case Arow(0)
            Case 1 : StrNum = "يكصد"
            Case 2 : StrNum = "دويست"
            Case 3 : StrNum = "سيصد"
            Case 4 : StrNum = "چهارصد"
            Case 5 : StrNum = "پانصد"
            Case 6 : StrNum = "ششصد"
            Case 7 : StrNum = "هفتصد"
            Case 8 : StrNum = "هشتصد"
            Case 9 : StrNum = "نهصد"
        End Select

        Select Case Arow(1)
            ' A tens digit of 1 picks a single teen word and suppresses the separate units word
            ' below.
            Case 1
                Select Case Arow(2)
                    Case 0 : StrNum = StrNum & " و ده"
                    Case 1 : StrNum = StrNum & " و يازده"
                    Case 2 : StrNum = StrNum & " و دوازده"
                    Case 3 : StrNum = StrNum & " و سيزده"
                    Case 4 : StrNum = StrNum & " و چهارده"
                    Case 5 : StrNum = StrNum & " و پانزده"
                    Case 6 : StrNum = StrNum & " و شانزده"
                    Case 7 : StrNum = StrNum & " و هفده"
                    Case 8 : StrNum = StrNum & " و هجده"
                    Case 9 : StrNum = StrNum & " و نوزده"
                End Select
            Case 2 : StrNum = StrNum & " و بيست"
            Case 3 : StrNum = StrNum & " و سي"
            Case 4 : StrNum = StrNum & " و چهل"
            Case 5 : StrNum = StrNum & " و پنجاه"
            Case 6 : StrNum = StrNum & " و شصت"
            Case 7 : StrNum = StrNum & " و هفتاد"
            Case 8 : StrNum = StrNum & " و هشتاد"
            Case 9 : StrNum = StrNum & " و نود"
        End Select

        If Arow(1) <> 1 Then
            Select Case Arow(2)
                Case 1 : StrNum = StrNum & " و يك"
                Case 2 : StrNum = StrNum & " و دو"
                Case 3 : StrNum = StrNum & " و سه"
                Case 4 : StrNum = StrNum & " و چهار"
                Case 5 : StrNum = StrNum & " و پنج"
                Case 6 : StrNum = StrNum & " و شش"
                Case 7 : StrNum = StrNum & " و هفت"
                Case 8 : StrNum = StrNum & " و هشت"
                Case 9 : StrNum = StrNum & " و نه"
            End Select
        End If

        ' Every tens and units word is prefixed with " و ", and for one- or two-digit numbers no
        ' hundreds word precedes it, so the first three characters are cut off. For 45, " و چهل و
        ' پنج" becomes "چهل و پنج".
        StrNum = IIf(LenNum < 3, Mid(StrNum, 4, Len(StrNum) - 3), StrNum)
        Three = StrNum
    End Function

    ''' <summary>
    ''' Works only when the grid is read-only, which the message treats as registered. It writes the
    ''' amount in words to the mab table, then opens the report filtered to this code.
    ''' </summary>
    Private Sub print()
        If DataGridView1.ReadOnly = False Then
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            Dim mab As String
            ' Amounts of 16 or more characters store an empty string. Longer than 3 characters,
            ' e.g. 1250000: the last three digits 000 give an empty Three, so only Adad(1250000)
            ' plus the rial suffix is stored.
            If Len(Trim(TextBox4.Text)) < 16 Then
                If Len(Trim(TextBox4.Text)) > 3 Then
                    If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                        mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " ریال"
                    Else
                        mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) & " ریال"
                    End If
                Else
                    mab = Three(Trim(Val(TextBox4.Text))) & " ریال"
                End If
                ' The update has no WHERE clause, so every row of mab receives the same text.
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
            Dim rep As New mojode_a_d_amval_vahedha
            rep_set.seting(rep, "", "", "", "")
            Dim s1, s11 As String
            s1 = ""
            ' A non-empty t10 on the filter form narrows the report to that code_m_t as well.
            If Not Form_filter_MojodiavaldoreAmvalVahed.t10.Text.Trim = "" Then
                s1 = " and {mojode_aval_dore_amval_vahedha_show.code_m_t}=" & Form_filter_MojodiavaldoreAmvalVahed.t10.Text.Trim & "  "
            End If
            rep.SetParameterValue("TadadAshar", TadadAshar)
            rep.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
            s11 = ""
            Dim dt As New DataTable
            ' Collects every sal_mali code that shares Classfrm.code_dy and ORs them, so the
            ' report covers all those financial years and not only the current one.
            dt = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Classfrm.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    If i = 0 Then
                        s11 = " {mojode_aval_dore_amval_vahedha_show.salmali}=" & Val(dt.Rows(i)(0).ToString) & "  "
                    Else
                        s11 &= " or  {mojode_aval_dore_amval_vahedha_show.salmali}=" & Val(dt.Rows(i)(0).ToString) & "  "
                    End If
                Next
                s11 = " and (" & s11 & " )"

            End If
            ' With TextBox1 empty, no selection formula is set and the report keeps its default
            ' record selection.
            If Not TextBox1.Text = "" Then
                rep.RecordSelectionFormula = "{mojode_aval_dore_amval_vahedha_show.code}=" & TextBox1.Text & s1 & s11
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Inserts a blank row at the position of the selected grid row, while the code is not
    ''' registered and not held by another user.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            ' Commits any pending cell edit before reading CurrentRow; a failure here is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If Not DataGridView1.ReadOnly Then
            If DataGridView1.Rows.Count > 0 Then
                Try
                    ' A missing current row raises an exception, and the catch treats that the
                    ' same as no row being selected.
                    If DataGridView1.CurrentRow.Selected = False Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                Dim ra As Integer
                ' Walks from the highest row number down to the selected row's number, adding one
                ' to each r. Going downward means no number is taken before its old owner has
                ' moved. With rows 1–5 and row 3 selected: 5→6, 4→5, 3→4, which frees 3 for the
                ' insert.
                For i As Integer = DataGridView1.Rows.Count To DataGridView1.CurrentRow.Cells(0).Value Step -1
                    ra = i
                    Dim cm2 As New SqlCommand
                    cm2.Connection = Form_voroda.con
                    cm2.CommandText = " update mojode_aval_dore_amval_vahedha set r=@r  where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "    and r='" & ra.ToString() & "'"
                    cm2.CommandType = CommandType.Text
                    cm2.Parameters.AddWithValue("@r", ra + 1)
                    cm2.ExecuteNonQuery()
                Next
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                ' The new row takes the freed r value, tadad 1 and the year from
                ' Form_main.TextBox5. db_show then reloads the grid.
                cmd.CommandText = "insert into mojode_aval_dore_amval_vahedha(salmali,code,date,code_a,r,tadad)values(@salmali,@code,@date,@code_a,@r,@tadad)"
                cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                cmd.Parameters.AddWithValue("@date", TextBox2.Text)
                cmd.Parameters.AddWithValue("@code_a", TextBox6.Text)
                cmd.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                cmd.Parameters.AddWithValue("@tadad", 1)
                cmd.ExecuteNonQuery()
                db_show()
            End If

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
End Class
