' Form that deletes, registers, unregisters and prints the rows of table mojode_aval_dore selected
' by the code in TextBox1 and the current codesalmali, with every query going through the shared
' connection Form_voroda.con. Each write action first requires TextBox1 to match TextBox22, and
' TextBox10 carries the registration flag: del and sabt run only when it is 0, while b_sabt needs
' 1 or more. sabt and b_sabt both need Form_moro_asnad_a.b_hasab, flip the sabt column, call
' sabt1, del_k and db_show, and then set TextBox10 to match the new state. print spells the
' TextBox4 amount as Persian words with Adad and Three, writes that text into table mab and opens
' a Crystal report filtered to the current code. TextBox4 and TextBox5 regroup their digits with
' commas as the user types.
Imports System.Data.SqlClient

Partial Public Class Form_mojode_aval_dorea_r1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' print reads its ReadOnly state to tell whether the form is registered, and every cell edit
    ''' triggers sabt2.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Amount field that keeps up to two decimal places while being regrouped.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Whole-number amount that print spells out; the TextChanged handler keeps it comma-grouped,
    ''' so its length counts the separators.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Must be non-blank before sabt will register.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Registration flag read through Val: 0 means unregistered and 1 means registered, as set by
    ''' sabt and b_sabt.
    ''' </summary>
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Compared with TextBox1 before every write; a mismatch blocks the action.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton

