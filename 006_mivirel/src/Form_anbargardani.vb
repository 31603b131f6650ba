' Edits one record of the table named in namedatabase, keyed by the code in TextBox1 and the year
' codesalmali, and moves it between an editable draft (TextBox10 = 0) and a registered state
' (TextBox10 = 1). The delete, register and unregister routines are wired to toolstrip buttons.
' Each first refuses to run when the trimmed TextBox1 differs from TextBox22, then reads or writes
' through the shared Form_voroda.con connection. Registering sets sabt=1 and calls sabt1, del_k
' and db_show, while unregistering calls del_k and db_show before resetting the flag. Adad and
' Three spell an amount in Persian words, which print stores in the mab table before opening a
' report in Form_gozaresh.
Imports System.Data.SqlClient
Partial Public Class Form_anbargardani
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    ''' <summary>
    ''' Concatenated into every SQL statement as the table name, and compared in print to pick the
    ''' report class, so it must hold a plain table name before any button is used.
    ''' </summary>
    Public namedatabase As String
    ''' <summary>
    ''' Only appears in the message shown when TextBox1 and TextBox22 disagree.
    ''' </summary>
    Dim namekarbar As String
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Record state: 0 is a draft that may be deleted or registered, and 1 or more is registered
    ''' and may be unregistered; Val of empty text is 0, so a blank box counts as a draft.
    ''' </summary>
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    Private Sub del()
        ' Any difference between the trimmed code and TextBox22 blocks the delete; the message
        ' reports the code as opened by user namekarbar.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextBox10.Text) = 0 Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' The existence check runs first so that a missing form gets its own message rather
            ' than a delete that silently matches zero rows.
            da.SelectCommand.CommandText = "SELECT * FROM   " & namedatabase & "   where code=@code and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            ' A Nothing year is sent as an empty string, so the parameter always carries a value.
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.Fill(ds, "factor_kh1")
            If ds.Tables("factor_kh1").Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " delete from  " & namedatabase & "  where code=@code and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cmd.ExecuteNonQuery()
                    ' The code box is cleared before ne() is called.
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

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Commas are stripped so Val reads the whole number, which Val ends at the first character
        ' it cannot parse; for example, typing 12345 becomes 12,345. The caret is moved to the end
        ' because replacing Text resets it.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If TextBox5.Text = "0" Then TextBox5.Clear()
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox3.Text = Format(Val(Replace(TextBox3.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox3.SelectionStart = Len(TextBox3.Text)
        If TextBox3.Text = "0" Then TextBox3.Clear()
    End Sub


    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' The integer pattern has no decimal places, so a fraction is rounded away: 1234.6 shows
        ' as 1,235.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        If TextBox4.Text = "0" Then TextBox4.Clear()
    End Sub

    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' Every change to a grid cell value calls sabt2 at once, including changes made from code.
        sabt2()
    End Sub

    Private Sub sabt()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' When b_hasab returns False, nothing happens and no message is shown here.
        If Form_moro_asnad_a.b_hasab() = True Then

            If Val(TextBox10.Text) = 0 Then
                ' TextBox1 is tested untrimmed, while TextBox7 and TextBox4 are trimmed, so a code
                ' of spaces passes this check.
                If TextBox1.Text <> "" And Trim(TextBox7.Text) <> "" And Trim(TextBox4.Text) <> "" Then

                    Dim dt As New DataTable
                    ' Counts this form's rows whose code_k is empty or null. The code goes through
                    ' Val so it is numeric, and quotes in the year are doubled because the text is
                    ' concatenated.
                    dt = objDbfunctions.FunQry(" select * from   " & namedatabase & "   where code=" & Val(TextBox1.Text) & " and ( code_k='' or code_k is null) and  salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    ' If such rows exist, the user is warned that incomplete rows will be removed
                    ' and may answer No; otherwise a plain confirmation is shown. Either way,
                    ' cancelling leaves the database untouched.
                    If dt.Rows.Count > 0 Then
                        If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

                    ElseIf Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then
                        Exit Sub
                    End If

                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    ' The flag is set before sabt1, del_k and db_show run. TextBox10 becomes 1
                    ' only after all of them return, so an exception leaves the form still showing
                    ' a draft.
                    cmd.CommandText = " update  " & namedatabase & "  set sabt=@sabt where code=@code and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@sabt", 1)
                    cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cmd.ExecuteNonQuery()
                    sabt1()
                    del_k()
                    db_show()
                    TextBox10.Text = "1"

                Else
                    Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            Else
                Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    Private Sub b_sabt()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab() = True Then
            ' Unregistering needs a registered form, so values below 1, including a blank box,
            ' stop here with an error.
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Val(TextBox10.Text) <> 0 And Val(TextBox10.Text) <> -1 Then
                If TextBox1.Text <> "" Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        ' del_k and db_show run while the row is still flagged sabt=1. After the
                        ' reset, sabt1 runs, the filter string on Form_filter_Mojodiavaldorea is
                        ' cleared, and db_show reloads the grid under the cleared filter.
                        del_k()
                        db_show()
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update  " & namedatabase & "  set sabt=@sabt where code=@code and salmali=@salmali"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@sabt", 0)
                        cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd.ExecuteNonQuery()
                        sabt1()
                        TextBox10.Text = "0"
                        Form_filter_Mojodiavaldorea.s = ""
                        db_show()
                        ' ToolStripButton3 stays disabled after a form returns to draft.
                        ToolStripButton3.Enabled = False
                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    Function Adad(ByVal Number As Double) As String
        ' Zero gets its own word, because the group loop below would otherwise return an empty
        ' string.
        If Number = 0 Then Adad = "صفر" : Exit Function
        Dim I As Byte, D(4) As Double, B As Boolean
        ' Str puts a leading space before a positive number; trimming it leaves Length as the
        ' digit count of a whole positive value, and more than 15 digits is rejected.
        Dim StrNumber As String = Trim(Str(Number))
        Dim Length As Byte = Len(StrNumber)
        If Length > 15 Then Adad = "بسيار بزرگ" : Exit Function

        ' Left-padding to 15 digits gives five fixed groups of three: trillions, billions,
        ' millions, thousands and units.
        For I = 1 To (15 - Length)
            StrNumber = "0" & StrNumber
        Next
        ' Reads the groups from trillions down to thousands into D(1)..D(4); the last three digits
        ' are not converted here, which is why print passes a value ending in 000 and adds Three
        ' for the rest. Example: 1234000 pads to 000000001234000 and Length 7 gives 3 groups, so
        ' D(4)=234 and D(3)=1, with D(2)=0 for the all-zero billions group.
        For I = 1 To Math.Min(4, Int(Length / 3 + 0.99))
            D((4 - I) + 1) = Val(Mid(StrNumber, (3 * (4 - I)) + 1, 3))
        Next
        B = False
        StrNumber = ""
        ' B records that a group has been written, so " و " goes only between groups. The example
        ' above yields Three(1) million followed by " و " Three(234) thousand.
        For I = 0 To 4
            If D(I) <> 0 Then
                Select Case I
                    Case 1 : StrNumber &= Three(CInt(D(I))) & " تريليون" : B = True
                    Case 2 : StrNumber &= IIf(B, " و ", "") & Three(CInt(D(I))) & " ميليارد" : B = True
                    Case 3 : StrNumber &= IIf(B, " و ", "") & Three(CInt(D(I))) & " ميليون" : B = True
                    Case 4 : StrNumber &= IIf(B, " و ", "") & Three(CInt(D(I))) & " هزار" : B = True
                    Case 5 : StrNumber &= IIf(B, " و ", "") & Three(CInt(D(I)))
                End Select
            End If
        Next
        Adad = StrNumber
    End Function
    ''' <summary>
    ''' Spells 0 to 999 in words, where 0 gives an empty string. The digit loop writes into
    ''' A(0)..A(2) by position, so callers pass at most one three-digit group.
    ''' </summary>
    Function Three(ByVal Number As Integer) As String
        Dim W As String = ""
        Dim A(2) As Byte
        Dim I, Length As Long
        Length = Len(Trim(Str(Number)))
        If Number = 0 Then Return ""
        If Number = 100 Then Return "يكصد"
        If Length = 2 Then A(0) = 0
        If Length = 1 Then A(0) = 0 : A(1) = 0
        ' Fills digits from the right: the last digit goes to A(2), the tens to A(1) and the
        ' hundreds to A(0). Shorter numbers leave the upper slots at 0.
        For I = 1 To Length
            A(2 - I + 1) = Mid(Trim(Str(Number)), Length - I + 1, 1)
        Next
        Select Case A(0)
            Case 1 : W = "يكصد"
            Case 2 : W = "دويست"
            Case 3 : W = "سيصد"
            Case 4 : W = "چهارصد"
            Case 5 : W = "پانصد"
            Case 6 : W = "ششصد"
            Case 7 : W = "هفتصد"
            Case 8 : W = "هشتصد"
            Case 9 : W = "نهصد"
        End Select
        Select Case A(1)
            ' A tens digit of 1 picks a single teen word, and the units block below is skipped for
            ' it, so 15 is one word rather than ten and five.
            Case 1
                Select Case A(2)
                    Case 0 : W &= " و ده"
                    Case 1 : W &= " و يازده"
                    Case 2 : W &= " و دوازده"
                    Case 3 : W &= " و سيزده"
                    Case 4 : W &= " و چهارده"
                    Case 5 : W &= " و پانزده"
                    Case 6 : W &= " و شانزده"
                    Case 7 : W &= " و هفده"
                    Case 8 : W &= " و هجده"
                    Case 9 : W &= " و نوزده"
                End Select
            Case 2 : W &= " و بيست"
            Case 3 : W &= " و سي"
            Case 4 : W &= " و چهل"
            Case 5 : W &= " و پنجاه"
            Case 6 : W &= " و شصت"
            Case 7 : W &= " و هفتاد"
            Case 8 : W &= " و هشتاد"
            Case 9 : W &= " و نود"
        End Select
        If A(1) <> 1 Then
            Select Case A(2)
                Case 1 : W &= " و يك"
                Case 2 : W &= " و دو"
                Case 3 : W &= " و سه"
                Case 4 : W &= " و چهار"
                Case 5 : W &= " و پنج"
                Case 6 : W &= " و شش"
                Case 7 : W &= " و هفت"
                Case 8 : W &= " و هشت"
                Case 9 : W &= " و نه"
            End Select
        End If
        ' Every part after the hundreds starts with " و ", three characters. With no hundreds
        ' digit these are cut off, so 45 becomes چهل و پنج; 305 keeps سيصد و پنج.
        W = IIf(Length < 3, Mid(W, 4, Len(W) - 3), W)
        Return W
    End Function
    Private Sub print()
        ' An editable grid is taken to mean the form is not registered, and printing is refused.
        If DataGridView1.ReadOnly = False Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim str_mab As String
        ' Text of 16 or more characters stores an empty amount. Longer text is split: everything
        ' but the last three characters, with 000 appended, goes to Adad, and the last three go to
        ' Three. They are joined with " و " unless that tail spells as empty.
        If Len(Trim(TextBox4.Text)) < 16 Then
            If Len(Trim(TextBox4.Text)) > 3 Then
                If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                    str_mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " ریال"
                Else
                    str_mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) & " ریال"

                End If
            Else
                str_mab = Three(Trim(Val(TextBox4.Text))) & " ریال"
            End If
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            ' No WHERE clause, so every row of mab receives the same words before the report is
            ' built.
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", str_mab)
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", "")
            cmd.ExecuteNonQuery()

        End If
        ' The table name decides which of the two report classes is loaded; both get the same
        ' parameters and filter.
        If namedatabase = "anbargardanik" Then

            Dim rpt As New mojode_a_dAnbarGardani
            seting(rpt, "", "", "", "")

            rpt.SetParameterValue("TadadAshar", TadadAshar)
            rpt.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
            If TextBox1.Text <> "" Then

                ' The year is inserted without quotes and the code through Val, so both are
                ' compared as numbers. An empty code leaves the report unfiltered.
                rpt.RecordSelectionFormula = "{ mojode_aval_dore.salmali}=" & codesalmali & " and { mojode_aval_dore.code}=" & Val(TextBox1.Text)

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Else
            Dim rpt As New mojode_a_dAnbarGardania
            seting(rpt, "", "", "", "")

            rpt.SetParameterValue("TadadAshar", TadadAshar)
            rpt.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
            If TextBox1.Text <> "" Then
                rpt.RecordSelectionFormula = "{ mojode_aval_dore.salmali}=" & codesalmali & " and { mojode_aval_dore.code}=" & Val(TextBox1.Text)

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt

        End If
        ' The report viewer opens modally, so this method returns only after the dialog is closed.
        Form_gozaresh.ShowDialog()
    End Sub
End Class
