' Handles a receipt form's detail grid (daryaft2 rows keyed by code_d and salmali): it inserts and
' deletes rows while keeping the r row numbers contiguous, and refuses to delete a row whose
' cheque appears in any of four cheque tables. For printing, it spells the amount in words with
' Adad and Three, stores the text in the mab table, then opens a filtered report. All SQL goes
' through the shared Form_voroda.con connection and the codesalmali value. TextBox22 must match
' TextBox1 and TextBox10 must be zero before any row is edited. Function keys route to the form's
' actions.
Imports System.Data.SqlClient

Partial Public Class Form_daryaft_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts a blank row at the current grid position. Rows at that position and above move up by
    ''' one, then the new row takes the freed number.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        Try
            ' Commits any pending cell edit so the CurrentRow values read below include what the
            ' user was still typing; a failure here is swallowed and the handler carries on.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ' TextBox22 must hold the same code as TextBox1 (ignoring spaces), otherwise the handler
        ' shows an error and stops before touching the database.
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " کد شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If


        ' Nothing happens for an empty code. A nonzero Val of TextBox10 switches to the
        ' information message in the Else branch instead of editing.
        If Trim(Me.TextBox1.Text) <> "" Then
            If Val(Me.TextBox10.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    Dim cmd3 As SqlCommand
                    Dim cmd4 As SqlCommand
                    Dim te_r As Integer
                    Dim r As Integer

                    ' Column 0 holds the row's r number, which becomes the insertion point.
                    te_r = DataGridView1.CurrentRow.Cells(0).Value
                    ' The loop runs downward so no update meets a row it has already moved. With
                    ' rows 1..3 and the cursor on 2, 3 becomes 4 and then 2 becomes 3. Going
                    ' upward would first turn 2 into 3, and the next step would then move both
                    ' rows numbered 3 to 4.
                    For r = DataGridView1.Rows.Count To te_r Step -1
                        cmd3 = New SqlCommand
                        cmd3.Connection = Form_voroda.con
                        cmd3.CommandText = " update daryaft2 set r=@r  where code_d=@code_d and salmali=@salmali and r=@old_r"
                        cmd3.CommandType = CommandType.Text
                        cmd3.Parameters.AddWithValue("@r", r + 1)
                        cmd3.Parameters.AddWithValue("@code_d", Me.TextBox1.Text)
                        ' A Nothing codesalmali is sent as an empty string, so the parameter
                        ' always has a value.
                        cmd3.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd3.Parameters.AddWithValue("@old_r", CStr(r))
                        cmd3.ExecuteNonQuery()
                    Next

                    ' The new row reuses the current row's r, now vacant after the shift, and gets
                    ' a code_chek one above what max_code_chek returns.
                    cmd4 = New SqlCommand
                    cmd4.Connection = Form_voroda.con
                    cmd4.CommandText = "insert into daryaft2(salmali,code_d,r,code_chek)values(@salmali,@code_d,@r,@code_chek)"
                    cmd4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd4.Parameters.AddWithValue("@code_d", TextBox1.Text)
                    cmd4.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmd4.Parameters.AddWithValue("@code_chek", max_code_chek() + 1)
                    cmd4.ExecuteNonQuery()
                    ' Reloads the grid so displayed row numbers match the renumbered table.
                    db_show()
                End If

            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current row after checking that its cheque is not recorded elsewhere, then
    ''' closes the gap in r numbering.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try


        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " کد شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If


        If Val(Me.TextBox10.Text) = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                ' Each adapter fills its own named table in ds1, so the four results can be
                ' counted separately afterwards.
                Dim da4, da3, da2, da1 As SqlDataAdapter
                Dim ds1 As DataSet
                Dim cmd6 As SqlCommand
                Dim cmd5 As SqlCommand
                Dim r As Integer

                da4 = New SqlDataAdapter
                da3 = New SqlDataAdapter
                da2 = New SqlDataAdapter
                da1 = New SqlDataAdapter
                ds1 = New DataSet

                da1.SelectCommand = New SqlCommand
                da1.SelectCommand.Connection = Form_voroda.con
                ' Column 6 holds the row's code_chek. Val turns a non-numeric or empty cell into
                ' 0, and that number is placed directly in the query text.
                da1.SelectCommand.CommandText = "SELECT code_chek FROM chek_vosoly_moshtary where code_chek=" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & " and   salmali=@salmali"
                da1.SelectCommand.CommandType = CommandType.Text
                da1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                da1.Fill(ds1, "sanad1")


                da2.SelectCommand = New SqlCommand
                da2.SelectCommand.Connection = Form_voroda.con
                da2.SelectCommand.CommandText = "SELECT code_chek FROM chek_vagozarshode_moshtary where code_chek=" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & " and   salmali=@salmali"
                da2.SelectCommand.CommandType = CommandType.Text
                da2.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                da2.Fill(ds1, "sanad2")

                da3.SelectCommand = New SqlCommand
                da3.SelectCommand.Connection = Form_voroda.con
                da3.SelectCommand.CommandText = "SELECT code_chek FROM chek_nazde_bank where code_chek=" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & " and   salmali=@salmali"
                da3.SelectCommand.CommandType = CommandType.Text
                da3.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                da3.Fill(ds1, "sanad3")

                da4.SelectCommand = New SqlCommand
                da4.SelectCommand.Connection = Form_voroda.con
                da4.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty where code_chek=" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & " and   salmali=@salmali"
                da4.SelectCommand.CommandType = CommandType.Text
                da4.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                da4.Fill(ds1, "sanad4")

                ' Deletion is allowed only when the cheque is found in none of the four tables,
                ' and the user must still confirm with Yes.
                If ds1.Tables("sanad1").Rows.Count < 1 And ds1.Tables("sanad2").Rows.Count < 1 And ds1.Tables("sanad3").Rows.Count < 1 And ds1.Tables("sanad4").Rows.Count < 1 Then


                    If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                        cmd5 = New SqlCommand
                        cmd5.Connection = Form_voroda.con
                        cmd5.CommandText = " delete from daryaft2 where r=@r and code_d=@code_d and salmali=@salmali"
                        cmd5.CommandType = CommandType.Text
                        ' Only the row with the current r for this code_d and salmali is removed.
                        cmd5.Parameters.AddWithValue("@r", CStr(DataGridView1.CurrentRow.Cells(0).Value))
                        cmd5.Parameters.AddWithValue("@code_d", TextBox1.Text)
                        cmd5.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd5.ExecuteNonQuery()
                        ' Rows above the deleted one move down by one in ascending order. Deleting
                        ' 2 of 4 turns 3 into 2 and then 4 into 3, so each step finds exactly one
                        ' row with the old number.
                        For r = DataGridView1.CurrentRow.Cells(0).Value + 1 To DataGridView1.Rows.Count
                            cmd6 = New SqlCommand
                            cmd6.Connection = Form_voroda.con
                            cmd6.CommandText = " update daryaft2 set r=@r  where code_d=@code_d and salmali=@salmali and r=@old_r"
                            cmd6.CommandType = CommandType.Text
                            cmd6.Parameters.AddWithValue("@r", r - 1)
                            cmd6.Parameters.AddWithValue("@code_d", Me.TextBox1.Text)
                            cmd6.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                            cmd6.Parameters.AddWithValue("@old_r", CStr(r))
                            cmd6.ExecuteNonQuery()

                        Next
                        db_show()
                    End If
                    ds1 = Nothing
                Else
                    ' Reached when any of the four tables holds the cheque; nothing is deleted.
                    Pmsgbox.ShowMessage(1, "چک فوق نزد صندق موجود نمی باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        Else
            ' Reached when Val of TextBox10 is nonzero; no lookups or changes are made.
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    ''' <summary>
    ''' Returns True unless some grid row's code_chek (column 6) appears in any of the four cheque
    ''' tables for codesalmali. An empty grid leaves it True.
    ''' </summary>
    Private Function chek_nazde_sandog() As Boolean
        chek_nazde_sandog = True
        Dim r As Integer
        Dim da4, da3, da2, da1 As SqlDataAdapter
        Dim ds1 As DataSet

        ' Every row is queried even after a match is found; the result only ever flips from True
        ' to False.
        For r = 0 To DataGridView1.Rows.Count - 1

            da4 = New SqlDataAdapter
            da3 = New SqlDataAdapter
            da2 = New SqlDataAdapter
            da1 = New SqlDataAdapter

            ds1 = New DataSet


            da4.SelectCommand = New SqlCommand
            da4.SelectCommand.Connection = Form_voroda.con
            da4.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty where code_chek=" & Val(DataGridView1.Rows(r).Cells(6).Value.ToString) & " and   salmali=@salmali"
            da4.SelectCommand.CommandType = CommandType.Text
            da4.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da4.Fill(ds1, "sanad1")

            da3.SelectCommand = New SqlCommand
            da3.SelectCommand.Connection = Form_voroda.con
            da3.SelectCommand.CommandText = "SELECT code_chek FROM chek_nazde_bank where code_chek=" & Val(DataGridView1.Rows(r).Cells(6).Value.ToString) & " and   salmali=@salmali"
            da3.SelectCommand.CommandType = CommandType.Text
            da3.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da3.Fill(ds1, "sanad2")

            da2.SelectCommand = New SqlCommand
            da2.SelectCommand.Connection = Form_voroda.con
            da2.SelectCommand.CommandText = "SELECT code_chek FROM chek_vagozarshode_moshtary where code_chek=" & Val(DataGridView1.Rows(r).Cells(6).Value.ToString) & " and   salmali=@salmali"
            da2.SelectCommand.CommandType = CommandType.Text
            da2.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da2.Fill(ds1, "sanad3")

            da1.SelectCommand = New SqlCommand
            da1.SelectCommand.Connection = Form_voroda.con
            da1.SelectCommand.CommandText = "SELECT code_chek FROM chek_vosoly_moshtary where code_chek=" & Val(DataGridView1.Rows(r).Cells(6).Value.ToString) & " and   salmali=@salmali"
            da1.SelectCommand.CommandType = CommandType.Text
            da1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da1.Fill(ds1, "sanad4")


            ' A match in any one table is enough to make the result False.
            If ds1.Tables("sanad1").Rows.Count > 0 Or ds1.Tables("sanad2").Rows.Count > 0 Or ds1.Tables("sanad3").Rows.Count > 0 Or ds1.Tables("sanad4").Rows.Count > 0 Then
                chek_nazde_sandog = False


            End If
            ds1 = Nothing
        Next
    End Function

    ''' <summary>
    ''' A lone "0" is cleared as soon as it appears, so the box shows empty rather than zero, and a
    ''' leading zero cannot be kept as the first typed character.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If Trim(Me.TextBox7.Text) = "0" Then
            Me.TextBox7.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Shared key handler for the form and its controls. F4, F5, F2, F8 and F6 call sabt_a, del,
    ''' ne1, b_sabt and print respectively, and other keys are ignored.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        Me.KeyUp, TextBox4.KeyUp, TextBox2.KeyUp, TextBox6.KeyUp, TextBox7.KeyUp, TextBox9.KeyUp, _
        TextBox8.KeyUp, TextBox11.KeyUp, TextBox12.KeyUp, TextBox13.KeyUp, TextBox5.KeyUp, TextBox17.KeyUp, _
        TextBox18.KeyUp, TextBox3.KeyUp, TextBox19.KeyUp, TextBox22.KeyUp, Button1.KeyUp, TextBox21.KeyUp, _
        BindingNavigator1.KeyUp, ButtonX3.KeyUp, ButtonX1.KeyUp, ButtonX2.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F2 Then
            ne1()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If

        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub


    ''' <summary>
    ''' Spells a number in Persian words by splitting it into three-digit groups and naming each
    ''' nonzero group with Three plus its scale word.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String

        Dim hezar As Boolean
        Dim i As Byte
        ' Zero is handled up front because every group would be zero and the assembly loop would
        ' produce an empty string.
        If Number = 0 Then
            Adad = "صفر"
            Exit Function
        End If

        Dim adadha(4) As Double
        Dim adad1 As String

        ' Str puts a leading space before positive numbers; Trim removes it so the length counts
        ' digits only.
        Adad1 = Trim(Str(Number))

        Dim lenght As Byte = Len(adad1)

        ' Numbers longer than 15 characters exceed the five three-digit groups the padding
        ' supports, so a fixed phrase is returned instead.
        If lenght > 15 Then
            Adad = "بسيار بزرگ"
            Exit Function
        End If

        ' Left-pads with zeros to exactly 15 characters, so each group sits at a fixed position
        ' whatever the input length.
        For i = 1 To 15 - lenght
            adad1 = "0" & adad1
        Next

        ' The loop runs Int(len/3 + 0.99) times, which is ceil(len/3) for these lengths, capped at
        ' four. It reads the 3-digit groups at positions 10, 7, 4 and 1, that is thousands,
        ' millions, billions and trillions. The units group at 13–15 is never read, so callers add
        ' the last three digits through Three. Example: 1250000 pads to 000000001250000, giving
        ' thousands = 250, millions = 1 and billions = 0.
        For i = 1 To Math.Min(4, Int(lenght / 3 + 0.99))

            adadha(4 - i + 1) = Val(Mid(adad1, 3 * (4 - i) + 1, 3))

        Next i

        ' hezar records whether a larger group has already been written, so the " و " joiner goes
        ' only between groups and never before the first. For 1250000, the millions group (1) is
        ' written with its scale word, then " و ", then 250's words with the thousand word.
        hezar = False
        adad1 = ""

        For i = 0 To 4
            If adadha(i) <> 0 Then
                Select Case i
                    Case 1
                        adad1 = adad1 & Three(adadha(i)) & " تريليون"
                        hezar = True
                    Case 2
                        adad1 = adad1 & IIf(hezar, " و ", "") & Three(adadha(i)) & " ميليارد"
                        hezar = True
                    Case 3
                        adad1 = adad1 & IIf(hezar, " و ", "") & Three(adadha(i)) & " ميليون"
                        hezar = True
                    Case 4
                        adad1 = adad1 & IIf(hezar, " و ", "") & Three(adadha(i)) & " هزار"
                        hezar = True
                    Case 5
                        adad1 = adad1 & IIf(hezar, " و ", "") & Three(adadha(i))
                End Select
            End If
        Next

        Adad = adad1

    End Function


    ''' <summary>
    ''' Spells 0–999 in Persian words: hundreds word, then tens or teens, then units. Each part
    ''' after the hundreds is prefixed with " و ".
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String

        Dim A As Long
        Three = ""
        Dim adad1(2) As Byte
        Dim len1 As Long = Len(Trim(Str(Number)))

        ' Zero yields an empty string, which callers use to detect an all-zero group. 100 is
        ' returned directly.
        If Number = 0 Then Three = "" : Exit Function
        If Number = 100 Then Three = "يكصد" : Exit Function


        ' Marks the positions that the digit loop will not fill for short numbers as zero, keeping
        ' adad1 right-aligned as hundreds, tens and units.
        If len1 = 2 Then adad1(0) = 0
        If len1 = 1 Then adad1(0) = 0 : adad1(1) = 0

        ' Copies digits from the right: A=1 fills the units slot adad1(2), A=2 the tens and A=3
        ' the hundreds. Each one-character string converts implicitly to a Byte.
        For A = 1 To len1
            adad1(2 - A + 1) = Mid(Trim(Str(Number)), (len1 - A + 1), 1)
        Next

        Select Case adad1(0)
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

        ' A tens digit of 1 selects a single teens word from the units digit, which is why the
        ' units step below is skipped in that case.
        Select Case adad1(1)
            Case 1
                Select Case adad1(2)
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

        ' Units are added only outside the teens case. A zero units digit matches no case and adds
        ' nothing.
        If adad1(1) <> 1 Then
            Select Case adad1(2)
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

        ' Without a hundreds word the text starts with the " و " joiner, three characters long, so
        ' those are cut. For 45 the text " و [forty] و [five]" becomes "[forty] و [five]".
        Three = IIf(len1 < 3, Mid(Three, 4, Len(Three) - 3), Three)

    End Function
    ''' <summary>
    ''' Prints the current receipt. It first writes the amount in TextBox4 as words into mab, then
    ''' shows the report filtered to this salmali and code_d.
    ''' </summary>
    Private Sub print()
        ' Printing requires TextBox10 to be non-empty; otherwise only a message is shown.
        If Trim(Me.TextBox10.Text) = "" Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim madrak As String
            ' Amounts of 16 or more characters are not spelled out, and an empty string is stored
            ' instead.
            If Len(Trim(Me.TextBox4.Text)) < 16 Then
                If Len(Trim(Me.TextBox4.Text)) > 3 Then

                    ' Adad never reads the last three digits, so those are spelled separately with
                    ' Three. For "1250345", Adad(1250000) is joined with " و " to Three(345). For
                    ' "1250000", Three(0) is empty and the joiner is left out.
                    If Trim(Three(CInt(Mid(Trim(Me.TextBox4.Text), Len(Trim(Me.TextBox4.Text)) - 2, 3)))) = "" Then
                        madrak = Adad(CDbl(Mid(Trim(Me.TextBox4.Text), 1, Len(Trim(Me.TextBox4.Text)) - 3) & "000")) & " ریال"
                    Else
                        madrak = Adad(CDbl(Mid(Trim(Me.TextBox4.Text), 1, Len(Trim(Me.TextBox4.Text)) - 3) & "000")) & " و " & Three(CInt(Mid(Trim(Me.TextBox4.Text), Len(Trim(Me.TextBox4.Text)) - 2, 3))) & " ریال"
                    End If

                Else
                    ' Amounts of up to three digits go straight to Three.
                    madrak = Three(CInt(Trim(Val(Me.TextBox4.Text)))) & " ریال"
                End If

                Dim cmd8 As SqlCommand
                cmd8 = New SqlCommand
                cmd8.Connection = Form_voroda.con
                ' The update has no WHERE clause, so every row of mab receives the text.
                cmd8.CommandText = " update mab set mab=@mab "
                cmd8.CommandType = CommandType.Text
                cmd8.Parameters.AddWithValue("@mab", madrak)
                cmd8.ExecuteNonQuery()
            Else
                Dim cmd8 As SqlCommand
                cmd8 = New SqlCommand
                cmd8.Connection = Form_voroda.con
                cmd8.CommandText = " update mab set mab=@mab "
                cmd8.CommandType = CommandType.Text
                cmd8.Parameters.AddWithValue("@mab", "")
                cmd8.ExecuteNonQuery()
            End If

            ' seting is given the report and four empty strings before the selection formula is
            ' set.
            Dim csrRpt As New dayaft
            seting(csrRpt, "", "", "", "")
            If Me.TextBox1.Text <> "" Then
                ' The filter is applied only when a code is present; otherwise the report opens
                ' unfiltered.
                csrRpt.RecordSelectionFormula = "{daryaft1.salmali}=" & codesalmali & " and {daryaft1.code_d}=" & TextBox1.Text
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = csrRpt
            Form_gozaresh.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' The toolbar print button runs the same print path as F6.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

    End Sub
End Class
