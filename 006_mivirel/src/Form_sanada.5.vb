' Handles the document-entry form: editing the line grid, keeping running debit and credit totals,
' looking up account names, spelling the total in words and printing the document report. When a
' grid cell edit ends, the account code is split into TextBox7 and TextBox8, and their TextChanged
' handlers fill the two name boxes. The handler then calls sabt2 and sabt1 around an
' absolute-value step and re-reads the totals from sanad2. The timer repeats the same totals
' query. Both print routines turn TextBox5 into words with Adad and Three, store the text in table
' mab, and then show the report filtered by fiscal year and document number.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports mivirel.Form_nesbat_moein_kol
Partial Public Class Form_sanada
    Inherits System.Windows.Forms.Form

    Dim id As Integer

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        If DataGridView1.Rows.Count > 0 Then
            If IsDBNull(DataGridView1.CurrentRow.Cells(1).Value) = False Then
                ' The account code in column 1 splits after its third character: "123045" puts
                ' "123" in TextBox7 and "045" in TextBox8. Setting these boxes fires their
                ' TextChanged lookups.
                TextBox7.Text = Mid(DataGridView1.CurrentRow.Cells(1).Value, 1, 3)
                TextBox8.Text = Mid(DataGridView1.CurrentRow.Cells(1).Value, 4)

            Else
                TextBox7.Text = ""
                TextBox8.Text = ""
            End If
            ' Resets the selection colour that DataGridView1_Click sets to LightSkyBlue.
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            ' The shared field i is 0 when the edited row is the grid's last row and 1 otherwise.
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                i = 0
            Else
                i = 1
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                code_hasab()
            End If
            ' Columns 3 and 4 are mutually exclusive amounts. If both hold non-zero values, the
            ' column just edited keeps its value and the other is zeroed.
            If DataGridView1.CurrentCell.ColumnIndex = 3 And (Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "0" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "0") Then
                DataGridView1.CurrentRow.Cells(4).Value = 0
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 4 And (Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "0" And Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "0") Then
                DataGridView1.CurrentRow.Cells(3).Value = 0
            End If
        End If

        If CheckBox2.Checked = False Then

            Try
                ' When CheckBox2 is unchecked, an amount typed on a row whose account code
                ' evaluates to 0 is reset to 0. Val gives 0 for an empty or non-numeric code.
                ' Errors such as a null cell are swallowed.
                If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) = 0 And (DataGridView1.CurrentCell.ColumnIndex = 3 Or DataGridView1.CurrentCell.ColumnIndex = 4) Then
                    DataGridView1.CurrentCell.Value = 0
                End If

            Catch ex As Exception

            End Try

        End If

        ' sabt2 runs before the amount is made non-negative and sabt1 runs after it, so they see
        ' different values for a negative entry.
        sabt2()


        Try
            If DataGridView1.CurrentCell.ColumnIndex = 3 Or DataGridView1.CurrentCell.ColumnIndex = 4 Then


                ' Math.Abs forces the amount non-negative: -250 becomes 250. Non-numeric values
                ' throw and are ignored by the empty Catch.
                DataGridView1.CurrentCell.Value = Math.Abs(DataGridView1.CurrentCell.Value)

            End If
        Catch ex As Exception

        End Try
        sabt1()

        Dim dtat_hesab As New DataTable
        Dim adp_hesab As New SqlDataAdapter
        adp_hesab.SelectCommand = New SqlCommand
        adp_hesab.SelectCommand.Connection = Form_voroda.con
        ' Totals every line of the current document (TextBox1) in the current fiscal year. Item(0)
        ' is the sum of mablag_bad and Item(1) the sum of mablag_bas.
        adp_hesab.SelectCommand.CommandText = "SELECT sum(mablag_bad),sum(mablag_bas)  FROM sanad2 where " & _
                                              "code_s=@code_s and  salmali=@salmali"
        adp_hesab.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        adp_hesab.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        adp_hesab.SelectCommand.CommandType = CommandType.Text
        adp_hesab.Fill(dtat_hesab)

        If dtat_hesab.Rows.Count > 0 Then
            TextBox4.Text = Trim(dtat_hesab.Rows(0).Item(1).ToString)
            TextBox5.Text = Trim(dtat_hesab.Rows(0).Item(0).ToString)
            ' Commas are removed before Val, because Val stops at the first comma. TextBox11 is
            ' mablag_bas minus mablag_bad, for example 1500 - 1200 = 300.
            TextBox11.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox5.Text, ",", ""))

        End If
        ' The document counts as balanced only when the difference is 0 and both totals are
        ' non-zero. With 500 and 500 the box is checked; with 0 and 0 it stays unchecked.
        If Val(TextBox11.Text) = 0 And Val(TextBox5.Text) <> 0 And Val(TextBox4.Text) <> 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' When karbar is 1 the refresh is skipped entirely, so TextBox2 is also left untouched.
        If karbar = 1 Then
            Exit Sub
        End If

        If Trim(TextBox1.Text) <> "" Then
            Dim adp As New SqlDataAdapter
            Dim ds As New DataSet
            adp.SelectCommand = New SqlCommand
            adp.SelectCommand.Connection = Form_voroda.con
            adp.SelectCommand.CommandText = "SELECT sum(mablag_bad),sum(mablag_bas)  FROM sanad2 where code_s=@code_s and  " & _
                                            "salmali=@salmali"
            adp.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad2")
            ' SUM returns NULL when the document has no lines. In that case the boxes keep their
            ' previous values rather than being cleared. Unlike CellEndEdit, this refresh does not
            ' update CheckBox1.
            If IsDBNull(ds.Tables("sanad2").Rows(0).Item(0)) = False And IsDBNull(ds.Tables("sanad2").Rows(0).Item(0)) = False Then
                TextBox4.Text = ds.Tables("sanad2").Rows(0).Item(1).ToString
                TextBox5.Text = ds.Tables("sanad2").Rows(0).Item(0).ToString
                TextBox11.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox5.Text, ",", ""))
            End If
            ds = Nothing
        Else
            ' With no document number entered, TextBox2 is made editable.
            TextBox2.ReadOnly = False
        End If
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If TextBox7.Text <> "" Then
            Dim adp As New SqlDataAdapter
            Dim ds As New DataSet
            adp.SelectCommand = New SqlCommand
            adp.SelectCommand.Connection = Form_voroda.con
            ' The code is rounded to a whole number, so "12.6" looks up 13. Rows with id '1' match
            ' in every fiscal year; other rows must match codesalmali. Only the first matching
            ' name is shown.
            adp.SelectCommand.CommandText = "SELECT name FROM hasab_kol  where code='" & Math.Round(Val(TextBox7.Text)) & "' and  " & _
                                            " (id='1' or salmali='" & codesalmali & "')"
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "hasab_kol")
            If ds.Tables("hasab_kol").Rows.Count > 0 Then
                TextBox9.Text = Trim(ds.Tables("hasab_kol").Rows(0).Item(0).ToString)
            Else
                TextBox9.Text = ""
            End If
            ds = Nothing
        Else
            TextBox9.Text = ""
        End If

    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If Trim(TextBox8.Text) <> "" Then
            Dim adp As New SqlDataAdapter
            Dim ds As New DataSet
            adp.SelectCommand = New SqlCommand
            adp.SelectCommand.Connection = Form_voroda.con
            ' The detail account is looked up by both parts of the code, TextBox7 and TextBox8,
            ' and only within the current fiscal year. Clearing TextBox8 clears the name.
            adp.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein  where code1=" & Val(TextBox7.Text) & " and code2=" & Val(TextBox8.Text) & " and  " & _
                                            "salmali='" & codesalmali & "'"
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "hasab_moein")
            If ds.Tables("hasab_moein").Rows.Count > 0 Then
                TextBox10.Text = Trim(ds.Tables("hasab_moein").Rows(0).Item(0).ToString)
            Else
                TextBox10.Text = ""
            End If
            ds = Nothing
        Else
            TextBox10.Text = ""
        End If
    End Sub

    Private Sub DataGridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Click
        ' Selection turns blue on click and is reset to white when an edit ends.
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataGridView1.Rows.Count > 0 Then
            If IsDBNull(DataGridView1.CurrentRow.Cells(1).Value) = False Then

                ' A row is locked once column 5 holds a non-zero number or column 6 is non-empty.
                ' Nothing here unlocks it again.
                If Val(Convert.ToString(DataGridView1.CurrentRow.Cells(5).Value)) <> 0 Or Trim(Convert.ToString(DataGridView1.CurrentRow.Cells(6).Value)) <> "" Then

                    DataGridView1.CurrentRow.ReadOnly = True
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Adad spells a whole number in words, one three-digit group at a time, using Three. The
    ''' callers pass their amount with the last three digits replaced by "000" and append the
    ''' remainder themselves.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String

        Dim NumberStr As String
        Dim ThesePartNo As Boolean
        Dim LenNumberStr As Byte
        Dim PartNo As Byte


        If Number = 0 Then Adad = "صفر" : Exit Function

        Dim temp(4) As Double
        ' Str gives a leading space for positive numbers, which Trim removes. More than 15
        ' characters returns the fixed "too large" text instead.
        NumberStr = Trim(Str(Number))
        LenNumberStr = Len(NumberStr)
        If LenNumberStr > 15 Then
            Adad = "بسيار بزرگ"
            Exit Function
        End If

        ' Pads to 15 characters so that each three-character slice is a fixed group position.
        For PartNo = 1 To 15 - LenNumberStr
            NumberStr = "0" & NumberStr
        Next
        ' Divide The Number to some parts
        Try
            ' Trace for 12345000: the length is 8, so Int(8/3+0.99) = 3 slices are taken from
            ' "000000012345000". Slice 1 puts 345 into temp(4), slice 2 puts 12 into temp(3), and
            ' slice 3 puts 0 into temp(2). Exceptions from slicing are swallowed.
            For PartNo = 1 To Int(LenNumberStr / 3 + 0.99)
                temp(4 - PartNo + 1) = Val(Mid(NumberStr, 3 * (4 - PartNo) + 1, 3))
            Next
        Catch ex As Exception

        End Try

        ThesePartNo = False
        NumberStr = ""


        ' Non-zero groups are emitted from highest to lowest. ThesePartNo inserts the joining word
        ' only after a group has already been written. In the trace above, temp(3) becomes the
        ' million part and temp(4) the thousand part.
        For PartNo = 0 To 4
            If temp(PartNo) <> 0 Then
                Select Case PartNo
                    Case 1
                        NumberStr = NumberStr & Three(temp(PartNo)) & " تريليون"
                        ThesePartNo = True

                    Case 2
                        NumberStr = NumberStr & IIf(ThesePartNo, " و ", "") & Three(temp(PartNo)) & " ميليارد"
                        ThesePartNo = True

                    Case 3
                        NumberStr = NumberStr & IIf(ThesePartNo, " و ", "") & Three(temp(PartNo)) & " ميليون"
                        ThesePartNo = True


                    Case 4
                        NumberStr = NumberStr & IIf(ThesePartNo, " و ", "") & Three(temp(PartNo)) & " هزار"
                        ThesePartNo = True


                    Case 5
                        NumberStr = NumberStr & IIf(ThesePartNo, " و ", "") & Three(temp(PartNo))

                End Select
            End If

        Next
        Adad = NumberStr
    End Function
    ''' <summary>
    ''' Three spells 0 to 999 in words and returns "" for 0. Callers rely on that empty result to
    ''' detect a zero tail.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String


        Dim NumberStr As String = ""
        Dim TempNuber() As Byte = New Byte(2) {}
        Dim i As Long
        Dim LenNumber As Long
        LenNumber = Len(Trim(Str(Number)))
        If Number = 0 Then Three = "" : Exit Function
        If Number = 100 Then Three = "يكصد" : Exit Function
        If LenNumber = 2 Then TempNuber(0) = 0
        If LenNumber = 1 Then
            TempNuber(0) = 0
            TempNuber(1) = 0
        End If
        For i = 1 To LenNumber
            ' Digits are stored right-aligned into TempNuber, with hundreds at index 0, tens at 1
            ' and units at 2. For 215 this gives 2, 1, 5.
            TempNuber(2 - i + 1) = Mid(Trim(Str(Number)), LenNumber - i + 1, 1)
        Next
        Select Case TempNuber(0)
            Case 1 : NumberStr = "يكصد"
            Case 2 : NumberStr = "دويست"
            Case 3 : NumberStr = "سيصد"
            Case 4 : NumberStr = "چهارصد"
            Case 5 : NumberStr = "پانصد"
            Case 6 : NumberStr = "ششصد"
            Case 7 : NumberStr = "هفتصد"
            Case 8 : NumberStr = "هشتصد"
            Case 9 : NumberStr = "نهصد"
        End Select

        ' A tens digit of 1 selects the teen word from the units digit and skips the separate
        ' units word. So 215 yields the hundreds word plus the word for fifteen.
        Select Case TempNuber(1)
            Case 1
                Select Case TempNuber(2)
                    Case 0 : NumberStr = NumberStr & " و ده"
                    Case 1 : NumberStr = NumberStr & " و يازده"
                    Case 2 : NumberStr = NumberStr & " و دوازده"
                    Case 3 : NumberStr = NumberStr & " و سيزده"
                    Case 4 : NumberStr = NumberStr & " و چهارده"
                    Case 5 : NumberStr = NumberStr & " و پانزده"
                    Case 6 : NumberStr = NumberStr & " و شانزده"
                    Case 7 : NumberStr = NumberStr & " و هفده"
                    Case 8 : NumberStr = NumberStr & " و هجده"
                    Case 9 : NumberStr = NumberStr & " و نوزده"
                End Select

            Case 2 : NumberStr = NumberStr & " و بيست"
            Case 3 : NumberStr = NumberStr & " و سي"
            Case 4 : NumberStr = NumberStr & " و چهل"
            Case 5 : NumberStr = NumberStr & " و پنجاه"
            Case 6 : NumberStr = NumberStr & " و شصت"
            Case 7 : NumberStr = NumberStr & " و هفتاد"
            Case 8 : NumberStr = NumberStr & " و هشتاد"
            Case 9 : NumberStr = NumberStr & " و نود"
        End Select
        If TempNuber(1) <> 1 Then

            Select Case TempNuber(2)
                Case 1 : NumberStr = NumberStr & " و يك"
                Case 2 : NumberStr = NumberStr & " و دو"
                Case 3 : NumberStr = NumberStr & " و سه"
                Case 4 : NumberStr = NumberStr & " و چهار"
                Case 5 : NumberStr = NumberStr & " و پنج"
                Case 6 : NumberStr = NumberStr & " و شش"
                Case 7 : NumberStr = NumberStr & " و هفت"
                Case 8 : NumberStr = NumberStr & " و هشت"
                Case 9 : NumberStr = NumberStr & " و نه"
            End Select
        End If

        ' Every tens and units word carries a leading three-character joiner, " و ". Without a
        ' hundreds digit, that joiner is cut off: 42 becomes " و چهل و دو" and then "چهل و دو".
        NumberStr = IIf(LenNumber < 3, Mid(NumberStr, 4, Len(NumberStr) - 3), NumberStr)

        Three = NumberStr

    End Function

    ''' <summary>
    ''' Prints only a saved document, that is one with CheckBox2 checked. The spelled amount is
    ''' passed to the report through the mab table, so it must be written before the report is
    ''' shown.
    ''' </summary>
    Private Sub print()


        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " + TextBox1.Text + " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub


        End If


        Dim mab As String

        ' Amounts of 16 or more characters exceed Adad's 15-digit range and store an empty text
        ' instead.
        If Len(Trim(TextBox5.Text)) < 16 Then


            ' For 12345678 the result is Adad(12345000), then the joiner, then Three(678), then
            ' the currency word. When the last three digits are "000", Three returns "" and only
            ' the Adad part is used.
            If Len(Trim(TextBox5.Text)) > 3 AndAlso (Trim(Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3))) <> "") Then
                mab = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") + " و " & Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3)) + " ریال"

            ElseIf Len(Trim(TextBox5.Text)) > 3 Then

                mab = Adad(Mid(Trim(TextBox5.Text), 1, (Len(Trim(TextBox5.Text)) - 3)) & "000") & " ریال"

            Else

                mab = Three(Trim(Val(TextBox5.Text))) + " ریال"

            End If
            Dim cmd As New SqlCommand

            cmd.Connection = Form_voroda.con

            ' The update has no WHERE clause, so every row of mab receives this text.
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


        Dim objreport As New sanad

        rep_set.seting(objreport, "", "", "", "")
        If TextBox1.Text <> "" Then
            ' Limits the report to the current fiscal year and document number. Both values are
            ' inserted into the formula unquoted.
            objreport.RecordSelectionFormula = "{sanad_1.salmali}=" & codesalmali & " and {sanad_1.code_s}=" & TextBox1.Text

        End If

        Form_gozaresh.CrystalReportViewer1.ReportSource = objreport

        Form_gozaresh.ShowDialog()
        ' Detaches the report from the viewer after the modal dialog closes, before the report is
        ' closed and disposed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        objreport.Close()
        objreport.Dispose()
    End Sub

    ''' <summary>
    ''' Differs from print by loading sanad.rpt from the report folder under Form_voroda.directory,
    ''' and by not checking the length of TextBox5. The document is closed and disposed on the early
    ''' exit as well.
    ''' </summary>
    Public Sub print2()

        Dim objreport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        objreport.Load(Form_voroda.directory & "\" & "report" & "\" & "sanad.rpt")
        rep_set.seting(objreport, "", "", "", "")


        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " + TextBox1.Text + " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            objreport.Close()
            objreport.Dispose()
            Exit Sub
        End If


        Dim mab As String
        If Len(Trim(TextBox5.Text)) > 3 Then


            If Trim(Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3))) = "" Then

                mab = Adad(Mid(Trim(TextBox5.Text), 1, (Len(Trim(TextBox5.Text)) - 3)) & "000") & " ریال"
            Else

                mab = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") + " و " & Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3)) + " ریال"
            End If

        Else
            mab = Three(Trim(Val(TextBox5.Text))) + " ریال"
        End If


        Dim cmd1 As New SqlCommand

        cmd1.Connection = Form_voroda.con

        cmd1.CommandText = " update mab set mab=@mab "

        cmd1.CommandType = CommandType.Text

        cmd1.Parameters.AddWithValue("@mab", mab)


        cmd1.ExecuteNonQuery()



        If TextBox1.Text <> "" Then
            objreport.RecordSelectionFormula = "{sanad_1.salmali}=" & codesalmali & " and {sanad_1.code_s}=" & TextBox1.Text
        End If

        Form_gozaresh.CrystalReportViewer1.ReportSource = objreport

        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        objreport.Close()
        objreport.Dispose()
    End Sub

    ''' <summary>
    ''' atf returns True when any line of the current document in the current fiscal year has a
    ''' non-empty noe_atf value.
    ''' </summary>
    Private Function atf() As Boolean

        Dim adp As New SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        adp.SelectCommand.CommandText = "SELECT sh_atf FROM  sanad2  where code_s=@code_s and noe_atf <>'' and noe_atf is not null and salmali=@salmali"
        adp.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "sanad_a")
        If ds.Tables("sanad_a").Rows.Count > 0 Then

            atf = True

        Else
            atf = False

        End If
        ds = Nothing


    End Function


    ''' <summary>
    ''' Function keys dispatch the form's commands: F4 sabt_sanad, F5 del, F8 bargasht_sabt, F3 the
    ''' search dialog (blocked when karbar is 1), F2 ne and F6 print2.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.F4 Then


            sabt_sanad()
        ElseIf e.KeyCode = Keys.F5 Then



            del()
        ElseIf e.KeyCode = Keys.F8 Then

            bargasht_sabt()
        ElseIf e.KeyCode = Keys.F3 Then
            If karbar = 1 Then
                Exit Sub
            End If

            Form_search_sanad_a.ShowDialog()

        ElseIf e.KeyCode = Keys.F2 Then

            ne()


        ElseIf e.KeyCode = Keys.F6 Then


            print2()
        End If
        ' Runs after every key release, not only the function keys, whenever TextBox1 is
        ' non-empty. It is skipped when F3 exits early.
        If Trim(TextBox1.Text) <> "" Then

            insert_a()
        End If
    End Sub


End Class