#Region "variable"
    Dim con As SqlConnection
    ''' <summary>
    ''' Name shown in the blocking message when TextBox1 and TextBox22 disagree.
    ''' </summary>
    Dim namekarbar As String
#End Region

#Region "procedure"
    ''' <summary>
    ''' Deletes the unregistered form for the current code and fiscal year after confirming that it
    ''' exists and asking the user.
    ''' </summary>
    Private Sub del()
        ' Trimmed comparison, so surrounding spaces alone never block the action.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Val turns empty or non-numeric text into 0, so a blank flag counts as unregistered.
        If Val(TextBox10.Text) = 0 Then
            Dim adp As SqlDataAdapter
            Dim ds As DataSet
            adp = New SqlDataAdapter
            ds = New DataSet
            adp.SelectCommand = New SqlCommand
            adp.SelectCommand.Connection = Form_voroda.con
            adp.SelectCommand.CommandText = "SELECT * FROM  mojode_aval_dore  where code=@code and salmali=@salmali"
            adp.SelectCommand.CommandType = CommandType.Text
            adp.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            ' Fill opens and restores a closed connection by itself, but the ExecuteNonQuery below
            ' needs Form_voroda.con to be open already.
            adp.Fill(ds, "factor_kh1")

            ' The delete runs only when at least one matching row exists; otherwise the user is
            ' told the form is missing.
            If ds.Tables("factor_kh1").Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As SqlCommand
                    cmd = New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " delete from mojode_aval_dore where code=@code and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd.ExecuteNonQuery()
                    ' TextBox1 is cleared before ne() runs.
                    TextBox1.Text = ""

                    ne()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' Registers the form by setting sabt=1 on all rows of the code, after checking the lock, the
    ''' b_hasab gate, the flag and the required fields.
    ''' </summary>
    Private Sub sabt()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' When b_hasab is false the method ends without any message.
        If Form_moro_asnad_a.b_hasab Then
            If Val(TextBox10.Text) = 0 Then
                If TextBox1.Text <> "" And Trim(TextBox7.Text) <> "" And Trim(TextBox4.Text) <> "" Then


                    Dim adp As New Data.DataTable
                    ' Looks for incomplete rows, meaning mablag_k is zero or null or code_k is
                    ' empty or null. The code goes through Val, so non-numeric text becomes 0.
                    adp = objDbfunctions.FunQry(" select * from  mojode_aval_dore  where code=" & Val(TextBox1.Text) & " and (mablag_k=0 or mablag_k is null or code_k='' or code_k is null) and  salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                    If adp.Rows.Count > 0 Then
                        ' Incomplete rows get a different question whose text says those rows will
                        ' be removed; answering No stops the registration.
                        If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    Else
                        ' This test aborts on anything other than Yes; with YesNo buttons it
                        ' behaves the same as the No test above.
                        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then
                            Exit Sub
                        End If
                    End If


                    Dim cmd As SqlCommand
                    cmd = New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " update mojode_aval_dore set sabt=@sabt where code=@code and salmali=@salmali"
                    cmd.CommandType = CommandType.Text

                    cmd.Parameters.AddWithValue("@sabt", 1)
                    cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", codesalmali)


                    cmd.ExecuteNonQuery()
                    ' sabt1, del_k and db_show run only after the flag is written, so they see the
                    ' rows as registered.
                    sabt1()
                    del_k()
                    db_show()

                    ' Keeping the flag in step makes a second sabt call show the
                    ' already-registered message.
                    Me.TextBox10.Text = "1"
                Else
                    Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Else
                Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reverses registration by setting sabt=0, guarded by the same lock check and b_hasab gate as
    ''' sabt.
    ''' </summary>
    Private Sub b_sabt()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab Then
            ' Val gives 0 for blank text, so blank, 0 and negative flags all stop here with an
            ' error.
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Val(TextBox10.Text) <> 0 And Val(TextBox10.Text) <> -1 Then
                If TextBox1.Text <> "" Then

                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        ' del_k and db_show run before the flag is reset, and db_show runs again
                        ' afterwards to show the unregistered state.
                        del_k()
                        db_show()
                        Dim cmd As SqlCommand
                        cmd = New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update mojode_aval_dore set sabt=@sabt where code=@code and salmali=@salmali"
                        cmd.CommandType = CommandType.Text

                        cmd.Parameters.AddWithValue("@sabt", 0)
                        cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)


                        cmd.ExecuteNonQuery()

                        sabt1()
                        Me.TextBox10.Text = "0"
                        ' The shared filter string is cleared before the reload at the next
                        ' db_show call.
                        Form_filter_Mojodiavaldorea.s = ""
                        db_show()
                        ToolStripButton3.Enabled = False
                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        End If
    End Sub
    'برای  تبدیل شماره به حروف تا 999 تريليون
    Function Adad(ByVal Number As Double) As String
        ' Spells a number of up to fifteen digits in Persian words by splitting it into groups of
        ' three digits.
        Dim N As Byte, Doted As Boolean, HNumber() As Double, Stg As String
        Dim Len_Renamed As Byte, Sal As Byte
        ' Zero returns its own word at once, because every group below would be 0 and the text
        ' would be empty.
        If Number = 0 Then
            Adad = "صفر"
            Exit Function
        End If
        ReDim HNumber(4)
        Stg = Trim(Str(Number))
        Len_Renamed = Len(Stg)
        ' Numbers longer than fifteen characters return a fixed message instead of words.
        If Len_Renamed > 15 Then
            Adad = "بسيار بزرگ"
            Exit Function
        End If
        ' Left padding to exactly fifteen characters gives every group a fixed position.
        For N = 1 To 15 - Len_Renamed
            Stg = "0" & Stg
        Next N
        ' The group count is the length divided by 3 and rounded up, capped at 4. Example: length
        ' 7 gives Int(7/3+0.99)=3.
        For N = 1 To Math.Min(4, Int(Len_Renamed / 3 + 0.99))
            ' Group N is read from position 3*(4-N)+1 into HNumber(5-N), so only positions 1–12
            ' are read. Example: 1234000 pads to 000000001234000, positions 10–12 give 234 in
            ' HNumber(4) (thousands), positions 7–9 give 1 in HNumber(3) (millions), and positions
            ' 13–15 are never spelled here.
            HNumber(4 - N + 1) = Val(Mid(Stg, 3 * (4 - N) + 1, 3))
        Next N
        Doted = False
        Stg = ""
        For N = 0 To 4
            If HNumber(N) <> 0 Then
                Select Case N
                    Case 1
                        Stg += Three(HNumber(N)) & " تريليون"
                        Doted = True
                    Case 2
                        ' Doted records whether a larger group was already written, so the joining
                        ' word is placed only between non-zero groups.
                        Stg += IIf(Doted, " و ", "") & Three(HNumber(N)) & " ميليارد"
                        Doted = True
                    Case 3
                        Stg += IIf(Doted, " و ", "") & Three(HNumber(N)) & " ميليون"
                        Doted = True
                    Case 4
                        Stg += IIf(Doted, " و ", "") & Three(HNumber(N)) & " هزار"
                        Doted = True
                    Case 5
                        Stg += IIf(Doted, " و ", "") & Three(HNumber(N))
                End Select
            End If
        Next N
        Adad = Stg
    End Function

    'برای  تبدیل شماره به حروف تا 999
    Function Three(ByVal Number As Integer) As String
        Dim Stg As String = ""
        Dim T3N(2) As Byte, Len_Renamed As Long, N As Long
        ' Digit count from Str, which Trim strips of the leading sign space.
        Len_Renamed = Len(Trim(Str(Number)))
        If Number = 0 Then Return ""
        If Number = 100 Then Return "يكصد"
        If Len_Renamed = 2 Then T3N(0) = 0
        If Len_Renamed = 1 Then T3N(0) = 0 : T3N(1) = 0
        ' Digits are placed from the right, so the units digit always ends in T3N(2). Example: 45
        ' gives T3N(2)=5 and T3N(1)=4, with T3N(0)=0 set above.
        For N = 1 To Len_Renamed
            T3N(2 - N + 1) = Mid(Trim(Str(Number)), Len_Renamed - N + 1, 1)
        Next N
        Select Case T3N(0)
            Case 1 : Stg = "يكصد"
            Case 2 : Stg = "دويست"
            Case 3 : Stg = "سيصد"
            Case 4 : Stg = "چهارصد"
            Case 5 : Stg = "پانصد"
            Case 6 : Stg = "ششصد"
            Case 7 : Stg = "هفتصد"
            Case 8 : Stg = "هشتصد"
            Case 9 : Stg = "نهصد"
        End Select
        ' A tens digit of 1 selects one of the teen words from the units digit; the units word is
        ' then skipped by the check at 242.
        Select Case T3N(1)
            Case 1 : Select Case T3N(2)
                    Case 0 : Stg += " و ده"
                    Case 1 : Stg += " و يازده"
                    Case 2 : Stg += " و دوازده"
                    Case 3 : Stg += " و سيزده"
                    Case 4 : Stg += " و چهارده"
                    Case 5 : Stg += " و پانزده"
                    Case 6 : Stg += " و شانزده"
                    Case 7 : Stg += " و هفده"
                    Case 8 : Stg += " و هجده"
                    Case 9 : Stg += " و نوزده"
                End Select
            Case 2 : Stg += " و بيست"
            Case 3 : Stg += " و سي"
            Case 4 : Stg += " و چهل"
            Case 5 : Stg += " و پنجاه"
            Case 6 : Stg += " و شصت"
            Case 7 : Stg += " و هفتاد"
            Case 8 : Stg += " و هشتاد"
            Case 9 : Stg += " و نود"
        End Select
        If T3N(1) <> 1 Then
            Select Case T3N(2)
                Case 1 : Stg += " و يك"
                Case 2 : Stg += " و دو"
                Case 3 : Stg += " و سه"
                Case 4 : Stg += " و چهار"
                Case 5 : Stg += " و پنج"
                Case 6 : Stg += " و شش"
                Case 7 : Stg += " و هفت"
                Case 8 : Stg += " و هشت"
                Case 9 : Stg += " و نه"
            End Select
        End If
        ' Every tens or units word is prefixed with a three-character joiner. Without a hundreds
        ' word that leading joiner is cut off: 45 becomes the forty word, the joiner and the five
        ' word.
        Return IIf(Len_Renamed < 3, Mid(Stg, 4, Len(Stg) - 3), Stg)
    End Function

#End Region
#Region "table"
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

#End Region
#Region "forme"

#Region "textbox_Enter"
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        ' Text ending in a point, or with a zero after a point, is left unformatted so the user
        ' can keep typing decimals.
        If TextBox5.Text.EndsWith(".") OrElse TextBox5.Text Like "*.*0" Then Exit Sub
        ' Commas are removed, the value is read with Val and regrouped with up to two decimals;
        ' for example, 12345 becomes 12,345.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Moves the caret to the end, because replacing Text would otherwise put it at the start.
        TextBox5.SelectionStart = Len(TextBox5.Text)
        ' A zero value shows as an empty box instead of 0.
        If TextBox5.Text = "0" Then
            TextBox5.Clear()
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Same regrouping as TextBox5 but with no decimals, so any fraction is rounded away.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        If TextBox4.Text = "0" Then
            TextBox4.Clear()
        End If
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        sabt2()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
#End Region
#Region "print"
    ''' <summary>
    ''' Print is refused while the grid is editable. Otherwise the spelled amount is stored in mab
    ''' and the report is shown.
    ''' </summary>
    Private Sub print()
        If DataGridView1.ReadOnly = False Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            ' The length includes commas, so a 15-character limit covers amounts up to
            ' 999,999,999,999.
            If Len(Trim(TextBox4.Text)) < 16 Then

                Dim str13 As String
                If Len(Trim(TextBox4.Text)) > 3 Then
                    ' The last three characters are always digits, for example 500 from 1,234,500.
                    ' When they spell to nothing, no joiner or hundreds part is added.
                    If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                        ' Everything before the last three characters, with 000 appended, goes to
                        ' Adad, which spells thousands and above and ignores the last group.
                        str13 =
    Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) &
    "000") & " ریال"
                    Else

                        str13 =
    Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") &
    " و " & Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) &
    " ریال"
                    End If

                Else
                    ' Amounts of three characters or fewer have no comma and are spelled by Three
                    ' alone.
                    str13 = Three(Trim(Val(TextBox4.Text))) & " ریال"
                End If



                Dim cmd2 As New SqlCommand
                cmd2.Connection = Form_voroda.con
                ' This update has no WHERE clause, so every row of mab receives the text.
                cmd2.CommandText = " update mab set mab=@mab "
                cmd2.CommandType = CommandType.Text

                cmd2.Parameters.AddWithValue("@mab", str13)



                cmd2.ExecuteNonQuery()

            Else

                Dim cmd2 As New SqlCommand
                cmd2.Connection = Form_voroda.con
                cmd2.CommandText = " update mab set mab=@mab "
                cmd2.CommandType = CommandType.Text

                ' Amounts too long to spell leave mab empty instead of holding a stale value.
                cmd2.Parameters.AddWithValue("@mab", "")



                cmd2.ExecuteNonQuery()
            End If
            Dim objreport As New mojode_a_d


            rep_set.seting(objreport, "", "", "", "")

            objreport.SetParameterValue("TadadAshar", TadadAshar)
            objreport.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
            ''cristal''''''''''
            If TextBox1.Text <> "" Then
                ' With a code present, the report is limited to that code in the current fiscal
                ' year; otherwise it is not filtered by code.
                objreport.RecordSelectionFormula = "{mojode_aval_dore.salmali}=" & codesalmali & " and {mojode_aval_dore.code}=" & TextBox1.Text
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = objreport
            ' Shown modally, so print returns only after the viewer closes.
            Form_gozaresh.ShowDialog()
        End If

    End Sub

#End Region
End Class
