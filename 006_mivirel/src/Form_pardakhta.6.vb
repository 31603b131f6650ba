Imports System.Data.SqlClient
Partial Public Class Form_pardakhta
    Inherits System.Windows.Forms.Form


    Private Sub entakhab_chek()

        ' The form works on a code only while TextBox1 still matches TextBox22. A mismatch is
        ' reported as the code being open by another user and nothing runs.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            ShowMessage(1, " کد شماره " + TextBox1.Text + " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' A payment header is created first when there is no code yet but TextBox6 has a value, so
        ' the copied rows get a code_p.
        If Trim(Me.TextBox1.Text) = "" And Trim(Me.TextBox6.Text) <> "" Then
            insert()
        End If

        If Trim(TextBox1.Text) <> "" Then


            Dim adapt110 As New SqlDataAdapter
            Dim dataset11 As New DataSet
            adapt110.SelectCommand = New SqlCommand

            adapt110.SelectCommand.Connection = Form_voroda.con

            ' SELECT * is read by ordinal below, so items 2 to 14 depend on the column order of
            ' chek_nazde_sandog. Cheques already in pardakht3 for the year are excluded, so
            ' running this again does not copy a cheque twice.
            adapt110.SelectCommand.CommandText = "SELECT *  FROm chek_nazde_sandog  where  salmali=@salmali and code_chek not in(SELECT code_chek  FROm pardakht3  where  salmali=@salmali)order by date_chek"
            adapt110.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            adapt110.SelectCommand.CommandType = CommandType.Text
            adapt110.Fill(dataset11, "factor_kh92")
            If dataset11.Tables("factor_kh92").Rows.Count > 0 Then

                For i As Integer = 0 To dataset11.Tables("factor_kh92").Rows.Count - 1

                    Dim adapt05 As New SqlCommand
                    adapt05.Connection = Form_voroda.con
                    adapt05.CommandText = "insert into pardakht3( salmali,code_p,r,mab_chek,sh_chek,date_chek,date_daryaft,sh_jari,name_bank,code_pay,name_pay,daryaft,sanad_daryaft,entakhab,code_chek,code_daryaft,name_daryaft)values(@salmali,@code_p,@r,@mab_chek,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bank,@code_pay,@name_pay,@daryaft,@sanad_daryaft,@entakhab,@code_chek,@code_daryaft,@name_daryaft)"
                    adapt05.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
                    adapt05.Parameters.AddWithValue("@code_p", Me.TextBox1.Text)
                    ' Row numbers continue after the rows shown in DataGridView1. Example: with 3
                    ' rows shown and 2 cheques found, r is 4 and 5.
                    adapt05.Parameters.AddWithValue("@r", Me.DataGridView1.Rows.Count + 1 + i)
                    adapt05.Parameters.AddWithValue("@mab_chek", dataset11.Tables("factor_kh92").Rows(i).Item(2))
                    adapt05.Parameters.AddWithValue("@sh_chek", dataset11.Tables("factor_kh92").Rows(i).Item(3))
                    adapt05.Parameters.AddWithValue("@date_chek", dataset11.Tables("factor_kh92").Rows(i).Item(4))
                    adapt05.Parameters.AddWithValue("@date_daryaft", dataset11.Tables("factor_kh92").Rows(i).Item(5))
                    adapt05.Parameters.AddWithValue("@sh_jari", dataset11.Tables("factor_kh92").Rows(i).Item(6))
                    adapt05.Parameters.AddWithValue("@name_bank", dataset11.Tables("factor_kh92").Rows(i).Item(7))
                    adapt05.Parameters.AddWithValue("@code_pay", dataset11.Tables("factor_kh92").Rows(i).Item(8))
                    adapt05.Parameters.AddWithValue("@name_pay", dataset11.Tables("factor_kh92").Rows(i).Item(9))
                    adapt05.Parameters.AddWithValue("@daryaft", dataset11.Tables("factor_kh92").Rows(i).Item(10))
                    adapt05.Parameters.AddWithValue("@sanad_daryaft", dataset11.Tables("factor_kh92").Rows(i).Item(11))

                    ' Copied cheques start unticked, and Button3_Click_1 deletes the rows still
                    ' unticked.
                    adapt05.Parameters.AddWithValue("@entakhab", False)
                    adapt05.Parameters.AddWithValue("@code_chek", dataset11.Tables("factor_kh92").Rows(i).Item(12))

                    adapt05.Parameters.AddWithValue("@code_daryaft", dataset11.Tables("factor_kh92").Rows(i).Item(13))
                    adapt05.Parameters.AddWithValue("@name_daryaft", dataset11.Tables("factor_kh92").Rows(i).Item(14))
                    adapt05.ExecuteNonQuery()
                Next
            End If
            db1_show()
            dataset11 = Nothing

        End If
    End Sub



    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            ShowMessage(1, " کد شماره " + TextBox1.Text + " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' A non-empty TextBox10 marks the form as registered, and the menu action then only shows
        ' a message.
        If Trim(Me.TextBox10.Text) <> "" Then

            ShowMessage(1, " فرم شماره " & Val(TextBox1.Text) & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            Exit Sub
        End If


        If Trim(Me.TextBox1.Text) = "" Then
            insert()
        End If
        If Trim(Me.TextBox10.Text) = "" Then
            sabt1()

            Form_filter_check_n_s_ma.ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A code comes from max_code only when none is set, so an existing code is never replaced.
        If Trim(TextBox1.Text) = "" Then
            TextBox1.Text = max_code()
        End If
    End Sub


    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            ' A click in column 0 selects the whole row.
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                DataGridView1.CurrentRow.Selected = True

            End If
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyUp


        ' Runs on every key up, before the shortcut keys, so typing into TextBox7 creates the
        ' header once TextBox6 is filled.
        If Trim(Me.TextBox1.Text) = "" And Trim(Me.TextBox6.Text) <> "" Then
            insert()
        End If
        ' F4 sabt_a, F5 del, F2 ne1, F8 b_sabt, F6 print. The same map is repeated in the other
        ' KeyUp handlers and has to be kept in step.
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
        ' Every key up in TextBox7 runs sabt_chek_koli again for all rows of DataGridView2.
        sabt_chek_koli()

    End Sub
    Sub sabt_chek_koli()

        ' Nothing is saved while TextBox8 is empty. Each row passes the text of its cell 4 and its
        ' index to sabt_chek1.
        If Trim(Me.TextBox8.Text) <> "" Then
            If Me.DataGridView2.Rows.Count > 0 Then

                Dim i As Integer = 0

                For i = 0 To DataGridView2.Rows.Count - 1
                    ' المان i ام ليست
                    sabt_chek1(DataGridView2.Rows(i).Cells(4).Value.ToString, i)

                Next i
            End If

        End If

    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        ' A lone 0 is cleared, so the entry starts empty rather than with a leading zero.
        If Trim(TextBox7.Text) = "0" Then
            TextBox7.Clear()


        End If

    End Sub


    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp, _
     TextBox13.KeyUp, TextBox8.KeyUp, TextBox11.KeyUp, TextBox9.KeyUp, TextBox2.KeyUp, TextBox21.KeyUp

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

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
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


    Private Sub Button10_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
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

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            Dim adapt21 As New SqlDataAdapter
            Dim dataset21 As New DataSet
            adapt21.SelectCommand = New SqlCommand
            adapt21.SelectCommand.Connection = Form_voroda.con

            adapt21.SelectCommand.CommandText = "SELECT code_chek  FROm chek_bargashty  where  salmali=@salmali and code_chek=@code_chek"
            adapt21.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            ' Val then CStr normalises the code, so " 12" becomes "12" and non-numeric text
            ' becomes "0".
            adapt21.SelectCommand.Parameters.AddWithValue("@code_chek", CStr(Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString)))

            adapt21.SelectCommand.CommandType = CommandType.Text
            adapt21.Fill(dataset21, "factor_kh92")

            ' A cheque found in chek_bargashty locks the current cell. Otherwise column 8 is
            ' opened for editing, but only while TextBox10 is empty.
            If dataset21.Tables("factor_kh92").Rows.Count > 0 Then
                Me.DataGridView1.CurrentCell.ReadOnly = True
            Else
                If Trim(Me.TextBox10.Text) = "" Then
                    Me.DataGridView1.CurrentRow.Cells(8).ReadOnly = False

                End If
            End If
            dataset21 = Nothing

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TextBox21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        ' The grid is reloaded on every change to TextBox21.
        db1_show()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Clearing the current cell ends any edit in progress, so a tick still being made
            ' reaches the grid before sabt3 and the delete run. A failure here is ignored.
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        sabt3()
        Dim comm04 As New SqlCommand
        comm04.Connection = Form_voroda.con
        ' Only ticked rows of this payment are kept; rows with entakhab false or null are removed.
        comm04.CommandText = " delete from  pardakht3  where code_p=@code_p and( entakhab='false' or entakhab is null) and salmali=@salmali"
        comm04.Parameters.AddWithValue("@code_p", Trim(Me.TextBox1.Text))
        comm04.Parameters.AddWithValue("@salmali", codesalmali)
        comm04.CommandType = CommandType.Text
        comm04.ExecuteNonQuery()
        sabt1()

        db_show()
        db1_show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            ShowMessage(1, " کد شماره " + TextBox1.Text + " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(Me.TextBox10.Text) = "" Then
            entakhab_chek()

            Exit Sub
        End If
        ShowMessage(1, "فرم شماره " & Val(TextBox1.Text) & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    Public Function Adad(ByVal Number As Double) As String
        ' Zero is worded here because the group loop would return an empty string for it.
        If Number = 0 Then
            Adad = "صفر"
            Exit Function
        End If
        Dim XNumber(0 To 4) As Double
        Dim i As Byte
        Dim SNumber As String
        Dim SLen As Byte
        ' Str puts a leading space before a non-negative number, so Trim is needed for SLen to
        ' count only digits.
        SNumber = Trim(Str(Number))
        SLen = Len(SNumber)
        If SLen > 15 Then
            Adad = "بسيار بزرگ"
            Exit Function
        End If
        ' Example: 1250000 pads to 000000001250000 and Int(7 / 3 + 0.99) = 3 groups are read,
        ' giving index 3 = 1 (million) and index 4 = 250 (thousand).
        For i = 1 To 15 - SLen
            SNumber = "0" & SNumber
        Next
        ' Only the top four 3-digit groups are read. Index 4 gets padded characters 10 to 12, the
        ' thousands, and characters 13 to 15, the units, are never looked at. Callers pass the
        ' amount with its last three digits set to 000 and word the units with Three.
        For i = 1 To Int(SLen / 3 + 0.99)
            XNumber(4 - i + 1) = Val(Mid(SNumber, 3 * (4 - i) + 1, 3))
        Next
        Dim SPart As Boolean
        Adad = ""
        For i = 0 To 4
            If XNumber(i) <> 0 Then
                ' Index i is labelled by case i - 1, so index 1 is trillions and index 4 is
                ' thousands. Index 0 is never filled for inputs of up to 12 digits, and Case 4 is
                ' never reached.
                Select Case i - 1
                    Case 0
                        Adad = Adad + Three(XNumber(i)) + " تريليون"
                        SPart = True
                    Case 1
                        Adad = Adad + IIf(SPart, " و ", "") + Three(XNumber(i)) + " ميليارد"
                        SPart = True
                    Case 2
                        Adad = Adad + IIf(SPart, " و ", "") + Three(XNumber(i)) + " ميليون"
                        SPart = True
                    Case 3
                        Adad = Adad + IIf(SPart, " و ", "") + Three(XNumber(i)) + " هزار"
                        SPart = True
                    Case 4
                        Adad = Adad + IIf(SPart, " و ", "") + Three(XNumber(i))
                End Select
            End If
        Next
    End Function
    ''' <summary>
    ''' Words a value from 0 to 999. 0 gives an empty string, and each word after the hundreds is
    ''' joined with " و ".
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Three = ""
        Dim Zero(0 To 2) As Byte
        Dim S As Long, i As Long

        S = Len(Trim(Str(Number)))
        If Number = 0 Then Exit Function
        If Number = 100 Then
            Three = "يكصد"
            Exit Function
        End If
        If S = 2 Then Zero(0) = 0
        If S = 1 Then
            Zero(0) = 0
            Zero(1) = 0
        End If
        ' Zero(0) gets the hundreds digit, Zero(1) the tens and Zero(2) the units, filled from the
        ' last character backwards.
        For i = 1 To S
            Zero(2 - i + 1) = Mid(Trim(Str(Number)), S - i + 1, 1)
        Next i
        Select Case Zero(0) - 1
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
        Select Case Zero(1) - 1
            Case 0
                Select Case Zero(2)
                    Case 0 : Three = Three + " و ده"
                    Case 1 : Three = Three + " و يازده"
                    Case 2 : Three = Three + " و دوازده"
                    Case 3 : Three = Three + " و سيزده"
                    Case 4 : Three = Three + " و چهارده"
                    Case 5 : Three = Three + " و پانزده"
                    Case 6 : Three = Three + " و شانزده"
                    Case 7 : Three = Three + " و هفده"
                    Case 8 : Three = Three + " و هجده"
                    Case 9 : Three = Three + " و نوزده"
                End Select
            Case 1 : Three = Three + " و بيست"
            Case 2 : Three = Three + " و سي"
            Case 3 : Three = Three + " و چهل"
            Case 4 : Three = Three + " و پنجاه"
            Case 5 : Three = Three + " و شصت"
            Case 6 : Three = Three + " و هفتاد"
            Case 7 : Three = Three + " و هشتاد"
            Case 8 : Three = Three + " و نود"
        End Select
        ' A tens digit of 1 has already worded the units as 10 to 19, so units are added only
        ' otherwise.
        If Zero(1) <> 1 Then
            Select Case Zero(2) - 1
                Case 0 : Three = Three + " و يك"
                Case 1 : Three = Three + " و دو"
                Case 2 : Three = Three + " و سه"
                Case 3 : Three = Three + " و چهار"
                Case 4 : Three = Three + " و پنج"
                Case 5 : Three = Three + " و شش"
                Case 6 : Three = Three + " و هفت"
                Case 7 : Three = Three + " و هشت"
                Case 8 : Three = Three + " و نه"
            End Select
        End If
        ' Below 100 no hundreds word leads, so the first three characters, the leading " و ", are
        ' cut. Example: 45 builds " و چهل و پنج" and returns "چهل و پنج".
        Three = IIf(S < 3, Mid(Three, 4, Len(Three) - 3), Three)
    End Function

    Private Sub print()
        ' Printing needs a registered form, that is, a non-empty TextBox10.
        If Trim(TextBox10.Text) = "" Then

            ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Dim x As String
        If Len(Trim(Me.TextBox4.Text)) < 16 Then

            If Len(Trim(TextBox4.Text)) > 3 Then
                ' An amount of more than three digits is split. The leading part with 000 appended
                ' goes to Adad and the last three digits go to Three. Example: 1250300 gives the
                ' words for 1250000, " و ", the words for 300, then " ریال". When the last three
                ' digits are 000, Three returns an empty string and the joining " و " is left out.
                If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                    x = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") + " ریال"

                Else
                    x = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") + " و " + Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) + " ریال"

                End If
            Else
                x = Three(Trim(Val(TextBox4.Text))) + " ریال"

            End If

            Dim comm04 As New SqlCommand
            comm04.Connection = Form_voroda.con
            ' The update has no WHERE, so every row of mab takes this text.
            comm04.CommandText = " update mab set mab=@mab "
            comm04.CommandType = CommandType.Text
            comm04.Parameters.AddWithValue("@mab", x)
            comm04.ExecuteNonQuery()
        Else
            Dim comm04 As New SqlCommand
            comm04.Connection = Form_voroda.con
            comm04.CommandText = " update mab set mab=@mab "
            comm04.CommandType = CommandType.Text
            comm04.Parameters.AddWithValue("@mab", "")
            comm04.ExecuteNonQuery()

        End If

        Dim rep As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        rep.Load(Form_voroda.directory + "\report\pardakht.rpt")
        seting(rep, "", "", "", "")
        If TextBox1.Text <> "" Then
            ' Values are concatenated without quotes, so both fields are compared as numbers. With
            ' TextBox1 empty no filter is set.
            rep.RecordSelectionFormula = "{pardakht1.salmali}=" & Trim(Form_main.TextBox5.Text) & " and {pardakht1.code_p}=" & Trim(Me.TextBox1.Text)
        End If
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep


        Form_gozaresh.ShowDialog()

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        print()
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        ' Clearing TextBox9 also clears TextBox7.
        If Trim(TextBox9.Text) = "" Then
            TextBox7.Text = ""

        End If
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged


    End Sub


End Class
